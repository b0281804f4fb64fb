' Sends SPH request e-mails for the employment-history record shown on the form, previews the SPH
' request and response reports, and stores a generated SPH record PDF among the driver's
' documents. Both send handlers apply the same guard, open a connection and hand it to SendEmail.
' Only when SendEmail reports success do they stamp the first or final attempt controls and write
' those columns back. SendEmail reads the sender address and template from the Company row, fills
' the placeholders from a query on the record, and queues one e-mail whose PDF attachment is a
' freshly rendered release report when a web-app signature is chosen, or else a stored document.
' The record handler renders its PDF through GenerateReport, then writes the metadata to the main
' database and the bytes to the document-manager database under the same ID.
Imports Logic

'More of the C# half of DriverEmploymentHistory (002_GUI/src/DriverEmploymentHistory.Designer.cs, code rather than a
'designer), translated to VB so that the class is built in one language: the SPH request e-mails, reports and record.
Partial Public Class DriverEmploymentHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 in either signature combo counts as no selection, so an ID is read only from a later
    ''' item. That item's Value must convert to Long, and these conversions run before the Try, so a
    ''' failure here does not go through HandleException.
    ''' </summary>
    Private Sub btnSendEmailFirst_Click(sender As Object, e As EventArgs) Handles btnSendEmailFirst.Click
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        Dim webAppSigId As Long = 0
        Dim docSigId As Long = 0
        If cmbWebAppSig.SelectedIndex > 0 Then webAppSigId = CLng(DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString())
        If cmbDocSig.SelectedIndex > 0 Then docSigId = CLng(DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString())
        ' VB's And and Or evaluate every operand, which is harmless here because each one is a
        ' plain comparison. The send goes ahead only with a non-empty address, at least one
        ' positive signature ID and Result Received unchecked. For example, webAppSigId 0 with
        ' docSigId 12 passes, while both at 0 falls through to the message in the Else.
        If txtEmail.Text <> "" And (webAppSigId > 0 Or docSigId > 0) And Not chkResultReceived.Checked Then
            Try
                sqlConnection.Open()
                ' txtID must already hold a saved record's number; an empty box makes CLng throw
                ' inside the Try, which reports through HandleException without sending anything.
                Dim prevEmpID As Long = CLng(txtID.Text)
                ' A False result returns at once: no sender address, no matching record, or no
                ' attachment found. The Finally block still closes the connection, and neither the
                ' attempt controls nor the row change.
                If Not SendEmail(sqlConnection, txtEmail.Text, prevEmpID, webAppSigId, docSigId) Then Return
                ' PrevEmpID is passed ByRef, so its value is written back; SendEmail as shown only
                ' reads it, so the box keeps the same number.
                txtID.Text = CStr(prevEmpID)
                ' The controls are set before the UPDATE is built because its parameters read
                ' them, which also leaves the form showing what was stored.
                chkFirstAttempt.Checked = True
                cmbFirstAttemptMethod.Text = "Email Web Link"
                dtFirstAttempt.Value = Now
                Dim sqlCommand As New SqlCommand()
                sqlCommand.Connection = sqlConnection
                ' Only the first-attempt columns and the edit stamp are written, so any other
                ' unsaved edits on the form stay unsaved until SaveItem runs.
                Dim cmdText As String = "UPDATE DriverEmploymentHistory SET 
                        FirstAttemptMade=@FirstAttemptMade, FirstAttemptMethod=@FirstAttemptMethod, FirstAttemptMethodOther=@FirstAttemptMethodOther, FirstAttemptDate=@FirstAttemptDate, FirstAttemptRemarks=@FirstAttemptRemarks, 
                        EditedDate=GETDATE(),EditedBy=@EditedBy
                        WHERE ID=@ID"
                sqlCommand.Parameters.Add(New SqlParameter("ID", SqlDbType.BigInt)).Value = txtID.Text
                sqlCommand.CommandText = cmdText
                sqlCommand.Parameters.Add(New SqlParameter("@FirstAttemptMade", SqlDbType.Bit)).Value = chkFirstAttempt.Checked
                sqlCommand.Parameters.Add(New SqlParameter("@FirstAttemptMethod", SqlDbType.VarChar)).Value = cmbFirstAttemptMethod.Text
                sqlCommand.Parameters.Add(New SqlParameter("@FirstAttemptMethodOther", SqlDbType.VarChar)).Value = txtFirstAttemptOther.Text
                ' Only the date part is stored, although the picker was just set to the current
                ' time.
                sqlCommand.Parameters.Add(New SqlParameter("@FirstAttemptDate", SqlDbType.DateTime)).Value = dtFirstAttempt.Value.Date
                sqlCommand.Parameters.Add(New SqlParameter("@FirstAttemptRemarks", SqlDbType.VarChar)).Value = txtFirstAttemptRemarks.Text
                sqlCommand.Parameters.Add(New SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = User.current.username
                sqlCommand.ExecuteNonQuery()
            Catch ex As Exception
                Me.HandleException("Error emailing employment history link" & txtID.Text, ex)
            Finally
                ' Runs on every path, including the early Return after a failed SendEmail.
                sqlConnection.Close()
            End Try
        Else
            ' One message covers all three conditions of the guard, so it does not say which of
            ' them failed.
            MessageBox.Show("No Email Address Specified for Employer or no SPH release signature found for Driver or SPH already received.")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the first-attempt handler, but it stamps and writes the final-attempt columns;
    ''' no handler here sets the second-attempt fields, which only SaveItem stores from the form.
    ''' </summary>
    Private Sub btnSendEmailFinal_Click(sender As Object, e As EventArgs) Handles btnSendEmailFinal.Click
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        Dim webAppSigId As Long = 0
        Dim docSigId As Long = 0
        If cmbWebAppSig.SelectedIndex > 0 Then webAppSigId = CLng(DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString())
        If cmbDocSig.SelectedIndex > 0 Then docSigId = CLng(DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString())
        If txtEmail.Text <> "" And (webAppSigId > 0 Or docSigId > 0) And Not chkResultReceived.Checked Then
            Try
                sqlConnection.Open()
                Dim prevEmpID As Long = CLng(txtID.Text)
                If Not SendEmail(sqlConnection, txtEmail.Text, prevEmpID, webAppSigId, docSigId) Then Return
                txtID.Text = CStr(prevEmpID)
                chkFinalAttempt.Checked = True
                cmbFinalAttemptMethod.Text = "Email Web Link"
                dtFinalAttempt.Value = Now
                Dim sqlCommand As New SqlCommand()
                sqlCommand.Connection = sqlConnection
                Dim cmdText As String = "UPDATE DriverEmploymentHistory SET 
                        FinalAttemptMade=@FinalAttemptMade,FinalAttemptMethod=@FinalAttemptMethod, FinalAttemptMethodOther=@FinalAttemptMethodOther, FinalAttemptDate=@FinalAttemptDate,FinalAttemptRemarks=@FinalAttemptRemarks, 
                        EditedDate=GETDATE(),EditedBy=@EditedBy
                        WHERE ID=@ID"
                sqlCommand.Parameters.Add(New SqlParameter("ID", SqlDbType.BigInt)).Value = txtID.Text
                sqlCommand.CommandText = cmdText
                sqlCommand.Parameters.Add(New SqlParameter("@FinalAttemptMade", SqlDbType.Bit)).Value = chkFinalAttempt.Checked
                sqlCommand.Parameters.Add(New SqlParameter("@FinalAttemptMethod", SqlDbType.VarChar)).Value = cmbFinalAttemptMethod.Text
                sqlCommand.Parameters.Add(New SqlParameter("@FinalAttemptMethodOther", SqlDbType.VarChar)).Value = txtFinalAttemptOther.Text
                sqlCommand.Parameters.Add(New SqlParameter("@FinalAttemptDate", SqlDbType.DateTime)).Value = dtFinalAttempt.Value.Date
                sqlCommand.Parameters.Add(New SqlParameter("@FinalAttemptRemarks", SqlDbType.VarChar)).Value = txtFinalAttemptRemarks.Text
                sqlCommand.Parameters.Add(New SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = User.current.username
                sqlCommand.ExecuteNonQuery()
            Catch ex As Exception
                Me.HandleException("Error emailing employment history link" & txtID.Text, ex)
            Finally
                sqlConnection.Close()
            End Try
        Else
            MessageBox.Show("No Email Address Specified for Employer or no SPH release signature found for Driver or SPH already received.")
        End If
    End Sub

    ''' <summary>
    ''' The request report is previewed only with a web-app signature, whose ID is passed to the
    ''' report. With only a document signature selected nothing happens and no message shows,
    ''' because the message appears only when neither combo has a selection.
    ''' </summary>
    Private Sub btnPrintSPHRequest_Click(sender As Object, e As EventArgs) Handles btnPrintSPHRequest.Click
        Dim webAppSigId As Long = 0
        Dim docSigId As Long = 0
        If cmbWebAppSig.SelectedIndex > 0 Then webAppSigId = CLng(DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString())
        If cmbDocSig.SelectedIndex > 0 Then docSigId = CLng(DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString())
        If webAppSigId > 0 Then
            Dim reportProcessQueue As New ReportProcessQueue()
            reportProcessQueue.SetReport_Name("DriverSPHRequestReport")
            reportProcessQueue.SetReport_Setup(JR.CAMSReportingSetup)
            reportProcessQueue.SetReport_CurrentUser(User.current.username)
            reportProcessQueue.SetReport_DataID(CLng(txtID.Text))
            reportProcessQueue.SetReport_SigID(webAppSigId)
            reportProcessQueue.SetReport_SigOnly(False)
            reportProcessQueue.SetReport_Preview(True)
            reportProcessQueue.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
            ' The report is processed before the queue, itself a form, is parented to the window
            ' registered as "MDI" and shown.
            reportProcessQueue.ProcessReport()
            reportProcessQueue.MdiParent = FormRegistry.Get("MDI")
            reportProcessQueue.Show()
        ElseIf docSigId <= 0 Then
            MessageBox.Show("No SPH release signature found for Driver.")
        End If
    End Sub

    ''' <summary>
    ''' connection must already be open; it serves both reads and the Create call that records the
    ''' e-mail. The ByRef ID parameters are only read. The function returns True as soon as the
    ''' signature path queues its e-mail; otherwise it returns whether the document path queued one.
    ''' </summary>
    Private Function SendEmail(ByRef connection As SqlConnection, EmailTo As String, ByRef PrevEmpID As Long, ByRef SigID As Long, ByRef DocID As Long) As Boolean
        ' This second connection and command are used only on the stored-document path below.
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        Dim sqlCommand As New SqlCommand()
        Dim emailFrom As String
        Dim emailSubject As String
        Dim emailBody As String
        ' Reads the first Company row; the sender address comes through a LEFT JOIN, so a missing
        ' CompanyEmails match yields DBNull rather than no row.
        Using sqlDataReader As SqlDataReader = New SqlCommand("SELECT e.Address,c.emailSPHRequestSubject,emailSPHRequestBody
            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailSPHRequestFromId", connection).ExecuteReader()
            ' No Company row, or a null or empty sender address, returns False before anything is
            ' built. The subject and body pass through CStr, so a null in either one throws to the
            ' caller.
            If Not sqlDataReader.Read() OrElse IsDBNull(sqlDataReader(0)) OrElse String.IsNullOrEmpty(CStr(sqlDataReader(0))) Then Return False
            emailFrom = CStr(sqlDataReader(0))
            emailSubject = CStr(sqlDataReader(1))
            emailBody = CStr(sqlDataReader(2))
        End Using
        Dim driverName As String = ""
        Dim employerName As String = ""
        Dim prosName As String = ""
        Dim [date] As Date = Now.Date
        Dim link As String = ""
        ' The name is built as "Last, First Middle Suffix", with only the middle name and suffix
        ' wrapped in ISNULL. For last name Lee, first name Ann and neither of the others, it gives
        ' "Lee, Ann" followed by two spaces. Every join is a LEFT JOIN, so a missing driver,
        ' application or customer still returns the history row.
        Dim command As New SqlCommand("SELECT 
			Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName,'') + ' ' + ISNULL(driver.Suffix,'') AS DriverName,
			Driver.SSN,
			DriverEmploymentHistory.EmployedFrom,
			DriverEmploymentHistory.EmployedTo,
			DriverEmploymentHistory.CompanyName,DriverEmploymentHistory.Address,DriverEmploymentHistory.City,DriverEmploymentHistory.State,DriverEmploymentHistory.zip,DriverEmploymentHistory.Phone,DriverEmploymentHistory.fax
			,web_DriverApplication.CheckDrivingRecordSignatureId,web_DriverApplication.dateSubmitted
			,ISNULL(Customer.Name,'') AS ProsName
            FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
			LEFT JOIN web_DriverApplication ON Driver.WebAppId=web_DriverApplication.ID LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
            WHERE DriverEmploymentHistory.ID=@ID", connection)
        command.Parameters.Add(New SqlParameter("ID", PrevEmpID))
        Using sqlDataReader As SqlDataReader = command.ExecuteReader()
            ' Column 1 is Driver.SSN, so no row, no linked driver or a null SSN all return False
            ' and no e-mail is queued.
            If Not sqlDataReader.Read() OrElse IsDBNull(sqlDataReader(1)) Then Return False
            ' CompanyName goes through CStr without ISNULL, so a null there throws; ProsName is
            ' already an empty string when no customer is linked.
            driverName = CStr(sqlDataReader("DriverName"))
            employerName = CStr(sqlDataReader("CompanyName"))
            prosName = CStr(sqlDataReader("ProsName"))
        End Using
        ' The link carries the form's DriverID field rather than a value from the query, together
        ' with the history record ID.
        link = "http://portal.example/SPHSubmittalForm.aspx?did=" & CStr(DriverID) & "&pid=" & CStr(PrevEmpID)
        ' Each placeholder is replaced wherever it occurs in the template. #REQUESTDATE# gets
        ' today's date at midnight, which CStr renders as a short date in the current culture with
        ' no time.
        emailBody = emailBody.Replace("#APPLICANTNAME#", driverName).Replace("#PREVEMPLOYERNAME#", employerName).Replace("#PROSEMPLOYERNAME#", prosName) _
            .Replace("#REQUESTDATE#", CStr([date])) _
            .Replace("#LINK#", link)
        ' The driver's name is appended to the template subject after " - ", so subject "SPH
        ' Request" and name "Lee, Ann" give "SPH Request - Lee, Ann".
        emailSubject = emailSubject & " - " & driverName
        Dim automationServer_EmailsSent As AutomationServer_EmailsSent
        ' A positive signature ID wins: the release report is rendered for this record and
        ' signature, and any document ID is then ignored. Item1 of the tuple is used as the length
        ' and Item2 as the PDF bytes.
        If SigID > 0 Then
            Dim tuple As Tuple(Of Integer, Byte()) = ReportingClass.Reporting.SPHRequestReportSave(JR.CAMSReportingSetup, PrevEmpID, SigID, True)
            automationServer_EmailsSent = New AutomationServer_EmailsSent With {
                .EmailTo = EmailTo,
                .EmailSubject = emailSubject,
                .EmailFrom = emailFrom,
                .EmailFromName = emailFrom,
                .EmailBody = emailBody,
                .KeepSubject = True,
                .EmailAttachmentName = "SPHRelease.pdf",
                .EmailAttachmentData = tuple.Item2,
                .EmailAttachmentLength = tuple.Item1
            }
            ' Create writes the queued e-mail through the caller's connection; nothing here
            ' delivers it.
            automationServer_EmailsSent.Create(connection)
            Return True
        End If
        ' This is the fallback when only a stored release document is chosen. The document is read
        ' by ID from the document-manager database for "Driver", and its DocBlob and DocSize
        ' become the attachment.
        If DocID > 0 Then
            sqlConnection = New SqlConnection(CStr(Database.DocumentMannagerConnectionString("Driver")))
            sqlCommand.Connection = sqlConnection
            sqlConnection.Open()
            sqlCommand.CommandText = "SELECT * FROM Documents WHERE DocumentID=@DocID"
            sqlCommand.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = DocID
            ' When no Documents row matches, no e-mail is created and the result below is False.
            Dim sqlDataReader As SqlDataReader = sqlCommand.ExecuteReader()
            If sqlDataReader.Read() Then
                automationServer_EmailsSent = New AutomationServer_EmailsSent With {
                    .EmailTo = EmailTo,
                    .EmailSubject = emailSubject,
                    .EmailFrom = emailFrom,
                    .EmailFromName = emailFrom,
                    .EmailBody = emailBody,
                    .KeepSubject = True,
                    .EmailAttachmentName = "SPHRelease.pdf",
                    .EmailAttachmentData = CType(sqlDataReader("DocBlob"), Byte()),
                    .EmailAttachmentLength = CLng(sqlDataReader("DocSize"))
                }
                automationServer_EmailsSent.Create(connection)
            End If
            sqlDataReader.Close()
            sqlConnection.Close()
        End If
        ' True only if the document path created an e-mail; the variable stays Nothing when the
        ' lookup found no row or neither ID was positive.
        Return automationServer_EmailsSent IsNot Nothing
    End Function

    ''' <summary>
    ''' Sends the request for the current record to a fixed address written in the code, without the
    ''' guard the send buttons use. The result of SendEmail is discarded and no attempt fields are
    ''' stamped.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim connection As New SqlConnection(Database.ConnectionString)
        Dim webAppSigId As Long = 0
        Dim sigID As Long = 0
        If cmbWebAppSig.SelectedIndex > 0 Then webAppSigId = CLng(DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString())
        If cmbDocSig.SelectedIndex > 0 Then sigID = CLng(DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString())
        Try
            connection.Open()
            Dim email As String = "tester@vendor.example"
            Dim prevEmpID As Long = CLng(txtID.Text)
            SendEmail(connection, email, prevEmpID, webAppSigId, sigID)
            txtID.Text = CStr(prevEmpID)
        Catch ex As Exception
            Me.HandleException("Error emailing employment history link" & txtID.Text, ex)
        Finally
            connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Always previews the response report, with no guard; the signature passed is the web-app one,
    ''' or 0 when none is selected.
    ''' </summary>
    Private Sub btnPrintSPHResponse_Click(sender As Object, e As EventArgs) Handles btnPrintSPHResponse.Click
        Dim webAppSigId As Long = 0
        Dim docSigId As Long = 0
        If cmbWebAppSig.SelectedIndex > 0 Then webAppSigId = CLng(DirectCast(cmbWebAppSig.SelectedItem, ListItem).Value.ToString())
        If cmbDocSig.SelectedIndex > 0 Then docSigId = CLng(DirectCast(cmbDocSig.SelectedItem, ListItem).Value.ToString())
        Dim reportProcessQueue As New ReportProcessQueue()
        reportProcessQueue.SetReport_Name("DriverSPHResponseReport")
        reportProcessQueue.SetReport_Setup(JR.CAMSReportingSetup)
        reportProcessQueue.SetReport_CurrentUser(User.current.username)
        reportProcessQueue.SetReport_DataID(CLng(txtID.Text))
        reportProcessQueue.SetReport_SigID(webAppSigId)
        reportProcessQueue.SetReport_SigOnly(False)
        reportProcessQueue.SetReport_Preview(True)
        reportProcessQueue.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
        reportProcessQueue.ProcessReport()
        reportProcessQueue.MdiParent = FormRegistry.Get("MDI")
        reportProcessQueue.Show()
    End Sub

    ''' <summary>
    ''' The PDF is rendered before any database work, so a report failure saves nothing. The
    ''' metadata insert runs in a transaction on the main database, the bytes go to the
    ''' document-manager database under the returned ID, and the commit comes last. There is no
    ''' Catch, so an exception reaches the caller and the success message is skipped.
    ''' </summary>
    Private Sub btnGenerateSPHRecord_Click(sender As Object, e As EventArgs) Handles btnGenerateSPHRecord.Click
        Dim recordPdf As Byte() = GenerateReport(CLng(txtID.Text))
        Dim insertSql As String = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        insertSql &= " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        Dim sqlConnection As New SqlConnection(Database.ConnectionString)
        Dim sqlConnection2 As New SqlConnection(CStr(Database.DocumentMannagerConnectionString("Driver")))
        Try
        sqlConnection.Open()
        Dim sqlCommand As New SqlCommand()
        sqlCommand.Connection = sqlConnection
        sqlCommand.Transaction = sqlConnection.BeginTransaction()
        Dim trailer As String = ".pdf"
        Dim now As Date = DateAndTime.Now
        sqlCommand.CommandText = insertSql
        sqlCommand.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
        sqlCommand.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
        sqlCommand.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 87
        sqlCommand.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = DriverID
        ' The name is built from the driver's last name with single and double quotes removed,
        ' then ".SPH.Record.", then the employer combo text (or the DBA name when the combo is
        ' empty, also stripped of quotes), then the date in the pattern shown, then ".pdf". For
        ' example, last name O'Neil starts the name "ONeil.SPH.Record.", and the date follows the
        ' employer name with no separator.
        sqlCommand.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = Replace(Replace(DriverLastName, "'", ""), """", "") & ".SPH.Record." & Replace(Replace(If(cmbEmployer.Text = "", txtDBAName.Text, cmbEmployer.Text), "'", ""), """", "") & now.Format("yyyy-dd-MM") & trailer
        sqlCommand.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        sqlCommand.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = User.current.username
        sqlCommand.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        ' DocSize is the PDF's byte count, and the same count is stored again with the bytes
        ' below.
        sqlCommand.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = recordPdf.Length
        ' The trailing SELECT scope_identity() returns the new DocumentsNew ID, which becomes the
        ' key of the bytes row.
        Dim documentId As Long = CLng(sqlCommand.ExecuteScalar())
        sqlConnection2.Open()
        Dim sqlCommand2 As New SqlCommand()
        sqlCommand2.Connection = sqlConnection2
        sqlCommand2.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = recordPdf
        sqlCommand2.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = recordPdf.Length
        sqlCommand2.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = documentId
        sqlCommand2.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        ' The bytes row reuses the metadata row's ID, which is what links the two databases.
        Dim cmdText As String = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
        sqlCommand2.CommandText = cmdText
        sqlCommand2.ExecuteNonQuery()
        ' The commit follows the second insert. If that insert throws, the transaction is never
        ' committed, and closing the connection in the Finally rolls the metadata row back.
        sqlCommand.Transaction.Commit()
        Finally
        sqlConnection.Close()
        sqlConnection2.Close()
        End Try
        MsgBox("SPH Record has been generated and saved to driver documents.")
    End Sub

    ''' <summary>
    ''' Builds its own reporting setup from the first Company row rather than using the form's,
    ''' renders the SPH record report for the given history ID, and returns the report as bytes.
    ''' </summary>
    Private Function GenerateReport(ID As Long) As Byte()
        ' The report gets the user's first and last name, not the login name that is stored in
        ' EnteredBy.
        Dim userName As String = User.current.firstName & " " & User.current.lastName
        Dim JR As New ReportingClass.SetupClass()
        Using sqlConnection As New SqlConnection(Database.ConnectionString)
            sqlConnection.Open()
            ' The result of Read is not checked, so with no Company row the field reads throw; the
            ' reader closes when the Using block closes the connection.
            Dim sqlDataReader As SqlDataReader = New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", sqlConnection).ExecuteReader()
            sqlDataReader.Read()
            ' The third line is "city, state zip", with trailing dashes and spaces trimmed from
            ' the zip; a zip of "12345-" ends the line as "12345".
            JR = New ReportingClass.SetupClass(Database.ConnectionString, CStr(sqlDataReader("name")), CStr(sqlDataReader("address1")), CStr(CStr(sqlDataReader("city")) & ", " & sqlDataReader("state") & " " & CStr(sqlDataReader("zip")).TrimEnd("-"c, " "c)), CStr(sqlDataReader("phone")))
        End Using
        Dim report As Object = ReportingClass.Reporting.SPHRecordReport(JR, StdReturnStructure.ReturnObjectTypeENUM.CrystalReportObject, ID, True, userName)
        Dim result As Byte() = ReportingClass.Reporting.StreamToByteArray(CType(report, CrystalDecisions.CrystalReports.Engine.ReportClass))
        ' The report is disposed once its bytes are copied out, since only the byte array leaves
        ' the function.
        report.Dispose()
        Return result
    End Function
End Class
