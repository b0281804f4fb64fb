' Runs a scheduled follow-up job for employment history rows whose verification request went out
' by emailed web link. It creates second and then final request emails to the previous employer.
' Once a final attempt has gone unanswered for more than three days, it renders a record report,
' stores it as a document and links that document to the history row. Initialize must run before
' Run, because it builds the reporting setup that GenerateReport and SendEmail pass to the report
' builders. GetSyncDelay counts rows due for a second attempt, and Run makes three query passes in
' a fixed order, calling SendEmail or GenerateSPHRecord for each row.
Imports System.IO
Imports System.Net.Mail
Imports Newtonsoft.Json

Public Class SendSPH
    Inherits AutoSync.ServiceBase

    ''' <summary>
    ''' Built in Initialize from the cached company settings and shared by every report call in this
    ''' class; it is Nothing until Initialize has run, so GenerateReport and the signature branch of
    ''' SendEmail depend on that order.
    ''' </summary>
    Public CAMSReportingSetup As ReportingClass.SetupClass

    Public Overrides Sub Initialize()
        Dim Settings As Logic.CompanySettings = Logic.CompanySettings.LoadCached
        ' The third argument joins city, state and zip into one address line; TrimEnd strips
        ' trailing dashes and spaces, so a zip stored as "12345-" or "12345- " prints as "12345".
        CAMSReportingSetup = New ReportingClass.SetupClass(Logic.Database.ConnectionString, Settings.name, Settings.address1, Settings.city & ", " & Settings.state & " " & Settings.zip.TrimEnd("-"c, " "c), Settings.phone)

    End Sub
    ''' <summary>
    ''' Gets the sync delay time in seconds
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        ' Any failure in opening the connection or running the count is caught below and turned
        ' into a 600-second delay instead of being thrown to the host.
        Try
            Using C As New SqlClient.SqlConnection(My.Settings.ConnectionString)
                C.Open()
                Dim strSQL As String
                ' The filter mirrors Run's second-attempt query except for the age test, which
                ' needs more than three days here. DATEDIFF with DAY counts midnight boundaries
                ' crossed, so an attempt dated late Monday counts as 4 by Friday morning.
                strSQL = "SELECT COUNT(DriverEmploymentHistory.ID)
                    FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID 
                    LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
                    LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE 
                    ISNULL(DriverEmploymentHistory.FirstAttemptMade,0)=1 
                    AND ISNULL(DriverEmploymentHistory.FirstAttemptMethod,'')='Email Web Link'
                    AND ISNULL(DriverEmploymentHistory.SecondAttemptMade,0)=0 
                    AND ISNULL(DriverEmploymentHistory.FinalAttemptMade,0)=0 
                    AND ISNULL(DriverEmploymentHistory.ResultReceived,0)=0
                    AND DATEDIFF(DAY,DriverEmploymentHistory.FirstAttemptDate,GETDATE())>3
                    AND DriverEmploymentHistory.FirstAttemptDate>'4/1/23'
                    AND ISNULL(Employer.Email,'')<>''
                    AND (ISNULL(DriverEmploymentHistory.webAppSafetyHistoryReleaseSignatureID,0) > 0 OR ISNULL(DriverEmploymentHistory.docSafetyHistoryReleaseID,0) > 0)
                    "

                Dim cmd As New SqlClient.SqlCommand(strSQL, C)
                ' ExecuteScalar returns an Object, and the comparison relies on VB converting the
                ' count; a count of zero yields 60 * 30 = 1800 seconds.
                If cmd.ExecuteScalar > 0 Then
                    'If there are follow-ups due, run again immediately
                    Return 0
                Else
                    'Every 30 mins if there's no issues
                    Return 60 * 30
                End If

            End Using
        Catch ex As Exception
            'On Issue, run every 10 minutes
            Return 60 * 10
        End Try
    End Function
    ''' <summary>
    ''' Returns a summary of the counts when all three passes finish, or the exception text plus the
    ''' last AppID read when any step throws. No transaction wraps the passes, so rows flagged
    ''' before a failure stay flagged.
    ''' </summary>
    Public Overrides Function Run() As String
        Dim CAMSCN As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
        ' A second connection is needed because the select reader keeps CAMSCN busy while cmdUPD
        ' writes. A connection with an open data reader cannot run another command unless multiple
        ' active result sets are enabled.
        Dim CAMSCNUPD As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
        Dim strSQL As String, strUPDSQL As String
        Dim cmd As New SqlClient.SqlCommand, cmdUPD As New SqlClient.SqlCommand

        Dim iSigID As Long = 0, iDocID As Long = 0
        Dim reader As SqlClient.SqlDataReader

        Dim EmailTo As String = ""
        Dim AppID As Long = 0
        Dim DriverID As Long = 0
        ' These counters feed only the returned summary string; the loop variables above are
        ' reused across both email passes.
        Dim SentSecondAttempts As Short = 0, SentFinalAttempts As Short = 0, OverdueResolved As Short = 0
        Try
            CAMSCN.Open()
            CAMSCNUPD.Open()

            cmd.Connection = CAMSCN
            cmdUPD.Connection = CAMSCNUPD

            'Second Attempts
            strSQL = "SELECT 
                    DriverEmploymentHistory.ID,
                    Customer.Name AS CustomerNamer,
                    Driver.ID AS DriverID,
                    Driver.FirstName,Driver.LastName,Driver.MiddleName,
                    ISNULL(DriverEmploymentHistory.EmployerID,0) AS EmployerID,
                    CASE WHEN ISNULL(EmployerID,0)>0 THEN Employer.LegalName ELSE DriverEmploymentHistory.CompanyName END AS PreviousEmployer, 
                    ISNULL(Employer.Email,'') AS Email,
                    ISNULL(DriverEmploymentHistory.webAppSafetyHistoryReleaseSignatureID,0) AS WebAppSigID,
                    ISNULL(DriverEmploymentHistory.docSafetyHistoryReleaseID,0) AS DocSigID
                    FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID 
                    LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
                    LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE 
                    ISNULL(DriverEmploymentHistory.FirstAttemptMade,0)=1 
                    AND ISNULL(DriverEmploymentHistory.FirstAttemptMethod,'')='Email Web Link'
                    AND ISNULL(DriverEmploymentHistory.SecondAttemptMade,0)=0
                    AND ISNULL(DriverEmploymentHistory.FinalAttemptMade,0)=0 
                    AND ISNULL(DriverEmploymentHistory.ResultReceived,0)=0
                    AND DATEDIFF(DAY,DriverEmploymentHistory.FirstAttemptDate,GETDATE())>1
                    AND DriverEmploymentHistory.FirstAttemptDate>'4/1/23'
                    AND ISNULL(Employer.Email,'')<>''
                    AND (ISNULL(DriverEmploymentHistory.webAppSafetyHistoryReleaseSignatureID,0) > 0 OR ISNULL(DriverEmploymentHistory.docSafetyHistoryReleaseID,0) > 0)"
            ' Picks rows where only the first attempt was made, by email web link, more than one
            ' day ago and after a fixed cutoff date. The rows also need no result, an employer
            ' email, and either a web signature ID or a document ID greater than zero.
            cmd.CommandText = strSQL


            strUPDSQL = "UPDATE DriverEmploymentHistory SET SecondAttemptMade=@AttemptMade, SecondAttemptMethod=@AttemptMethod, SecondAttemptMethodOther=@AttemptMethodOther, SecondAttemptDate=@AttemptDate, SecondAttemptRemarks=@AttemptRemarks, EditedDate=GETDATE(),EditedBy=@EditedBy WHERE ID=@ID"

            ' The parameter set is built once here and reused by the final pass, whose update uses
            ' the same parameter names; only the command text changes between passes.
            cmdUPD.CommandText = strUPDSQL
            'ID/ServiceID
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("ID", SqlDbType.BigInt)).Value = 0
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("@AttemptMade", SqlDbType.Bit)).Value = True
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("@AttemptMethod", SqlDbType.VarChar)).Value = "Email Web Link"
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("@AttemptMethodOther", SqlDbType.VarChar)).Value = ""
            ' Now is captured once when the parameters are built, so every row flagged in both
            ' passes gets the same attempt timestamp, taken before any email was created.
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("@AttemptDate", SqlDbType.DateTime)).Value = Now
            'Remarks
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("@AttemptRemarks", SqlDbType.VarChar)).Value = ""
            cmdUPD.Parameters.Add(New SqlClient.SqlParameter("@EditedBy", SqlDbType.VarChar)).Value = "AUTO"

            ' This reader holds CAMSCN until it is closed after the loop; all writes inside the
            ' loop go through cmdUPD on the other connection.
            reader = cmd.ExecuteReader
            While reader.Read()

                EmailTo = reader("Email")
                AppID = reader("ID")
                DriverID = reader("DriverID")
                iSigID = reader("WebAppSigID")
                iDocID = reader("DocSigID")

                ' VB's And evaluates all three tests without short-circuiting. A row that fails
                ' any of them is skipped and left unflagged, so the next run selects it again.
                If ValidateEmail(EmailTo) And AppID > 0 And DriverID > 0 Then
                    ' Only a True result flags the row. A False result, such as a missing sender
                    ' address or driver record, leaves the row for a later run.
                    If SendEmail(EmailTo, AppID, DriverID, iSigID, iDocID) = True Then
                        'Mark as done
                        cmdUPD.Parameters("ID").Value = AppID
                        cmdUPD.ExecuteNonQuery()
                        SentSecondAttempts += 1
                    End If
                End If
            End While
            reader.Close()

            'Final Attempts
            strSQL = "SELECT 
                    DriverEmploymentHistory.ID,
                    Customer.Name AS CustomerNamer,
                    Driver.ID AS DriverID,
                    Driver.FirstName,Driver.LastName,Driver.MiddleName,
                    ISNULL(DriverEmploymentHistory.EmployerID,0) AS EmployerID,
                    CASE WHEN ISNULL(EmployerID,0)>0 THEN Employer.LegalName ELSE DriverEmploymentHistory.CompanyName END AS PreviousEmployer, 
                    ISNULL(Employer.Email,'') AS Email,
                    ISNULL(DriverEmploymentHistory.webAppSafetyHistoryReleaseSignatureID,0) AS WebAppSigID,
                    ISNULL(DriverEmploymentHistory.docSafetyHistoryReleaseID,0) AS DocSigID
                    FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID 
                    LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
                    LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE 
                    ISNULL(DriverEmploymentHistory.FirstAttemptMade,0)=1 
                    AND ISNULL(DriverEmploymentHistory.SecondAttemptMade,0)=1
                    AND ISNULL(DriverEmploymentHistory.SecondAttemptMethod,'')='Email Web Link'
                    AND ISNULL(DriverEmploymentHistory.FinalAttemptMade,0)=0 
                    AND ISNULL(DriverEmploymentHistory.ResultReceived,0)=0
                    AND DATEDIFF(DAY,DriverEmploymentHistory.SecondAttemptDate,GETDATE())>1
                    AND DriverEmploymentHistory.SecondAttemptDate>'4/1/23'
                    AND ISNULL(Employer.Email,'')<>''
                    AND (ISNULL(DriverEmploymentHistory.webAppSafetyHistoryReleaseSignatureID,0) > 0 OR ISNULL(DriverEmploymentHistory.docSafetyHistoryReleaseID,0) > 0)"

            strUPDSQL = "UPDATE DriverEmploymentHistory SET FinalAttemptMade=@AttemptMade, FinalAttemptMethod=@AttemptMethod, FinalAttemptMethodOther=@AttemptMethodOther, FinalAttemptDate=@AttemptDate, FinalAttemptRemarks=@AttemptRemarks, EditedDate=GETDATE(),EditedBy=@EditedBy WHERE ID=@ID"

            cmdUPD.CommandText = strUPDSQL
            ' The final pass requires that the second attempt was made by email web link more than
            ' one day ago; it does not recheck the first attempt's method. A row flagged in the
            ' pass above has SecondAttemptDate set to now, so DATEDIFF gives 0 and the same run
            ' cannot send its final attempt.
            cmd.CommandText = strSQL
            reader = cmd.ExecuteReader
            While reader.Read()

                EmailTo = reader("Email")
                AppID = reader("ID")
                DriverID = reader("DriverID")
                iSigID = reader("WebAppSigID")
                iDocID = reader("DocSigID")

                If ValidateEmail(EmailTo) And AppID > 0 And DriverID > 0 Then
                    If SendEmail(EmailTo, AppID, DriverID, iSigID, iDocID) = True Then
                        'Mark as done
                        cmdUPD.Parameters("ID").Value = AppID
                        cmdUPD.ExecuteNonQuery()
                        SentFinalAttempts += 1
                    End If
                End If
            End While
            reader.Close()

            'Close Final Attempts
            Dim strDocumentName As String = ""
            strSQL = "SELECT 
                Driver.ContractID,
                DriverEmploymentHistory.ID,
                Customer.Name AS CustomerName,
                Driver.ID AS DriverID,
                Driver.FirstName,Driver.LastName,Driver.MiddleName,
                ISNULL(DriverEmploymentHistory.EmployerID,0) AS EmployerID,
                CASE WHEN ISNULL(EmployerID,0)>0 THEN Employer.LegalName ELSE DriverEmploymentHistory.CompanyName END AS PreviousEmployer, 
                DriverEmploymentHistory.CompanyName

                FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID 
                LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
                LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID
                LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID

                WHERE 
                ISNULL(DriverEmploymentHistory.FirstAttemptMade,0)=1 
                AND ISNULL(DriverEmploymentHistory.SecondAttemptMade,0)=1
                AND ISNULL(DriverEmploymentHistory.FinalAttemptMade,0)=1 
                AND ISNULL(DriverEmploymentHistory.ResultReceived,0)=0
                AND DATEDIFF(DAY,DriverEmploymentHistory.FinalAttemptDate,GETDATE())>3
                AND DriverEmploymentHistory.FinalAttemptDate>'4/1/23'
                AND DriverEmploymentHistory.SPHRecordDocID IS NULL"
            ' The close pass takes rows with all three attempts made, no result, and a final
            ' attempt more than three days old and after the cutoff. The SPHRecordDocID IS NULL
            ' test keeps a row from being closed twice, because GenerateSPHRecord writes that
            ' column.
            cmd.CommandText = strSQL
            reader = cmd.ExecuteReader
            While reader.Read()
                Dim SPHID As Long
                Dim iDID As Long
                Dim iContractID As Long
                SPHID = reader("ID")
                iDID = reader("DriverID")
                iContractID = reader("ContractID")
                ' Single and double quotes are removed from the last name and previous employer.
                ' The date is appended straight after the employer name with no separator, so
                ' "O'Neil" and "Acme" give "ONeil.SPH.Record.Acme" followed by the yyyy-MM-dd date
                ' and ".pdf".
                strDocumentName = Replace(Replace(reader("LastName"), "'", ""), """", "") & ".SPH.Record." & Replace(Replace(reader("PreviousEmployer"), "'", ""), """", "") & Format(Now.Date, "yyyy-MM-dd") & ".pdf"
                ' GenerateSPHRecord opens its own connections, so it can run while this reader is
                ' open. It has no return value, and an exception from it ends Run through the
                ' catch below.
                GenerateSPHRecord(SPHID, iDID, iContractID, strDocumentName)
                OverdueResolved += 1
            End While
            reader.Close()

            ' The "Third Attempts" label reports the final-attempt counter.
            Return String.Format("Second Attempts: {0} Third Attempts: {1}, Closed: {2}", SentSecondAttempts, SentFinalAttempts, OverdueResolved)
        Catch ex As Exception
            ' AppID is updated only in the two email passes, so a failure in the close pass
            ' reports the last ID read by the final-attempt pass, or 0.
            Return ex.ToString & " ID:" & AppID
        Finally
            'Cleanup so connection can be pulled from the pool
            CAMSCN.Close()
            ' Both connections are closed on success and on failure; closing CAMSCN also ends any
            ' reader still open on it.
            CAMSCNUPD.Close()
        End Try
    End Function

    ''' <summary>
    ''' Renders the record report first and then inserts a DocumentsNew metadata row whose new ID
    ''' comes back from scope_identity. It stores that ID on the history row and finally writes the
    ''' PDF bytes to the document database under the same ID. The steps share no transaction, so a
    ''' failure after the history row is updated leaves it linked, and the close pass will not
    ''' select it again.
    ''' </summary>
    Private Sub GenerateSPHRecord(ByRef SPHID As Long, ByRef DriverID As Long, ByRef ContractID As Long, ByRef DocName As String)
        ' The report is rendered before any write, so a rendering failure leaves both databases
        ' untouched.
        Dim bBlob() As Byte = GenerateReport(SPHID)
        Dim strSQL As String, strSQLBlob As String
        Dim cmdCAMS As New SqlClient.SqlCommand, cmdDocs As New SqlClient.SqlCommand
        Dim NewDocID As Long = 0

        Dim CAMSCN As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
        Dim ConDocs As SqlClient.SqlConnection = Nothing
        Try
        CAMSCN.Open()
        cmdCAMS.Connection = CAMSCN
        strSQL = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        ' The row is recorded as already reviewed, with the same entered-by name used for the
        ' review. The trailing SELECT returns the new identity in the same batch, so no second
        ' round trip is needed.
        strSQL += " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        cmdCAMS.CommandText = strSQL
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 87 'SPH Report
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = DriverID
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@DocName", SqlDbType.VarChar)).Value = DocName
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "Auto Server"
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = bBlob.Length

        ' scope_identity comes back as a decimal, and VB converts it to Long on assignment.
        NewDocID = cmdCAMS.ExecuteScalar

        'SAVE SPH RECORD and get the CAMS Document ID..
        strSQL = "UPDATE DriverEmploymentHistory SET SPHRecordDocID=@SPHRecordDocID WHERE ID=@SPHID"
        ' The insert's parameters stay on cmdCAMS and are sent along with the update, which
        ' references only these two new ones.
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@SPHRecordDocID", SqlDbType.BigInt)).Value = NewDocID
        cmdCAMS.Parameters.Add(New SqlClient.SqlParameter("@SPHID", SqlDbType.BigInt)).Value = SPHID
        cmdCAMS.CommandText = strSQL
        cmdCAMS.ExecuteNonQuery()


        'Save file blob
        Logic.Database.IsTestDB = False
        ConDocs = New SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString("Driver"))
        ConDocs.Open()
        cmdDocs.Connection = ConDocs
        cmdDocs.Parameters.Add(New SqlClient.SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = bBlob
        cmdDocs.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = bBlob.Length
        cmdDocs.Parameters.Add(New SqlClient.SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = NewDocID
        cmdDocs.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        ' DocumentID is the identity just created in DocumentsNew; it is the only link between the
        ' metadata row and the stored bytes.
        strSQLBlob = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
        cmdDocs.CommandText = strSQLBlob
        cmdDocs.ExecuteNonQuery()
        Finally
        ' Only the connections are cleaned up here; an exception still propagates to Run.
        CAMSCN.Close()
        If ConDocs IsNot Nothing Then ConDocs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Renders the record report for one history row, with "Auto Server" as the employee name. It
    ''' copies the resulting stream into a byte array and disposes the stream before returning the
    ''' bytes.
    ''' </summary>
    Private Function GenerateReport(ID As Long) As Byte()
        Dim strEmployee As String = "Auto Server"

        Dim Rpt = ReportingClass.Reporting.SPHRecordReport(CAMSReportingSetup, Logic.DocumentVerificationType.SPH, ID, True, strEmployee)

        Dim b = ReportingClass.Reporting.StreamToByteArray(Rpt)
        Rpt.Dispose()
        Return b

    End Function
    ''' <summary>
    ''' Loads the sender and template, then the driver and employer names, and fills the template.
    ''' It attaches the release PDF, from the web signature report or from the stored document, and
    ''' hands the email to AutomationServer_EmailsSent.Create. There is no catch, so a database or
    ''' report failure propagates to Run and stops the whole run.
    ''' </summary>
    Private Function SendEmail(EmailTo As String, ByRef PrevEmpID As Long, ByRef DriverID As Long, ByRef SigID As Long, ByRef DocID As Long) As Boolean
        Dim CAMSCN As New SqlClient.SqlConnection(Logic.Database.ConnectionString),
            CDocsCN As New SqlClient.SqlConnection(Logic.Database.ConnectionString),
            CDocscmd As New SqlClient.SqlCommand,
            reader As SqlClient.SqlDataReader

        SendEmail = False

        ' Create data connection object and data adapater to load records
        CAMSCN.Open()
        Try

            ' Only the first Company row read is used; its sender is resolved through
            ' CompanyEmails by emailSPHRequestFromId.
            Dim cmdCAMS As New SqlClient.SqlCommand("SELECT e.Address,c.emailSPHRequestSubject,emailSPHRequestBody,emailSPHRequestisHTML
            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailSPHRequestFromId", CAMSCN)

            Dim strEmailFrom As String
            Dim strEmailFromSubject As String
            Dim strEmailFromBody As String
            Dim bEmailFromHTML As Boolean


            Using rCAMS As SqlClient.SqlDataReader = cmdCAMS.ExecuteReader
                ' OrElse stops at the first true test, so IsDBNull is never called after a failed
                ' Read. A missing or empty sender address returns False, leaving the row
                ' unflagged.
                If rCAMS.Read() = False OrElse rCAMS.IsDBNull(0) OrElse String.IsNullOrEmpty(rCAMS(0)) = True Then
                    'No from address found
                    Return False
                Else
                    strEmailFrom = rCAMS(0)
                    strEmailFromSubject = rCAMS(1)
                    strEmailFromBody = rCAMS(2)
                    bEmailFromHTML = rCAMS(3)
                End If
            End Using

            Dim strDriverName As String = "", strPrevEmployer As String = "", strProsEmployer As String = "", dRequestDate As Date = Now.Date, strLink As String = ""
            cmdCAMS = New SqlClient.SqlCommand("SELECT 
			Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName,'') + ' ' + ISNULL(driver.Suffix,'') AS DriverName,
			Driver.SSN,
			DriverEmploymentHistory.EmployedFrom,
			DriverEmploymentHistory.EmployedTo,
			DriverEmploymentHistory.CompanyName,
            CASE WHEN ISNULL(EmployerID,0)>0 THEN Employer.LegalName ELSE DriverEmploymentHistory.CompanyName END AS PreviousEmployer, 
            DriverEmploymentHistory.Address,DriverEmploymentHistory.City,DriverEmploymentHistory.State,DriverEmploymentHistory.zip,DriverEmploymentHistory.Phone,DriverEmploymentHistory.fax
			,OBDAVIO_DriverPortal.dbo.web_DriverApplication.CheckDrivingRecordSignatureId,OBDAVIO_DriverPortal.dbo.web_DriverApplication.dateSubmitted
			,ISNULL(Customer.Name,'') AS ProsName
            FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
			LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplication ON Driver.WebAppId=OBDAVIO_DriverPortal.dbo.web_DriverApplication.ID LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
            WHERE DriverEmploymentHistory.ID=@ID", CAMSCN)
            cmdCAMS.Parameters.AddWithValue("ID", PrevEmpID)
            Using rCAMS As SqlClient.SqlDataReader = cmdCAMS.ExecuteReader
                ' Column 1 is Driver.SSN, so a driver without an SSN is treated like a missing
                ' row, and no email is created.
                If rCAMS.Read() AndAlso Not IsDBNull(rCAMS(1)) Then
                    strDriverName = rCAMS("DriverName")
                    strPrevEmployer = rCAMS("PreviousEmployer")
                    strProsEmployer = rCAMS("ProsName")
                Else
                    Return False
                End If
            End Using

            ' The link carries the driver ID and the history row ID as query string values, joined
            ' by plain concatenation of the two numbers.
            strLink = "http://cams.minemex.com/SPHSubmittalForm.aspx?did=" & DriverID & "&pid=" & PrevEmpID

            ' String.Replace is case-sensitive, so only exact upper-case tokens are substituted.
            ' The request date is converted to text by VB using the current culture.
            Dim strFinalBody As String = strEmailFromBody.Replace("#APPLICANTNAME#", strDriverName).Replace("#PREVEMPLOYERNAME#", strPrevEmployer).Replace("#PROSEMPLOYERNAME#", strProsEmployer).Replace("#REQUESTDATE#", dRequestDate).Replace("#LINK#", strLink)
            ' The driver name is built as last, comma, first, middle and suffix with single
            ' spaces. A driver with no middle name or suffix therefore adds two trailing spaces to
            ' the subject.
            strEmailFromSubject &= " - " & strDriverName


            ' A web signature takes precedence, and the stored document is used only when no
            ' signature ID is set. The report call returns a pair whose Item1 is the length and
            ' Item2 is the bytes.
            If SigID > 0 Then
                Dim thisPDFReport = ReportingClass.Reporting.SPHRequestReportSave(CAMSReportingSetup, PrevEmpID, SigID, True)
                Dim Email As New Logic.AutomationServer_EmailsSent With {
                    .EmailTo = EmailTo,
                    .EmailSubject = strEmailFromSubject,
                    .EmailFrom = strEmailFrom,
                    .EmailFromName = strEmailFrom,
                    .EmailBody = strFinalBody,
                    .KeepSubject = True,
                    .EmailAttachmentName = "SPHRelease.pdf",
                    .EmailAttachmentData = thisPDFReport.Item2,
                    .EmailAttachmentLength = thisPDFReport.Item1,
                    .isHTML = bEmailFromHTML}
                Email.Create(CAMSCN)
                SendEmail = True
            ElseIf DocID > 0 Then
                ' The same flag is set on Logic.Database before the document connection string is
                ' read here too.
                Logic.Database.IsTestDB = False
                CDocsCN = New SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString("Driver"))
                CDocscmd.Connection = CDocsCN
                CDocsCN.Open()
                CDocscmd.CommandText = "SELECT * FROM Documents WHERE DocumentID=@DocID"
                CDocscmd.Parameters.Add(New SqlClient.SqlParameter("@DocID", SqlDbType.BigInt)).Value = DocID
                reader = CDocscmd.ExecuteReader
                ' If no stored document matches, SendEmail stays False, so the caller leaves the
                ' row unflagged and retries it on a later run.
                If reader.Read Then
                    Dim Email As New Logic.AutomationServer_EmailsSent With {
                        .EmailTo = EmailTo,
                        .EmailSubject = strEmailFromSubject,
                        .EmailFrom = strEmailFrom,
                        .EmailFromName = strEmailFrom,
                        .EmailBody = strFinalBody,
                        .KeepSubject = True,
                        .EmailAttachmentName = "SPHRelease.pdf",
                        .EmailAttachmentData = reader("DocBlob"),
                        .EmailAttachmentLength = reader("DocSize"),
                        .isHTML = bEmailFromHTML}
                    Email.Create(CAMSCN)
                    SendEmail = True
                End If
                reader.Close()
                CDocsCN.Close()
            Else
                ' With neither a signature nor a document ID, this returns True without creating
                ' any email.
                Return True

            End If

            Return SendEmail
        Finally
            ' Only CAMSCN is closed here; the document connection is closed on the success path
            ' inside the branch.
            CAMSCN.Close()
        End Try
    End Function
    ''' <summary>
    ''' Relies on the MailAddress constructor throwing for null, empty or malformed input. Forms it
    ''' accepts, such as a display name with an address in angle brackets, also pass.
    ''' </summary>
    Function ValidateEmail(strCheck As String) As Boolean
        Try
            Dim testAddress = New MailAddress(strCheck)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
