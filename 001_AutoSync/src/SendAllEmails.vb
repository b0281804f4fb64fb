' Sends the queued outgoing emails stored in the AutomationServer_EmailsSent table through SMTP
' with OAuth, and decides how long the host should wait before the next pass. Run reads the sender
' settings from the first Company row, then walks the unsent rows sorted by recipient. Rows with
' an attachment, or with one of three special subjects, and rows flagged KeepSubject are sent one
' by one. All other rows are joined into one digest per recipient and sender. After each send the
' row is marked sent, or its error text is stored. An OAuth rejection is logged to ErrorLog as a
' bulk send error, and GetSyncDelay then returns its longest delay for an hour.
Option Explicit On

Imports System.Windows.Forms
Imports EASendMail
Imports Logic

''' <summary>
''' Plugs into ServiceBase by overriding Initialize, GetSyncDelay and Run; every database and SMTP
''' resource is created inside each call rather than held between calls.
''' </summary>
Public Class SendAllEmails
    Inherits ServiceBase

    'OAuth Variables
    Private _oauthWrapper As OauthDesktopWrapper = Nothing

    ''' <summary>
    ''' Needs no setup, because Run opens its own connections and rereads the Company settings on
    ''' every pass.
    ''' </summary>
    Public Overrides Sub Initialize()

    End Sub

    ''' <summary>
    ''' Picks the wait before the next Run from the database state: 900 after a recent bulk error, 0
    ''' when work is pending, 600 otherwise.
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        Try
            Using con As New SqlClient.SqlConnection(My.Settings.ConnectionString)
                con.Open()
                ' Finds bulk send errors logged within the last 60 minutes; these rows are written
                ' by Run when the mail server rejects the OAuth login.
                Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM ErrorLog WHERE charindex('Email Bulk Send Error',message)>0 AND datediff(minute,datelogged,getdate())<60", con)
                If cmd.ExecuteScalar() > 0 Then
                    ' Backs off at the longest delay so the rejected account is not retried at
                    ' once.
                    Return 900
                Else
                    ' Counts only pending rows with no stored error message, so rows that have
                    ' already failed do not by themselves trigger an immediate rerun.
                    cmd.CommandText = "SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSent=0 AND EmailTo<>'' AND ISNULL(ErrorMessage,'')=''"
                    If cmd.ExecuteScalar() > 0 Then
                        ' A zero delay asks for the next Run straight away while mail is queued.
                        Return 0
                    Else
                        Return 600

                    End If
                End If
            End Using
        Catch ex As Exception
            ' A failed query falls back to the idle delay rather than raising.
            Return 600
        End Try

    End Function

    Public Overrides Function Run() As String
        ' Counts messages sent, not rows: a digest that covers five rows adds 1 here.
        Dim intcounter As Long = 0
        Dim intErrorCounter As Long = 0
        Dim cmdEmails As New SqlClient.SqlCommand
        Dim cmdUpdate As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        ' Two connections are needed because the open reader keeps ConnectionSearch busy while the
        ' update commands run.
        Dim ConnectionSearch As New SqlClient.SqlConnection(My.Settings.ConnectionString)
        Dim ConnectionUpdate As New SqlClient.SqlConnection(My.Settings.ConnectionString)
        Dim strEmailTo As String, strEmailToOLD As String, strSubject As String, strBody As String
        Dim strEmailFrom As String, strEmailFromOLD As String, strTableList As String, strEmailFromCombined As String
        Dim strEmailFromName As String, strEmailFromPW As String, strBodyCombined As String, strSubjectCombined As String
        Dim strAttachmentData As String
        Dim strAttachment2 As String = ""
        Dim strAttachment3 As String = ""
        Dim strAttachment4 As String = ""
        Dim strAttachment5 As String = ""
        Dim blnKeepSubject As Boolean
        Dim strResult As String
        Dim blnisHTML As Boolean, blnisHTMLOLD As Boolean
        Dim strAutomationServerEmailFooter As String = ""
        Dim strDPQCompleteEmailSubject As String = ""
        Dim strEmailConstractServiceSubject As String = ""
        Dim strDependentCommandText As String = "Drug Screen Request for"
        Dim strCompanyName As String = ""
        Dim strEmailServer As String
        Dim strEmailServerPort As String
        Dim isEmailBulkSendError As Boolean = False

        ' The "OLD" trackers start empty, so the first row can never trigger a digest flush.
        strEmailToOLD = ""
        strEmailTo = ""
        strEmailFromOLD = ""
        strEmailFrom = ""
        strSubjectCombined = ""
        strBodyCombined = ""
        strTableList = ""
        strEmailFromName = ""
        strEmailFromPW = ""
        strEmailServer = ""
        strEmailServerPort = ""
        blnisHTMLOLD = False
        blnisHTML = False

        Try
            Cursor.Current = Cursors.WaitCursor
            ConnectionSearch.Open()
            ConnectionUpdate.Open()

            cmdEmails.Connection = ConnectionSearch
            cmdUpdate.Connection = ConnectionUpdate
            cmdEmails.CommandTimeout = 60
            cmdUpdate.CommandTimeout = 60

            ' Only the first Company row is used; if the table is empty, the footer, subjects,
            ' server and port all stay empty strings.
            cmdEmails.CommandText = "SELECT TOP 1 * FROM Company"
            dr = cmdEmails.ExecuteReader
            If dr.Read Then
                strCompanyName = dr("Name")
                strAutomationServerEmailFooter = dr("AutomationServerEmailFooter")
                strDPQCompleteEmailSubject = dr("DPQCompleteEmailSubject")
                strEmailConstractServiceSubject = dr("emailContractServicesChangedSubject")
                strDependentCommandText = "Drug Screen Request for"
                strEmailServer = dr("AutomationServerEmailServer")
                strEmailServerPort = dr("AutomationServerEmailServerPort")
            End If
            dr.Close()


            ' Sorting by EmailTo and then ID keeps each recipient's rows together, so a digest is
            ' built from consecutive rows. The LEFT JOIN supplies the sender's stored password and
            ' leaves it NULL when no CompanyEmails row matches. Unlike GetSyncDelay, this query
            ' does not skip rows that carry an ErrorMessage, so earlier failures are attempted
            ' again.
            cmdEmails.CommandText = "SELECT A.ID, A.EmailFrom, A.EmailFromName, A.EmailTo, A.EmailSubject, A.EmailBody, ISNULL(A.EmailSent,0) AS EmailSent, AttachmentData, AttachmentLength, ISNULL(AttachmentName,'') AS AttachmentName,ISNULL(KeepSubject,0) AS KeepSubject,CE.Address AS FROMName,CE.Password AS FROMPW, ISNULL(A.isHTML,0) AS isHTML,AttachmentData2, AttachmentLength2, ISNULL(AttachmentName2,'') AS AttachmentName2,AttachmentData3, AttachmentLength3, ISNULL(AttachmentName3,'') AS AttachmentName3,AttachmentData4, AttachmentLength4, ISNULL(AttachmentName4,'') AS AttachmentName4,AttachmentData5, AttachmentLength5, ISNULL(AttachmentName5,'') AS AttachmentName5 FROM AutomationServer_EmailsSent A WITH (NOLOCK) LEFT JOIN CompanyEmails CE ON A.EmailFrom=CE.[User] WHERE EmailSent=0 AND EmailTo<>'' ORDER BY A.EmailTo,A.ID"
            dr = cmdEmails.ExecuteReader
            While dr.Read
                strEmailTo = dr("EmailTo")
                strEmailFrom = dr("EmailFrom")
                blnKeepSubject = dr("KeepSubject")
                blnisHTML = dr("isHTML")
                ' Flushes the pending digest when the recipient or sender differs from the
                ' previous row. For example, with batched rows to a, a and then b, reaching b
                ' sends one combined email to a.
                If ((strEmailTo <> strEmailToOLD And strEmailToOLD <> "") Or (strEmailFrom <> strEmailFromOLD And strEmailFromOLD <> "")) Then
                    ' A recipient change can happen with nothing pending, because individually
                    ' sent rows also update strEmailToOLD.
                    If strTableList <> "" Then
                        strBodyCombined = strBodyCombined & vbCrLf & vbCrLf & vbCrLf & strAutomationServerEmailFooter
                        ' This must run before the sender name and password are reassigned below,
                        ' because those variables still hold the previous row's values, which
                        ' match the digest. The same goes for blnisHTMLOLD.
                        strResult = SendEmailWithAttachment_EA(strEmailServer, strEmailServerPort, strEmailFromOLD, strEmailFromName, strEmailFromPW, strEmailToOLD, strSubjectCombined, strBodyCombined, "", blnisHTMLOLD)
                        If strResult = "Success" Then
                            ' The ID list marks every row folded into the digest as sent in one
                            ' statement.
                            cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=1,DateSent=GETDATE() WHERE ID IN (" & strTableList & ")"
                            intcounter += 1
                        Else
                            If strResult = "Bulk Send Error" Then
                                ' Writes the ErrorLog row that GetSyncDelay looks for. It is
                                ' executed here because Exit While skips the shared
                                ' ExecuteNonQuery below, and the rows in the digest stay unsent
                                ' with no error message.
                                cmdUpdate.CommandText = "INSERT INTO ErrorLog (dateLogged, source, message, username) VALUES (GETDATE(), 'AutoServer', 'Email Bulk Send Error','AutoServer')"
                                cmdUpdate.ExecuteNonQuery()
                                isEmailBulkSendError = True
                                Exit While
                            Else
                                ' Every row in the failed digest gets the same error text and
                                ' keeps EmailSent=0.
                                cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=0,DateSent=GETDATE(),ErrorMessage=@ErrorMessage WHERE ID IN (" & strTableList & ")"
                                cmdUpdate.Parameters.Clear()
                                cmdUpdate.Parameters.AddWithValue("@ErrorMessage", strResult)
                                intErrorCounter += 1
                            End If
                        End If
                        ' Runs whichever update was chosen above, then the digest buffers are
                        ' reset for the next recipient.
                        cmdUpdate.ExecuteNonQuery()
                        strBodyCombined = ""
                        strTableList = ""
                    Else
                    End If
                End If
                strEmailFromCombined = dr("EmailFrom")
                strEmailFromName = dr("EmailFromName")
                ' The password is NULL when the sender had no CompanyEmails match; it becomes an
                ' empty string.
                strEmailFromPW = If(IsDBNull(dr("FROMPW")), "", dr("FROMPW"))
                ' Any attachment, or one of the three listed subjects, means the row is sent on
                ' its own with its own subject instead of joining a digest.
                If dr("EmailSubject") = "New Client Notification" Or dr("EmailSubject") = strDPQCompleteEmailSubject Or dr("EmailSubject") = strEmailConstractServiceSubject Or dr("AttachmentName") <> "" Then
                    strSubject = dr("EmailSubject")
                    strBody = dr("EmailBody") & vbCrLf
                    If dr("AttachmentName") <> "" Then
                        If dr("AttachmentName") = "payload" Or dr("AttachmentName") = "SPHResponse.pdf" Or dr("AttachmentName") = "SPHRelease.pdf" Or dr("AttachmentName") = "SupportServicesRequest.pdf" Or dr("AttachmentName") = "ControlledSubstanceAuthForm.pdf" Then
                            ' Attachments are written to C:\temp as ID_name with commas removed
                            ' and slashes turned into hyphens; for example, ID 42 and name
                            ' "a/b,c.pdf" give C:\temp\42_a-bc.pdf.
                            strAttachmentData = "C:\temp\" & dr("ID") & "_" & Replace(Replace(dr("AttachmentName"), ",", ""), "/", "-")
                        Else
                            strAttachmentData = "C:\temp\" & dr("ID") & "_" & Replace(Replace(dr("AttachmentName"), ",", ""), "/", "-")
                        End If
                        ' An existing file is reused, so retrying the same row does not rewrite
                        ' the bytes from AttachmentData.
                        If Not System.IO.File.Exists(strAttachmentData) Then
                            Dim Contents As Byte() = dr("AttachmentData")
                            Dim fs As System.IO.FileStream = New System.IO.FileStream(strAttachmentData, System.IO.FileMode.Create, IO.FileAccess.Write)
                            Dim ms As New System.IO.MemoryStream(Contents)
                            ms.WriteTo(fs)
                            fs.Close()
                            fs.Dispose()
                            ms.Close()
                            ms.Dispose()
                            Contents = Nothing
                            fs = Nothing
                            ms = Nothing
                        End If
                    Else
                        strAttachmentData = ""
                    End If
                    ' Slots 2 to 5 follow the same path scheme, and each is reset to "" when
                    ' unused so that a previous row's file is not attached again.
                    If dr("AttachmentName2") <> "" Then
                        strAttachment2 = "C:\temp\" & dr("ID") & "_" & Replace(Replace(dr("AttachmentName2"), ",", ""), "/", "-")
                        If Not System.IO.File.Exists(strAttachment2) Then
                            Dim Contents As Byte() = dr("AttachmentData2")
                            Dim fs As System.IO.FileStream = New System.IO.FileStream(strAttachment2, System.IO.FileMode.Create, IO.FileAccess.Write)
                            Dim ms As New System.IO.MemoryStream(Contents)
                            ms.WriteTo(fs)
                            fs.Close()
                            fs.Dispose()
                            ms.Close()
                            ms.Dispose()
                            Contents = Nothing
                            fs = Nothing
                            ms = Nothing
                        End If
                    Else
                        strAttachment2 = ""
                    End If
                    If dr("AttachmentName3") <> "" Then
                        strAttachment3 = "C:\temp\" & dr("ID") & "_" & Replace(Replace(dr("AttachmentName3"), ",", ""), "/", "-")
                        If Not System.IO.File.Exists(strAttachment3) Then
                            Dim Contents As Byte() = dr("AttachmentData3")
                            Dim fs As System.IO.FileStream = New System.IO.FileStream(strAttachment3, System.IO.FileMode.Create, IO.FileAccess.Write)
                            Dim ms As New System.IO.MemoryStream(Contents)
                            ms.WriteTo(fs)
                            fs.Close()
                            fs.Dispose()
                            ms.Close()
                            ms.Dispose()
                            Contents = Nothing
                            fs = Nothing
                            ms = Nothing
                        End If
                    Else
                        strAttachment3 = ""
                    End If
                    If dr("AttachmentName4") <> "" Then
                        strAttachment4 = "C:\temp\" & dr("ID") & "_" & Replace(Replace(dr("AttachmentName4"), ",", ""), "/", "-")
                        If Not System.IO.File.Exists(strAttachment4) Then
                            Dim Contents As Byte() = dr("AttachmentData4")
                            Dim fs As System.IO.FileStream = New System.IO.FileStream(strAttachment4, System.IO.FileMode.Create, IO.FileAccess.Write)
                            Dim ms As New System.IO.MemoryStream(Contents)
                            ms.WriteTo(fs)
                            fs.Close()
                            fs.Dispose()
                            ms.Close()
                            ms.Dispose()
                            Contents = Nothing
                            fs = Nothing
                            ms = Nothing
                        End If
                    Else
                        strAttachment4 = ""
                    End If
                    If dr("AttachmentName5") <> "" Then
                        strAttachment5 = "C:\temp\" & dr("ID") & "_" & Replace(Replace(dr("AttachmentName5"), ",", ""), "/", "-")
                        If Not System.IO.File.Exists(strAttachment5) Then
                            Dim Contents As Byte() = dr("AttachmentData5")
                            Dim fs As System.IO.FileStream = New System.IO.FileStream(strAttachment5, System.IO.FileMode.Create, IO.FileAccess.Write)
                            Dim ms As New System.IO.MemoryStream(Contents)
                            ms.WriteTo(fs)
                            fs.Close()
                            fs.Dispose()
                            ms.Close()
                            ms.Dispose()
                            Contents = Nothing
                            fs = Nothing
                            ms = Nothing
                        End If
                    Else
                        strAttachment5 = ""
                    End If
                    ' The row's own isHTML flag decides between an HTML body and a plain text
                    ' body.
                    strResult = SendEmailWithAttachment_EA(strEmailServer, strEmailServerPort, strEmailFrom, strEmailFromName, strEmailFromPW, strEmailTo, strSubject, strBody, strAttachmentData, dr("isHTML"), strAttachment2, strAttachment3, strAttachment4, strAttachment5)
                    If strResult = "Success" Then
                        cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=1,DateSent=GETDATE() WHERE ID IN (" & dr("ID") & ")"
                        intcounter += 1
                    Else
                        If strResult = "Bulk Send Error" Then
                            cmdUpdate.CommandText = "INSERT INTO ErrorLog (dateLogged, source, message, username) VALUES (GETDATE(), 'AutoServer', 'Email Bulk Send Error','AutoServer')"
                            cmdUpdate.ExecuteNonQuery()
                            isEmailBulkSendError = True
                            intErrorCounter += 1
                            ' Leaves the loop at once; the final flush below is skipped because
                            ' isEmailBulkSendError is now set.
                            Exit While
                        Else
                            cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=0,DateSent=GETDATE(),ErrorMessage=@ErrorMessage WHERE ID IN (" & dr("ID") & ")"
                            cmdUpdate.Parameters.Clear()
                            cmdUpdate.Parameters.AddWithValue("@ErrorMessage", strResult)
                            intErrorCounter += 1
                        End If
                    End If
                    cmdUpdate.ExecuteNonQuery()
                    ' Only the recipient tracker moves here; strEmailFromOLD keeps the sender of
                    ' the last batched row, so the sender check still compares against the digest
                    ' in progress.
                    strEmailToOLD = strEmailTo
                ElseIf blnKeepSubject = True Then
                    strSubject = dr("EmailSubject")
                    strBody = dr("EmailBody") & vbCrLf
                    strAttachmentData = ""
                    strResult = SendEmailWithAttachment_EA(strEmailServer, strEmailServerPort, strEmailFrom, strEmailFromName, strEmailFromPW, strEmailTo, strSubject, strBody, strAttachmentData, dr("isHTML"))
                    If strResult = "Success" Then
                        cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=1,DateSent=GETDATE() WHERE ID IN (" & dr("ID") & ")"
                        intcounter += 1
                    Else
                        If strResult = "Bulk Send Error" Then
                            cmdUpdate.CommandText = "INSERT INTO ErrorLog (dateLogged, source, message, username) VALUES (GETDATE(), 'AutoServer', 'Email Bulk Send Error','AutoServer')"
                            cmdUpdate.ExecuteNonQuery()
                            isEmailBulkSendError = True
                            intErrorCounter += 1
                            Exit While
                        Else
                            cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=0,DateSent=GETDATE(),ErrorMessage=@ErrorMessage WHERE ID IN (" & dr("ID") & ")"
                            cmdUpdate.Parameters.Clear()
                            cmdUpdate.Parameters.AddWithValue("@ErrorMessage", strResult)
                            intErrorCounter += 1
                        End If
                    End If
                    cmdUpdate.ExecuteNonQuery()
                    strEmailToOLD = strEmailTo
                Else
                    ' Batched rows share a generic subject, and their bodies are appended one per
                    ' line. For example, IDs 7 and then 9 leave strTableList as "7,9".
                    strSubjectCombined = "Notification from " & strCompanyName
                    strBodyCombined = strBodyCombined & dr("EmailBody") & vbCrLf
                    If strTableList = "" Then
                        strTableList = dr("ID")
                    Else
                        strTableList = strTableList & "," & dr("ID")
                    End If
                    strEmailToOLD = strEmailTo
                    strEmailFromOLD = strEmailFrom
                End If
                ' Records this row's HTML flag so that the next flush can use the flag of the
                ' digest's last row.
                blnisHTMLOLD = blnisHTML
            End While
            ' Sends the digest still pending after the last row. The last row's recipient and
            ' sender match that digest, because any change would already have flushed it inside
            ' the loop.
            If strEmailTo <> "" And strEmailFrom <> "" And strTableList <> "" And isEmailBulkSendError = False Then
                strBodyCombined = strBodyCombined & vbCrLf & vbCrLf & vbCrLf & strAutomationServerEmailFooter
                strAttachmentData = ""
                strResult = SendEmailWithAttachment_EA(strEmailServer, strEmailServerPort, strEmailFrom, strEmailFromName, strEmailFromPW, strEmailTo, strSubjectCombined, strBodyCombined, strAttachmentData, blnisHTML)
                If strResult = "Success" Then
                    cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=1,DateSent=GETDATE() WHERE ID IN (" & strTableList & ")"
                    intcounter += 1
                Else
                    ' Unlike in the loop, this ErrorLog insert is executed by the shared
                    ' ExecuteNonQuery that follows.
                    If strResult = "Bulk Send Error" Then
                        cmdUpdate.CommandText = "INSERT INTO ErrorLog (dateLogged, source, message, username) VALUES (GETDATE(), 'AutoServer', 'Email Bulk Send Error','AutoServer')"
                        intErrorCounter += 1
                    Else
                        cmdUpdate.CommandText = "UPDATE AutomationServer_EmailsSent SET EmailSent=0,DateSent=GETDATE(),ErrorMessage=@ErrorMessage WHERE ID IN (" & strTableList & ")"
                        cmdUpdate.Parameters.Clear()
                        cmdUpdate.Parameters.AddWithValue("@ErrorMessage", strResult)
                        intErrorCounter += 1
                    End If
                End If
                cmdUpdate.ExecuteNonQuery()
                strBodyCombined = ""
                strTableList = ""
            End If
            dr.Close()
            ' A bulk error replaces the usual counts in the returned summary.
            If isEmailBulkSendError = True Then Return "********************************** BULK SEND ERROR ************************************************"
            Return String.Format("Send All Emails.  {0} Emails Sent. {1} Email Errors", intcounter, intErrorCounter)
        Catch ex As Exception
            ' The exception text is followed by the IDs of any digest still pending, to identify
            ' the rows involved.
            Return ex.ToString & " ID:" & strTableList
        Finally
            ' Both connections are closed on every path, including after an exception.
            ConnectionSearch.Close()
            ConnectionUpdate.Close()
        End Try

    End Function
    ''' <summary>
    ''' Sends one message and returns "Success", "No valid recip", "Bulk Send Error", a token
    ''' failure message or the exception text. Run compares against the first and third values and
    ''' stores any other value as the row's ErrorMessage.
    ''' </summary>
    Public Function SendEmailWithAttachment_EA(strEmailHost As String, strEmailHostPort As String, strEmailFrom As String, strEmailFromName As String, strEmailFromPW As String, ByVal strEmailTo As String, strSubject As String, strBody As String, AttachLocation As String, Optional isHTML As Boolean = False, Optional AttachLocation2 As String = "", Optional AttachLocation3 As String = "", Optional AttachLocation4 As String = "", Optional AttachLocation5 As String = "") As String
        'Returns a string SUCCESS or ERROR
        Dim blnSendEmailSuccess As Boolean = False
        ' Starts empty, and every path through the Try gives it or returns a value.
        Dim strResult As String = ""
        Dim cmdMessage As New SqlClient.SqlCommand
        Dim drMessage As SqlClient.SqlDataReader
        Dim connSendEMail As New SqlClient.SqlConnection(My.Settings.ConnectionString)
        Dim intCount As Long = 0

        Dim smtp As EASendMail.SmtpClient
        Dim oServer As SmtpServer
        Dim oMail As SmtpMail

        Try
            ' A new wrapper with the Google SMTP provider is created on every call, and its cached
            ' tokens are looked up by the sender address.
            _oauthWrapper = New OauthDesktopWrapper(OauthProvider.CreateGoogleSmtpProvider())

            ' Load previous oauth session state, so the user doesn't need to re-authenticate within a certain time period.
            ' Otherwise, they would have to do so every single time they need to open this application,
            ' which could be quite frequently depending on what actions they are performing with it.
            _oauthWrapper.LoadTokenCache(strEmailFrom)

            ' Make sure we have a valid access token, renewing it with the refresh token when it has expired.
            If Not String.IsNullOrEmpty(_oauthWrapper.Provider.AccessToken) Then
                ' Only an expired token is refreshed; a failed refresh returns a message that Run
                ' records against the row.
                If _oauthWrapper.IsAccessTokenExpired Or _oauthWrapper.Provider.AccessToken = "" Then
                    Try
                        _oauthWrapper.RefreshAccessToken()
                    Catch
                        Return "Failed to refresh access token, try to get a new access token ..." & strEmailFrom
                    End Try
                End If
            Else
                ' With no cached token no connection is attempted, and the sender address is
                ' appended to the message.
                Return "Failed to refresh access token, try to get a new access token ..." & strEmailFrom
            End If

            ' start sending email.
            oServer = New SmtpServer(strEmailHost)
            oServer.Protocol = ServerProtocol.Smtp
            oServer.ConnectType = SmtpConnectType.ConnectSSLAuto
            ' The port string is converted to a number implicitly; a non-numeric value throws, and
            ' the Catch turns that into the returned text.
            oServer.Port = strEmailHostPort
            oServer.AuthType = SmtpAuthType.AuthXOAUTH2
            oServer.User = strEmailFrom
            ' Under XOAUTH2 the OAuth access token is sent in place of a password.
            oServer.Password = _oauthWrapper.Provider.AccessToken

            oMail = New SmtpMail("EASENDMAIL-LICENSE-CODE")
            oMail.From = New EASendMail.MailAddress(strEmailFrom)

            strEmailTo = strEmailTo.Replace(",", ";")
            strEmailTo = strEmailTo.Replace(":", ";")

            Dim emails() As String = strEmailTo.Split(";"c)
            Dim i As Integer
            For i = 0 To emails.Length - 1
                ' Blank and invalid parts are dropped silently, so one bad address does not block
                ' the others.
                If emails(i).ToString.Trim <> "" Then
                    If ValidateEmail(emails(i).ToString.Trim) Then
                        oMail.To.Add(New EASendMail.MailAddress(emails(i).ToString.Trim))
                        intCount += 1
                    End If
                End If
            Next
            ' The message is sent only when at least one recipient passed validation.
            If intCount > 0 Then
                oMail.Subject = strSubject
                If isHTML Then
                    oMail.HtmlBody = strBody
                Else
                    'Plain Text Email
                    oMail.TextBody = strBody
                End If
                If AttachLocation <> "" Then
                    oMail.AddAttachment(AttachLocation)
                End If
                If AttachLocation2 <> "" Then
                    oMail.AddAttachment(AttachLocation2)
                End If
                If AttachLocation3 <> "" Then
                    oMail.AddAttachment(AttachLocation3)
                End If
                If AttachLocation4 <> "" Then
                    oMail.AddAttachment(AttachLocation4)
                End If
                If AttachLocation5 <> "" Then
                    oMail.AddAttachment(AttachLocation5)
                End If
                smtp = New EASendMail.SmtpClient

                ' Success is set only if SendMail returns without throwing.
                smtp.SendMail(oServer, oMail)
                blnSendEmailSuccess = True
                strResult = "Success"
            Else
                strResult = "No valid recip"
            End If
        Catch ex As Exception
            ' An XOAUTH2 rejection is mapped to the one result that makes Run stop the whole pass.
            If InStr(ex.ToString, "False response from XOAUTH2") > 0 Then
                strResult = "Bulk Send Error"
            Else
                ' Single quotes are removed from the exception text before it is returned as the
                ' error message.
                strResult = Replace(ex.ToString, "'", "")
            End If
            blnSendEmailSuccess = False
        Finally
        End Try
        Return strResult

    End Function
    ''' <summary>
    ''' Treats an address as valid when System.Net.Mail.MailAddress can parse it; any exception from
    ''' the constructor yields False.
    ''' </summary>
    Public Function ValidateEmail(ByVal strCheck As String) As Boolean
        Try
            Dim bCheck As Net.Mail.MailAddress = New System.Net.Mail.MailAddress(strCheck)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
