Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

' The started site (start.sh) and its database, as the tests reach them.
Public Class Site
    Public Const PagePath As String = "/PharmacyStore/PartyWisePrinting.aspx"
    ''' <summary>
    ''' An environment variable, when set, overrides the default address.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' The tests reach PostgreSQL directly through Npgsql, not through the site.
    ''' </summary>
    Public Shared ReadOnly Database As String = If(Environment.GetEnvironmentVariable("PHARMACY_DB"),
        "Host=127.0.0.1;Database=pharmacystore;Username=pharmacy;Password=pharmacy")

    ''' <summary>
    ''' Redirects are not followed, so tests can check 302s and their Location header; the cookie
    ''' container keeps the session cookie between this instance's requests.
    ''' </summary>
    Public ReadOnly Client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(BaseUrl)}

    Public Function Send(request As HttpRequestMessage) As HttpResponseMessage
        Return Client.Send(request)
    End Function

    ''' <summary>
    ''' EnsureSuccessStatusCode throws on a 302 too, so an unsigned client fails here.
    ''' </summary>
    Public Function GetPage(Optional path As String = PagePath) As String
        Dim response = Send(New HttpRequestMessage(HttpMethod.Get, path))
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

    Public Function PostForm(path As String, fields As IDictionary(Of String, String)) As HttpResponseMessage
        Return Send(New HttpRequestMessage(HttpMethod.Post, path) With {.Content = New FormUrlEncodedContent(fields)})
    End Function

    Public Sub SignIn()
        ' Sign-in must answer 302 Found; any other status stops the test at once.
        Dim response = PostForm("/Login.aspx?ReturnUrl=" & Uri.EscapeDataString(PagePath), New Dictionary(Of String, String) From {{"txtUserName", "tester"}})
        If response.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in refused: " & response.StatusCode)
    End Sub

    ''' <summary>Posts the page back as the browser's form would, with its hidden state and the given fields.</summary>
    Public Function PostBack(page As String, fields As IDictionary(Of String, String)) As String
        Dim form As New Dictionary(Of String, String)
        ' Every input whose name starts with two underscores (the ASP.NET hidden state such as
        ' __VIEWSTATE) is copied; the pattern needs name before value in the tag, and values are
        ' HTML-decoded because the page encodes them.
        For Each m As Match In Regex.Matches(page, "<input[^>]*name=""(__\w+)""[^>]*value=""([^""]*)""")
            form(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        ' Given fields override copied ones with the same name.
        For Each pair In fields
            form(pair.Key) = pair.Value
        Next
        ' The post always goes to PagePath, whichever page's HTML was passed in.
        Dim response = PostForm(PagePath, form)
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>
    ''' Each call opens and closes its own connection.
    ''' </summary>
    Public Shared Sub Execute(sql As String)
        Using connection As New NpgsqlConnection(Database)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Empties both tables and fills them with the given rows.</summary>
    Public Shared Sub Seed(suppliers As String, orders As String)
        ' The rows are spliced into the SQL text, so callers write quoted SQL value lists; an
        ' empty string skips that INSERT, and Seed("", "") only empties both tables.
        Execute("DELETE FROM SUPPLIER_ORDER; DELETE FROM SUPPLIER;" &
                If(suppliers = "", "", " INSERT INTO SUPPLIER VALUES " & suppliers & ";") &
                If(orders = "", "", " INSERT INTO SUPPLIER_ORDER VALUES " & orders & ";"))
    End Sub

    ''' <summary>The site's App_Data folder, found above the test's folder.</summary>
    Public Shared Function AppData() As String
        ' This walks up from the test's output folder until it reaches one holding src/web.config.
        Dim folder = New IO.DirectoryInfo(AppContext.BaseDirectory)
        Do Until IO.File.Exists(IO.Path.Combine(folder.FullName, "src", "web.config"))
            folder = folder.Parent
        Loop
        Return IO.Path.Combine(folder.FullName, "src", "App_Data")
    End Function
End Class
