Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>A browser session on the driver portal (http://localhost:8082, started by .ci/services.d/51-portal.sh).</summary>
Public Class Portal
    Public Const BaseUrl As String = "http://localhost:8082"
    Private ReadOnly _client As HttpClient
    Public Property Html As String = ""

    Public Sub New()
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False}) With {
            .BaseAddress = New Uri(BaseUrl), .Timeout = TimeSpan.FromMinutes(3)}
    End Sub

    ''' <summary>GET; answers the status and keeps the page.</summary>
    Public Function [Get](url As String) As HttpResponseMessage
        Dim r = Send(Function() _client.GetAsync(url))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Posts the current page's form back, pressing the button whose name ends with $button or is button.</summary>
    Public Function PostBack(url As String, button As String, ParamArray fields()() As String) As HttpResponseMessage
        Dim values As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            values(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        values(FieldName(button)) = button
        For Each f In fields
            values(FieldName(f(0))) = f(1)
        Next
        Dim r = Send(Function() _client.PostAsync(url, New FormUrlEncodedContent(values)))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>The posted name of a control of the current page (master pages prefix it).</summary>
    Public Function FieldName(id As String) As String
        Dim m = Regex.Match(Html, "name=""([^""]*\$)?" & Regex.Escape(id) & """")
        Return If(m.Success, m.Groups(1).Value & id, id)
    End Function

    Public Function Upload(url As String, fileName As String, data As Byte()) As HttpResponseMessage
        Dim content As New MultipartFormDataContent()
        content.Add(New ByteArrayContent(data), "file0", fileName)
        Return _client.PostAsync(url, content).Result
    End Function

    Public Sub SignIn(email As String, password As String)
        [Get]("/Login2.aspx")
        Dim r = PostBack("/Login2.aspx", "btnLogin", {"txtEmail", email}, {"txtPassword", password})
        If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in failed: " & Html)
    End Sub

    ' A 502 is Mono's FastCGI host losing the answer (it fails to reset a redirect's thread abort): the request is
    ' sent again, up to three times in all.
    Private Function Send(request As Func(Of Threading.Tasks.Task(Of HttpResponseMessage))) As HttpResponseMessage
        Dim r As HttpResponseMessage = Nothing
        For attempt = 1 To 3
            r = request().Result
            If r.StatusCode <> HttpStatusCode.BadGateway Then Exit For
        Next
        Return r
    End Function
End Class
