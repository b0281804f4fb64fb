Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' A driver's browser on one of the sites (Web on 8081, DriverPortal on 8082, started by .ci/services.d),
''' with what it takes to go through an application: sign in, fill a step with good answers, press Next.
''' </summary>
Public Class Wizard
    Private ReadOnly _client As HttpClient
    Public Property Html As String = ""

    Public Sub New(baseUrl As String)
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False}) With {
            .BaseAddress = New Uri(baseUrl), .Timeout = TimeSpan.FromMinutes(3)}
    End Sub

    ''' <summary>GET; a 502 of the FastCGI proxy (the Mono server now and then answers a record out of turn) is asked again.</summary>
    Public Function [Get](url As String) As HttpResponseMessage
        Dim r = Send(Function() _client.GetAsync(url))
        Html = r.Content.ReadAsStringAsync().Result
        Return r
    End Function

    ''' <summary>Posts the current page back, pressing button, with the given fields (by control ID).</summary>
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

    Public Function FieldName(id As String) As String
        Dim m = Regex.Match(Html, "name=""([^""]*\$)?" & Regex.Escape(id) & """")
        Return If(m.Success, m.Groups(1).Value & id, id)
    End Function

    Public Sub SignIn(loginUrl As String)
        [Get](loginUrl)
        Dim r = PostBack(loginUrl, "btnLogin", New Dictionary(Of String, String) From {{"txtEmail", Db.DriverEmail}, {"txtPassword", Db.DriverPassword}})
        If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException("sign-in failed: " & Html)
    End Sub

    ''' <summary>
    ''' Good answers for every answer field of the current step (the Add row fields, named ...Row, are left
    ''' empty): dates for dt*, Yes for the yes/no pickers, a drawn signature for each signature pad.
    ''' </summary>
    Public Function GoodAnswers() As Dictionary(Of String, String)
        Dim answers As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input type=""text"" name=""(?:[^""]*\$)?([^""$]+)""")
            Dim id = m.Groups(1).Value
            If id.EndsWith("Row") Then Continue For
            answers(id) = If(id.StartsWith("dt"), "2020-01-15", If(id = "txtData", "image/svg+xml;base64,PHN2Zy8+", "A" & id.Length))
        Next
        For Each m As Match In Regex.Matches(Html, "type=""radio"" name=""(?:[^""]*\$)?(yn[^""$]*)\$rbAnswer"" value=""1""")
            answers(m.Groups(1).Value & "$rbAnswer") = "1"
        Next
        If Html.Contains("$chkChanged""") Then answers("chkChanged") = "on"
        Return answers
    End Function

    ''' <summary>
    ''' From firstUrl, answers each step well and presses Next until the master leads to Submit.aspx;
    ''' answers the pages passed through and the page reached.
    ''' </summary>
    Public Function WalkToSubmit(firstUrl As String) As List(Of String)
        Dim passed As New List(Of String)
        Dim url = firstUrl
        Dim r = [Get](url)
        Do
            If r.StatusCode <> HttpStatusCode.OK Then Throw New InvalidOperationException(url & " answered " & CInt(r.StatusCode) & " " & Convert.ToString(r.Headers.Location))
            passed.Add(url)
            If url.Contains("/Submit.aspx") OrElse passed.Count > 40 Then Return passed
            r = PostBack(url, "btnNext", GoodAnswers())
            If r.StatusCode <> HttpStatusCode.Found Then Throw New InvalidOperationException(url & " did not move on: " & Html)
            Dim target = r.Headers.Location.ToString()
            url = If(target.StartsWith("/"), target, url.Substring(0, url.LastIndexOf("/"c) + 1) & target)
            r = [Get](url)
        Loop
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
