Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' A driver's browser on one of the sites (Web on 8081, DriverPortal on 8082, started by .ci/services.d),
''' with what it takes to go through an application: sign in, fill a step with good answers, press Next.
''' </summary>
Public Class Wizard
    Inherits Browser

    Public Sub New(baseUrl As String)
        MyBase.New(baseUrl)
    End Sub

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

    ''' <summary>Presses a link button of the current page (a link that posts back through __doPostBack), with the given fields.</summary>
    Public Function PostLink(url As String, id As String, fields As IDictionary(Of String, String)) As Http.HttpResponseMessage
        Dim target = Regex.Match(Html, "__doPostBack\(&#39;([^&]*\$" & Regex.Escape(id) & ")&#39;").Groups(1).Value
        Return PostBack(url, "__EVENTTARGET", New Dictionary(Of String, String)(fields) From {{"__EVENTTARGET", target}})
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
End Class
