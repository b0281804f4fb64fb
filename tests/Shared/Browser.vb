Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' A browser session on one of the sites (Web on 8081, DriverPortal on 8082, started by .ci/services.d): it keeps the
''' cookies and the last page, and posts a page's form back as a browser does. Linked into the web test projects.
''' </summary>
Public Class Browser
    Private ReadOnly _client As HttpClient
    Public Property Html As String = ""

    Public Sub New(baseUrl As String)
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False}) With {
            .BaseAddress = New Uri(baseUrl), .Timeout = TimeSpan.FromMinutes(3)}
    End Sub

    ''' <summary>GET; answers the status and keeps the page.</summary>
    Public Function [Get](url As String) As HttpResponseMessage
        Dim r = Send(Function() _client.GetAsync(url))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Posts the current page's form back, pressing the button, with the given fields (by control id).</summary>
    Public Function PostBack(url As String, button As String, fields As IDictionary(Of String, String)) As HttpResponseMessage
        Dim values As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            values(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        values(FieldName(button)) = button
        For Each f In fields
            values(FieldName(f.Key)) = f.Value
        Next
        Dim r = Send(Function() _client.PostAsync(url, New FormUrlEncodedContent(values)))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>The same, the fields given as {id, value} pairs.</summary>
    Public Function PostBack(url As String, button As String, ParamArray fields()() As String) As HttpResponseMessage
        Return PostBack(url, button, fields.ToDictionary(Function(f) f(0), Function(f) f(1)))
    End Function

    ''' <summary>Posts the current page's form back as a list that posts back on change does.</summary>
    Public Function PostChange(url As String, list As String, value As String) As HttpResponseMessage
        Dim name = FieldName(list)
        Return PostBack(url, "__EVENTTARGET", {"__EVENTTARGET", name}, {list, value})
    End Function

    ''' <summary>The posted name of the first control whose name ends with the id (master pages prefix it).</summary>
    Public Function FieldName(id As String) As String
        Dim m = Regex.Match(Html, "name=""([^""]*\$)?" & Regex.Escape(id) & """")
        Return If(m.Success, m.Groups(1).Value & id, id)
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

    ''' <summary>Posts a JSON body as a service's caller does; keeps the answer.</summary>
    Public Function PostJson(url As String, json As String) As HttpResponseMessage
        Dim r = Send(Function() _client.PostAsync(url, New StringContent(json, Text.Encoding.UTF8, "application/json")))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Posts form fields as a page's script does (no postback); keeps the answer.</summary>
    Public Function Post(url As String, ParamArray fields()() As String) As HttpResponseMessage
        Dim r = Send(Function() _client.PostAsync(url, New FormUrlEncodedContent(fields.ToDictionary(Function(f) f(0), Function(f) f(1)))))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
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
