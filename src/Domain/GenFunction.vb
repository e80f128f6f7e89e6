Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The general helpers the pages share: scripts, the session check, dates and the log file.</summary>
    Public Class GenFunction

        ''' <summary>The session key that holds the signed-in user.</summary>
        Public Const SessionUserKey As String = "UserName"

        Public Sub RunScript(ByVal page As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
            If (addScriptTag) Then
                Script = "$(document).ready(function() {   " & Script & "});"
            End If
            ' Each call gets its own key, so a second script of the same request is not dropped.
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
        End Sub

        ''' <summary>Sends a visitor with no signed-in user to the sign-in page, which brings them back.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse String.IsNullOrEmpty(CStr(context.Session(SessionUserKey))) Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        Public Function GetDateString(ByVal value As DateTime, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Parses text in the given format; returns False, leaving the date at its default, when it does not fit.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(Trim(text), format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        ''' <summary>Appends a dated entry to the log file in the site's App_Data folder.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal remarks As String)
            Dim folder As String = HostingEnvironment.MapPath("~/App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message &
                If(userName <> "", " User : " & userName, "") & If(remarks <> "", " Remarks : " & remarks, "") &
                Environment.NewLine & If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
        End Sub

    End Class

End Namespace
