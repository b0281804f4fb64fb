' A Windows Forms test panel whose button handlers send HTTP requests built from the form's text
' boxes and append each reply to txtResponse. Three private helpers wrap System.Net.WebRequest.
' One adds an X-API-KEY header taken from txtToken, the other two add a Basic Authorization
' header, and only SendPost writes a request body. Each helper returns either the response body or
' "ERROR " followed by the exception text, so its callers get a string instead of an exception
' from the request itself. Button2_Click bypasses the helpers, issues a GET itself and appends any
' exception text on its own.
Imports System.IO

Public Class APITest

    ''' <summary>
    ''' Reads the whole response body as text. Any failure while creating, sending or reading
    ''' becomes the "ERROR " string instead of propagating, including a non-success status that
    ''' GetResponse raises as a WebException.
    ''' </summary>
    Private Function SendRequest2(uri As Uri, jsonDataBytes() As Byte, contentType As String, method As String) As String
        Dim retVal As String = ""
        Try
            Dim req As System.Net.WebRequest
            req = System.Net.WebRequest.Create(uri)
            req.ContentType = contentType
            req.Method = method
            req.Headers.Add("X-API-KEY", txtToken.Text)
            Using resp As Net.WebResponse = req.GetResponse()
                Using sr As New System.IO.StreamReader(resp.GetResponseStream())
                    Dim responseText As String = sr.ReadToEnd()
                    retVal = responseText.ToString
                End Using
            End Using
        Catch ex As Exception
            retVal = "ERROR " + ex.ToString
        Finally
            ' Assigning to the function name in Finally makes retVal the result on both the
            ' success path and the error path.
            SendRequest2 = retVal
        End Try
    End Function
    Private Function SendRequest3(uri As Uri, jsonDataBytes() As Byte, contentType As String, method As String) As String
        Dim retVal As String = ""
        Try
            Dim req As System.Net.WebRequest
            req = System.Net.WebRequest.Create(uri)
            req.ContentType = contentType
            req.Method = method
            'basic auth with base64 encoded uname+pw
            Dim usertext As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes("USERNAME:PASSWORD"))
            req.Headers.Add("Authorization", "Basic " + usertext)
            Using resp As Net.WebResponse = req.GetResponse()
                Using sr As New System.IO.StreamReader(resp.GetResponseStream())
                    Dim responseText As String = sr.ReadToEnd()
                    retVal = responseText.ToString
                End Using
            End Using
        Catch ex As Exception
            retVal = "ERROR " + ex.ToString
        Finally
            SendRequest3 = retVal
        End Try
    End Function
    Private Function SendPost(uri As Uri, jsonDataBytes() As Byte, contentType As String, method As String) As String
        Dim retVal As String = ""
        Try
            Dim req As System.Net.WebRequest
            req = System.Net.WebRequest.Create(uri)
            req.ContentType = contentType
            req.Method = method
            'basic auth with base64 encoded uname+pw
            Dim usertext As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes("USERNAME:PASSWORD"))
            req.Headers.Add("Authorization", "Basic " + usertext)
            ' The body must be written and its stream closed before GetResponse is called.
            ' GetRequestStream throws for a GET request, and that exception comes back as the
            ' "ERROR " result.
            Using stream As System.IO.Stream = req.GetRequestStream()
                stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            End Using
            ' The cast to HttpWebResponse holds for http and https URIs. For other schemes the
            ' InvalidCastException is caught and returned as an error string.
            Using response As System.Net.HttpWebResponse = CType(req.GetResponse(), System.Net.HttpWebResponse)
                Using reader As New System.IO.StreamReader(response.GetResponseStream())
                    Dim rawResponse As String = reader.ReadToEnd()
                    retVal = rawResponse
                End Using
            End Using
        Catch ex As Exception
            retVal = "ERROR " + ex.ToString
        Finally
            SendPost = retVal
        End Try
    End Function

    Private Sub btnTestURL_Click(sender As Object, e As EventArgs) Handles btnTestURL.Click
        Dim url As String = txtTestURL.Text
        Dim [cType] As String = "POST"
        Dim pdata As String = txtPostData.Text
        Dim objCHTTP As New System.Net.CookieContainer
        Dim encoding As New System.Text.UTF8Encoding
        Dim dataString As [Byte]() = encoding.GetBytes(pdata)
        ' The Uri constructor sits outside any Try, so an empty or malformed URL throws out of the
        ' click handler before SendPost is ever called.
        Dim u As New System.Uri(url)
        Dim resp As String = SendPost(u, dataString, "application/json", [cType])

        Try
            ' Appending and then moving the caret to TextLength keeps all earlier replies and
            ' scrolls the box to the newest one.
            txtResponse.Text = txtResponse.Text & resp.ToString & vbNewLine
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
        Catch ex As Exception
        Finally

        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim envmode As String = "API"
        Dim status = "--"
        Dim clientID = "YOUR_CLIENT_ID"
        Dim clientSecret = "YOUR_CLIENT_SECRET"
        Dim sURL = "https://api.rtafleet.com/graphql"
        Dim pdata = ""
        'base oath does not allow for post data in header either... must be addede to url and not as a "post"
        Dim u As String
        ' Credentials travel as query parameters. For example, client_id abc and client_secret xyz
        ' give sURL followed by "?client_id=abc&client_secret=xyz".
        u = sURL & "?client_id=" & clientID & "&client_secret=" & clientSecret
        Dim uu As New System.Uri(u)
        Dim resp As String
        Dim myWebRequest As System.Net.WebRequest

        myWebRequest = System.Net.WebRequest.Create(uu)
        Try

            ' GET is set explicitly, and no body is written, in keeping with the query-string-only
            ' approach above.
            myWebRequest.Method = "GET"

            ' Get response
            Using response As Net.WebResponse = myWebRequest.GetResponse
                Using sr As New System.IO.StreamReader(response.GetResponseStream())
                    Dim responseText As String = sr.ReadToEnd()
                    resp = responseText.ToString
                End Using
            End Using
            txtResponse.Text = txtResponse.Text & resp.ToString & vbNewLine
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
        Catch ex As Exception
            ' Unlike the SendPost callers, this handler formats its own failures and appends the
            ' full exception text to the same log box.
            txtResponse.Text = txtResponse.Text & ex.ToString & vbNewLine
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
        Finally

        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim pdata As Byte() = System.Text.Encoding.UTF8.GetBytes("")
        Dim data2 As Byte() = System.Text.Encoding.UTF8.GetBytes(TextBox1.Text)
        Dim u As String
        u = TextBox2.Text
        Dim ct As String = "POST"
        Dim uu As New System.Uri(u)
        Dim resp As String

        ' Posts TextBox1's text, UTF-8 encoded, as the JSON body to the address typed in TextBox2.
        resp = SendPost(uu, data2, "application/json", ct)

        Try
            txtResponse.Text = txtResponse.Text & resp.ToString & vbNewLine
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
        Catch ex As Exception
        Finally

        End Try
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim url As String = txtUtahUrl.Text
        Dim [cType] As String = "POST"
        Dim pdata As String = txtUtahPostData.Text
        Dim objCHTTP As New System.Net.CookieContainer
        Dim encoding As New System.Text.UTF8Encoding
        Dim dataString As [Byte]() = encoding.GetBytes(pdata)
        Dim u As New System.Uri(url)
        ' Same flow as btnTestURL_Click, but reads the address and the body from the txtUtah
        ' fields.
        Dim resp As String = SendPost(u, dataString, "application/json", [cType])

        Try
            txtResponse.Text = txtResponse.Text & resp.ToString & vbNewLine
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
        Catch ex As Exception
        Finally

        End Try
    End Sub
End Class
