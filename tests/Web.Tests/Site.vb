Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>A browser session on the Web site (http://127.0.0.1:8081, started by .ci/services.d/50-web.sh).</summary>
Public Class Site
    Public Const BaseUrl As String = "http://127.0.0.1:8081"
    Private ReadOnly _client As HttpClient
    Public Property Html As String = ""

    Public Sub New()
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False}) With {
            .BaseAddress = New Uri(BaseUrl), .Timeout = TimeSpan.FromMinutes(3)}
    End Sub

    Public Function [Get](url As String) As HttpResponseMessage
        Dim r = _client.GetAsync(url).Result
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Posts the current page's form back, pressing the button; fields are named by control id.</summary>
    Public Function PostBack(url As String, button As String, ParamArray fields()() As String) As HttpResponseMessage
        Dim values As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            values(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        values(FieldName(button)) = button
        For Each f In fields
            values(FieldName(f(0))) = f(1)
        Next
        Dim r = _client.PostAsync(url, New FormUrlEncodedContent(values)).Result
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Signs in at the client portal.</summary>
    Public Sub SignInClient(username As String, password As String)
        [Get]("/Client/Login.aspx")
        Dim r = PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", username}, {"txtPassword", password})
        If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in failed: " & Html)
    End Sub

    Private Function FieldName(id As String) As String
        Dim m = Regex.Match(Html, "name=""([^""]*\$)?" & Regex.Escape(id) & """")
        Return If(m.Success, m.Groups(1).Value & id, id)
    End Function
End Class
