' Lets a user pick suppliers and a date range, then lists supplier-wise details in a repeater for
' printing. On first load it builds the supplier checkbox table as raw HTML and sets both dates to
' today, while the client scripts updateDates and SetDataTable are registered on every request.
' btnhideshow_Click reads the chosen supplier codes from hdncode, queries the details and switches
' between the results view and the search view. btnsearchshow_Click returns to the search view.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.String
Imports System.Web
Imports System.Math
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Collections.Generic
Imports Cylaza.Mediware.CAS.Domain


Partial Public Class PharmacyStore_PartyWisePrinting
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared helper used for date formatting and parsing and for logging.
    ''' </summary>
    Dim _genFun As New GenFunction

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim genFun As New GenFunction

        ' These scripts are registered on every request, postbacks included, and the session check
        ' runs between them.
        genFun.RunScript(Me, "updateDates();", False)
        genFun.CheckSession()
        genFun.RunScript(Me, "SetDataTable();", False)
        If Not Page.IsPostBack Then
            Try
                LoadSupplier()

                FillRepeater()

                DivBottomSave.Visible = False

                divview.Visible = False
                ' Both dates use dd/MM/yyyy, the same format btnhideshow_Click parses them with.
                txtFrom.Value = _genFun.GetDateString(Today(), "dd/MM/yyyy")

                txtTo.Value = _genFun.GetDateString(Today(), "dd/MM/yyyy")

            Catch ex As Exception
                Dim objGenFun As New GenFunction
                objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Binding Nothing makes the repeater render no rows until a search succeeds.
    ''' </summary>
    Private Sub FillRepeater()
        rptList.DataSource = Nothing
        rptList.DataBind()
    End Sub

    Private Sub LoadSupplier()
        Dim objpharmacyStore As New PharmacyStoreBLL
        Dim objCommonFun As New ClassDbFunctions
        Dim dtsuppliers As New DataTable
        Dim s As String = ""
        Dim i As Integer
        Try
            dtsuppliers = objpharmacyStore.GetSupplierlist()

            ' The table is assembled as one HTML string and placed in divViewSupplier at the end,
            ' so a failure midway leaves the div unchanged.
            s += "<table id='PDCTable' class='CommonTable ' style='width:100%; border:none;' cellpadding='5'>"
            s += " <thead><th>Select Supplier</th><th>  <input type='checkbox' id='chkAll' /></th></thead>"

            For i = 0 To dtsuppliers.Rows.Count - 1
                s += "<tr>"
                ' A null name gives an empty cell, and other names are shown in proper case, HTML-encoded.
                s += "<td> " & HttpUtility.HtmlEncode(StrConv(IIf(IsDBNull(dtsuppliers.Rows(i)("SUC_NAME")), "", dtsuppliers.Rows(i)("SUC_NAME")), VbStrConv.ProperCase)) & "</td>"
                ' Each row's checkbox cell carries the supplier code in a data-SUcode attribute,
                ' and a null code leaves it empty.
                s = s & "<td data-SUcode=" & IIf(Not IsDBNull(dtsuppliers.Rows(i)("SU_CODE")), dtsuppliers.Rows(i)("SU_CODE"), "") & " style='display:block;'><input type='checkbox' id='chk' /></td>"
                s += "</tr>"
            Next
            s += "</table>"
            s += "</br>"
            ' The OK button starts hidden.
            s += "<input type='button' runat='server' id='btnOK' value='OK' class='NewButton' style='margin-left:100px; display:none;' />"
            divViewSupplier.InnerHtml = s
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message() & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Load Supplier list.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' When addScriptTag is true, the script is wrapped to run on document ready. The key is a
    ''' timestamp plus a random number, so two scripts registered in the same second still get
    ''' different keys.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If (addScriptTag) Then
            Script = "$(document).ready(function() {   " & _
                            Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub btnhideshow_Click(sender As Object, e As EventArgs) Handles btnhideshow.Click
        Dim objpharmacy As New PharmacyStoreBLL
        Dim dtsuppliers As New DataTable
        Dim fromDate As DateTime
        Dim toDate As DateTime
        Dim sCode As String = hdncode.Value
        ' Both text boxes are parsed as dd/MM/yyyy into the local dates.
        _genFun.ConvertToDate(txtFrom.Value, fromDate, "dd/MM/yyyy")
        _genFun.ConvertToDate(txtTo.Value, toDate, "dd/MM/yyyy")
        ' The trimmed dates and code are copied so the page keeps the values of the search that
        ' was actually run.
        fDate.Value = txtFrom.Value.Trim
        tDate.Value = txtTo.Value.Trim
        hdncode1.Value = hdncode.Value
        ' An empty code means no supplier was chosen, so the query is skipped and a warning is
        ' shown.
        If sCode <> "" Then
            dtsuppliers = objpharmacy.GetSupplierwiseDetails(fromDate, toDate, sCode)
            ' When rows are found, the results and bottom panels are shown and the search and
            ' supplier panels are hidden.
            If dtsuppliers.Rows.Count > 0 Then
                rptList.DataSource = dtsuppliers
                rptList.DataBind()
                DivBottomSave.Visible = True
                divview.Visible = True
                divsearch.Visible = False
                divsupplier1.Visible = False
                RunScript("viewSupplierWisePrint();", False)
            Else
                ' The empty table is still bound so earlier results are cleared before the search
                ' view returns.
                rptList.DataSource = dtsuppliers
                rptList.DataBind()
                DivBottomSave.Visible = False

                divview.Visible = False

                ' This script is wrapped in a document-ready handler.
                RunScript("$('#divViewSupplier').show();", True)
                divsearch.Visible = True
                divsupplier1.Visible = True
                RunScript("ShowError('Warning','No data found for this search criteria');", False)
            End If
        Else
            RunScript("ShowError('Warning','Please select suppler from the list');", False)
            rptList.DataSource = Nothing
            rptList.DataBind()
            DivBottomSave.Visible = False
            divview.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns to the search view and hides the results and bottom panels.
    ''' </summary>
    Protected Sub btnsearchshow_Click(sender As Object, e As EventArgs) Handles btnsearchshow.Click
        divview.Visible = False
        RunScript("$('#divViewSupplier').show();", True)
        divsearch.Visible = True
        divsupplier1.Visible = True
        DivBottomSave.Visible = False
        divview.Visible = False
    End Sub
End Class
