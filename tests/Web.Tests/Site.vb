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
        Dim r = Send(Function() _client.GetAsync(url))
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
        Dim r = Send(Function() _client.PostAsync(url, New FormUrlEncodedContent(values)))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Posts one file as a browser's file uploader does.</summary>
    Public Function Upload(url As String, fileName As String, data As Byte()) As HttpResponseMessage
        Dim content As New MultipartFormDataContent()
        content.Add(New ByteArrayContent(data), "file0", fileName)
        Return _client.PostAsync(url, content).Result
    End Function

    Public Function GetBytes(url As String) As Byte()
        Return _client.GetByteArrayAsync(url).Result
    End Function

    ''' <summary>Posts the current page's form back as a list that posts back on change does.</summary>
    Public Function PostChange(url As String, list As String, value As String) As HttpResponseMessage
        Dim name = FieldName(list)
        Return PostBack(url, "__EVENTTARGET", {"__EVENTTARGET", name}, {list, value})
    End Function

    ''' <summary>Signs in at the client portal.</summary>
    Public Sub SignInClient(username As String, password As String)
        [Get]("/Client/Login.aspx")
        Dim r = PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", username}, {"txtPassword", password})
        If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in failed: " & Html)
    End Sub

    ''' <summary>The posted name of the first control whose name ends with the id (master pages prefix it).</summary>
    Public Function FieldName(id As String) As String
        Dim m = Regex.Match(Html, "name=""([^""]*\$)?" & Regex.Escape(id) & """")
        Return If(m.Success, m.Groups(1).Value & id, id)
    End Function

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
