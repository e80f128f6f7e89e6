Imports System.Net
Imports Xunit

' The tests share one database, so they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class PageTests
    ''' <summary>
    ''' The names cover upper case, lower case, a NULL name (S2) and an ampersand, which the page
    ''' must HTML-encode.
    ''' </summary>
    Private Const Suppliers As String = "('S1','ACME PHARMA LTD'),('S2',NULL),('S3','beta drugs'),('S4','OTHER CO'),('S5','SMITH & SONS')"
    ''' <summary>
    ''' With the range 01/12 to 10/12, PO-0 falls one day before it and PO-3 one day after it, so
    ''' both bounds are tested; PO-4 is inside the range but belongs to S4.
    ''' </summary>
    Private Const Orders As String =
        "('S1','2026-12-01','A1','PARACETAMOL 500MG TAB','PO-1'),('S3','2026-12-10','B2','amoxicillin syrup','PO-2')," &
        "('S1','2026-11-30','A1','EARLY ITEM','PO-0'),('S3','2026-12-11','B2','LATE ITEM','PO-3'),('S4','2026-12-05','C3','OTHER ITEM','PO-4')"

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test has its own cookie jar and must sign
    ''' in itself.
    ''' </summary>
    Private ReadOnly _site As New Site()

    ''' <summary>
    ''' Reseeding before every test undoes anything an earlier test changed.
    ''' </summary>
    Public Sub New()
        Site.Seed(Suppliers, Orders)
    End Sub

    ''' <summary>
    ''' Dates go in as dd/MM/yyyy and codes as a comma-separated list in hdncode; btnhideshow is the
    ''' button that prints.
    ''' </summary>
    Private Function Print(page As String, codes As String, fromDate As String, toDate As String) As String
        Return _site.PostBack(page, New Dictionary(Of String, String) From {
            {"txtFrom", fromDate}, {"txtTo", toDate}, {"hdncode", codes}, {"btnhideshow", "Show"}})
    End Function

    <Fact>
    Public Sub OpenPage_ListsSuppliersInProperCaseWithCodesAndTodaysDates()
        _site.SignIn()
        Dim page = _site.GetPage()

        ' Each name is expected with a leading space, followed by a cell carrying its data-SUcode;
        ' a NULL name gives an empty cell.
        Assert.Contains("<td> Acme Pharma Ltd</td><td data-SUcode=S1 ", page)
        Assert.Contains("<td> Beta Drugs</td><td data-SUcode=S3 ", page)
        Assert.Contains("<td> </td><td data-SUcode=S2 ", page)
        Assert.Contains("<td> Smith &amp; Sons</td><td data-SUcode=S5 ", page)
        Dim today = DateTime.Today.ToString("dd/MM/yyyy")
        Assert.Contains("id=""txtFrom"" type=""text"" maxlength=""10"" placeholder=""dd/mm/yyyy"" value=""" & today & """", page)
        Assert.Contains("id=""txtTo"" type=""text"" maxlength=""10"" placeholder=""dd/mm/yyyy"" value=""" & today & """", page)
        ' The results panel and the bottom save panel appear only after printing.
        Assert.DoesNotContain("id=""divview""", page)
        Assert.DoesNotContain("id=""DivBottomSave""", page)
    End Sub

    <Fact>
    Public Sub NoSession_SendsVisitorToSignInAndBack()
        ' The client does not follow redirects, so this is the 302 response itself.
        Dim first = _site.Send(New Net.Http.HttpRequestMessage(Net.Http.HttpMethod.Get, Site.PagePath))
        Assert.Equal(HttpStatusCode.Found, first.StatusCode)
        Dim signIn = first.Headers.Location.OriginalString
        Assert.StartsWith("/Login.aspx?ReturnUrl=", signIn)

        Assert.Contains("name=""txtUserName""", _site.GetPage(signIn))
        ' Posting the form to the same URL keeps the ReturnUrl, which must lead back to the page
        ' path.
        Dim back = _site.PostForm(signIn, New Dictionary(Of String, String) From {{"txtUserName", "tester"}})
        Assert.Equal(HttpStatusCode.Found, back.StatusCode)
        Assert.Equal(Site.PagePath, back.Headers.Location.OriginalString)
        Assert.Contains("id='PDCTable'", _site.GetPage(back.Headers.Location.OriginalString))
    End Sub

    <Fact>
    Public Sub Print_ListsOnlyTheTickedSuppliersOrdersInTheRangeAndStartsPrinting()
        _site.SignIn()
        Dim result = Print(_site.GetPage(), "S1,S3", "01/12/2026", "10/12/2026")

        ' PO-1 falls on the first day and PO-2 on the last day, so exactly two rows prove that
        ' both bounds are inclusive; (?s) lets the pattern span lines while checking the date
        ' order.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(result, "<tr class=""TableData""").Count)
        Assert.Matches("(?s)01/12/2026.*A1.*Paracetamol 500Mg Tab.*PO-1.*10/12/2026.*B2.*Amoxicillin Syrup.*PO-2", result)
        Assert.DoesNotContain("Early Item", result)
        Assert.DoesNotContain("Late Item", result)
        Assert.DoesNotContain("Other Item", result)
        Assert.Contains("viewSupplierWisePrint();", result)
        Assert.Contains("id=""DivBottomSave""", result)
        Assert.DoesNotContain("id=""divsearch""", result)
    End Sub

    <Fact>
    Public Sub SearchAgain_BringsBackTheSearchPanelAndSupplierList()
        _site.SignIn()
        Dim printed = Print(_site.GetPage(), "S1", "01/12/2026", "10/12/2026")
        ' The printed response carries the hidden state for this post back.
        Dim result = _site.PostBack(printed, New Dictionary(Of String, String) From {{"btnsearchshow", "Search"}})

        Assert.Contains("id=""divsearch""", result)
        Assert.Contains("<td> Acme Pharma Ltd</td><td data-SUcode=S1 ", result)
        Assert.Contains("$(document).ready(function() {   $('#divViewSupplier').show();});", result)
        Assert.DoesNotContain("id=""divview""", result)
    End Sub

    <Fact>
    Public Sub Print_WithNoSupplierTicked_Warns()
        _site.SignIn()
        Dim result = Print(_site.GetPage(), "", "01/12/2026", "10/12/2026")

        Assert.Contains("ShowError('Warning','Please select suppler from the list');", result)
        Assert.DoesNotContain("id=""divview""", result)
    End Sub

    <Fact>
    Public Sub Print_WithNoOrders_WarnsAndShowsTheSupplierListAgain()
        _site.SignIn()
        ' S4's only order, on 05/12, is before the range starts, so nothing matches.
        Dim result = Print(_site.GetPage(), "S4", "06/12/2026", "31/12/2026")

        Assert.Contains("ShowError('Warning','No data found for this search criteria');", result)
        Assert.Contains("$('#divViewSupplier').show();", result)
        Assert.Contains("id='PDCTable'", result)
        Assert.DoesNotContain("<tr class=""TableData""", result)
    End Sub

    <Fact>
    Public Sub SupplierListFailing_IsLoggedAndShown()
        ' The log's length before the test is noted so that only this test's entry is read; a
        ' missing file counts as 0.
        Dim log = IO.Path.Combine(Site.AppData(), "ErrorLog.txt")
        Dim before = If(IO.File.Exists(log), IO.File.ReadAllText(log).Length, 0)
        _site.SignIn()
        ' Renaming the table makes the supplier query fail; Finally restores it even if GetPage
        ' throws, since the tests share one database.
        Site.Execute("ALTER TABLE SUPPLIER RENAME TO SUPPLIER_AWAY")
        Dim page As String
        Try
            page = _site.GetPage()
        Finally
            Site.Execute("ALTER TABLE SUPPLIER_AWAY RENAME TO SUPPLIER")
        End Try

        ' GetPage requires a success status, so the failure must show up as a script on a normal
        ' page, and the log entry must start with today's date.
        Assert.Contains("ShowError('Error','Failed to Load Supplier list.');", page)
        Dim entry = IO.File.ReadAllText(log).Substring(before)
        Assert.StartsWith(DateTime.Today.ToString("yyyy-MM-dd"), entry)
        Assert.Contains("Method : LoadSupplier", entry)
    End Sub
End Class
