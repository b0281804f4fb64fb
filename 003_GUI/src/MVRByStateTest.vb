''' <summary>
''' Sends a driving-record request to the URL typed into the form and saves the reply as a Utah
''' report record. The button handler builds a query string from the form's text boxes and appends
''' it to the URL. It also encodes the same string as the request body and passes both to SendPost.
''' SendPost returns either the response text or an "ERROR" string. The handler echoes that text to
''' the response box, then builds, fills and saves the record, logging any exception to the same
''' box.
''' </summary>
Public Class MVRByStateTest
    ''' <summary>
    ''' Nothing is thrown to the caller. Any exception, including the WebException GetResponse
    ''' raises for an HTTP error status, comes back as "ERROR " plus the exception text.
    ''' </summary>
    Private Function SendPost(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String) As String
        Dim result As String = ""
        Try
            Dim request As Net.WebRequest = Net.WebRequest.Create(uri)
            request.Method = method
            request.ContentType = contentType
            ' Get the request stream.  
            Using dataStream As IO.Stream = request.GetRequestStream
                ' Write the data to the request stream.  
                dataStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                ' Close the Stream object.  
                dataStream.Close()
            End Using
            ' Get the response.  
            Using response As Net.HttpWebResponse = CType(request.GetResponse, Net.HttpWebResponse)
                Using sr As New IO.StreamReader(response.GetResponseStream)

                    Dim responseString = sr.ReadToEnd()

                    result = responseString
                End Using
            End Using

        Catch ex As Exception
            result = "ERROR " & ex.ToString
        Finally

        End Try
        Return result
    End Function

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim url As String = txtUtahUrl.Text
        Dim method As String = "POST"
        ' The leading "?" lets this string be appended straight to the URL, and the body carries
        ' the same text, "?" included.
        Dim post As String = "?key=" & txtKey.Text & "&licenseNumber=" & txtLicense.Text & "&transactionId=" & txtTranID.Text & "&recordType=" & txtRecordType.Text
        Dim cookieCon As Net.CookieContainer = New Net.CookieContainer()
        Dim encoding As System.Text.UTF8Encoding = New System.Text.UTF8Encoding

        Dim postDataBytes As Byte() = encoding.GetBytes(post)
        Dim uri As Uri
        uri = New Uri(url & post)

        ' The body is labelled application/xml although it holds query-string text.
        Dim x As String = SendPost(uri, postDataBytes, "application/xml", method)

        Try
            txtResponse.Text &= x.ToString & vbCrLf
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
            ' This also runs when x is an "ERROR" string; if parsing it fails, the Catch below
            ' logs the exception.
            Dim responseRecord As New Logic.MVRReportFile_Utah(x)

            'Needed for transactionID lookup
            responseRecord.key = txtKey.Text
            responseRecord.transactionID = txtTranID.Text
            responseRecord.LicenseNumber = txtLicense.Text
            responseRecord.LicenseState = "UT"
            responseRecord.recordType = txtRecordType.Text
            responseRecord.RequestedBy = Logic.User.current.username
            'End Needed for transactionID lookup
            responseRecord.Save()
        Catch ex As Exception
            txtResponse.Text &= "ERROR " & ex.ToString & vbCrLf
            txtResponse.SelectionStart = txtResponse.TextLength
            txtResponse.ScrollToCaret()
        End Try
    End Sub

End Class
