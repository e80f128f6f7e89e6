' Stand-in for the hospital system's sign-in, which is not part of this project. It is mapped at
' /Login.aspx in web.config: a one-field form; a non-empty user name is put into the session, and
' the visitor goes back to the ReturnUrl. No password is asked for.
Imports System.Web
Imports System.Web.SessionState
Imports Cylaza.Mediware.CAS.Domain

Public Class LoginPage
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = context.Request.QueryString("ReturnUrl")
        If String.IsNullOrEmpty(returnUrl) Then
            returnUrl = "~/PharmacyStore/PartyWisePrinting.aspx"
        End If
        Dim userName As String = Trim(context.Request.Form("txtUserName"))
        If context.Request.HttpMethod = "POST" AndAlso userName <> "" Then
            context.Session(GenFunction.SessionUserKey) = userName
            context.Response.Redirect(returnUrl, False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body>" &
            "<form method=""post"" action=""" & HttpUtility.HtmlAttributeEncode(context.Request.RawUrl) & """>" &
            "<label>User name <input type=""text"" name=""txtUserName"" /></label> <input type=""submit"" value=""Sign in"" />" &
            "</form></body></html>")
    End Sub

End Class
