' Checks jobs run by name through Run. SuperVisionSyncFtpFrom reads files uploaded over SFTP to
' /outgoing into reports, reject mails and pointer mails. SuperVisionSyncMvrsTo orders pending
' requests and SuperVisionSyncRosterTo uploads the roster. The static constructor trusts the SFTP
' server key once before any test connects, and Put and Incident build the input files. The sync
' tests delete the files they uploaded before their assertions, so a failed assertion still leaves
' the server clean. The last test reads the engine's schedule instead of running a job.
Imports System.IO
Imports System.Text
Imports Renci.SshNet
Imports Xunit

' AutoSync's SuperVision jobs, run by the engine against the database, SFTP and order stand-ins on this machine.
<Collection("database")>
Public Class SuperVisionJobTests

    Shared Sub New()
        SftpServerKey.Trust()
    End Sub

    Private Shared Sub Put(name As String, content As String)
        Using sftp As New SftpClient("127.0.0.1", 2222, "supervision", "supervision")
            sftp.Connect()
            ' Files land in /outgoing, the folder the sync job reads from.
            sftp.UploadFile(New MemoryStream(Encoding.UTF8.GetBytes(content)), "/outgoing/" & name)
        End Using
    End Sub

    Private Shared Function Incident(code As String) As String
        ' A conviction incident carrying only an ACD code; the code names are per test, so points
        ' come only from the rows this test adds.
        Return $"<Incident><Type>CONV</Type><CommercialIncident>N</CommercialIncident><Attributes><Attribute><Type>ACD Code</Type><Text>{code}</Text></Attribute></Attributes></Incident>"
    End Function

    <Fact>
    Public Sub SyncFromStoresMvrReportsWithRiskAndMailsRejectsAndBrokenFiles()
        Dim clientId = Unique(), contractId As Long
        Dim driverId = LiveMvrDriver(clientId, "TX", contractId)
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (driverId, dateSent) VALUES (@p0, GETDATE())", driverId)
        ' contract's own points for one code (7), the default for the other (4): 11 is High
        Dim own = Insert("INSERT INTO IncidentCodePoint (CodeName, DefaultPoints) VALUES (@p0, 1)", "A" & clientId)
        ' Only code A gets a contract row, so the job must prefer it over A's default of 1; using
        ' the default would give 1 + 4 = 5 instead of 11.
        Insert("INSERT INTO IncidentCodePointByContract (ContractID, IncidentID, AssignedPoints) VALUES (@p0, @p1, 7)", contractId, own)
        Insert("INSERT INTO IncidentCodePoint (CodeName, DefaultPoints) VALUES (@p0, 4)", "B" & clientId)
        ' The company's sync-from time is moved to one second before the uploads below.
        Scalar("UPDATE Company SET SuperVisionSyncFromTime = @p0", Now.AddSeconds(-1))
        ' Quoteback carries the request id, which is how the stored report is tied back to the
        ' request.
        Put($"1000.mvr.{clientId}.1.xml", $"<MVRReports><ExternalReference>SV{clientId}</ExternalReference><MVRReport ReportID=""{clientId}"" Quoteback=""{requestId}"">" &
            $"<Client><ClientID>{clientId}</ClientID><ClientName>Bayou Freight</ClientName></Client><Driver><FirstName>Ann</FirstName><LastName>Lee</LastName><BirthDate>1980-03-04</BirthDate></Driver>" &
            $"<License><LicenseNumber>DL{clientId}</LicenseNumber><LicenseState>TX</LicenseState></License>" &
            $"<Incidents>{Incident("A" & clientId)}{Incident("B" & clientId)}</Incidents></MVRReport></MVRReports>")
        Put($"1000.importrejects.{clientId}.1.xml", $"<ImportRejects FileDate=""2024-05-02"" FileID=""F{clientId}""><ImportReject><Driver><FirstName>Bo</FirstName>" &
            "<LastName>Ray</LastName><BirthDate>1975-01-02</BirthDate></Driver><License><LicenseNumber>X2</LicenseNumber><LicenseState>OK</LicenseState></License>" &
            "<Error><Code>E7</Code><Description>Bad licence</Description></Error></ImportReject></ImportRejects>")
        ' A truncated document: it cannot be parsed and should produce the error mail naming this
        ' file.
        Put($"1000.mvr.{clientId}.2.xml", "<MVRReports><MVRReport>")

        Dim log = Run("SuperVisionSyncFtpFrom")

        Using sftp As New SftpClient("127.0.0.1", 2222, "supervision", "supervision")
            sftp.Connect()
            ' Removes every file whose name holds .clientId. before the assertions, so nothing is
            ' left even if one fails.
            For Each f In sftp.ListDirectory("/outgoing").Where(Function(x) x.Name.Contains($".{clientId}."))
                sftp.DeleteFile(f.FullName)
            Next
        End Using
        ' The completion line must not report zero MVR reports.
        Assert.Contains(log, Function(l) l.Contains("Sync from SuperVision complete.") AndAlso Not l.Contains(" 0 mvr reports"))
        Dim reportId = Scalar("SELECT reportId FROM SuperVision_MVRRequest WHERE id = @p0", requestId)
        ' The request's reportId leads to the stored report, which must belong to the driver, need
        ' its report mail and carry the High category.
        Assert.Equal("High", Scalar("SELECT ClientRiskCategory FROM SuperVision_MVRReport WHERE ID = @p0 AND driverId = @p1 AND NeedsReportEmail = 1 AND ReportSource = '[SuperVision]'", reportId, driverId))
        Assert.Equal(11.0, CDbl(Scalar("SELECT ClientRiskPoints FROM SuperVision_MVRReport WHERE ID = @p0", reportId)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject = 'Rejected Import Rejects from LiveMVR' AND EmailBody LIKE @p0", $"%F{clientId}%Bad licence%")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject = 'Error processing file from LiveMVR' AND EmailBody LIKE @p0", $"%1000.mvr.{clientId}.2.xml%")))
    End Sub

    ' A report with no quoteback whose client no contract has is stored apart: the file's other report keeps its request
    <Fact>
    Public Sub SyncFromKeepsAReportOfAnUnknownClientApartFromTheFilesOtherReports()
        Dim clientId = Unique(), contractId As Long
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (driverId, dateSent) VALUES (@p0, GETDATE())", LiveMvrDriver(clientId, "TX", contractId))
        Scalar("UPDATE Company SET SuperVisionSyncFromTime = @p0", Now.AddSeconds(-1))
        ' Builds one MVRReport element; both reports share a ReportID and differ in quoteback,
        ' client and licence.
        Dim report = Function(attributes As String, client As Integer, licence As String) $"<MVRReport {attributes}><Client><ClientID>{client}</ClientID><ClientName>Bayou Freight</ClientName></Client>" &
            $"<Driver><FirstName>Ann</FirstName><LastName>Lee</LastName><BirthDate>1980-03-04</BirthDate></Driver><License><LicenseNumber>{licence}</LicenseNumber><LicenseState>TX</LicenseState></License></MVRReport>"
        ' The second report's client, clientId + 1, belongs to no contract, and that report has no
        ' quoteback.
        Put($"1000.mvr.{clientId}.1.xml", "<MVRReports>" & report($"ReportID=""{clientId}"" Quoteback=""{requestId}""", clientId, "DL" & clientId) & report($"ReportID=""{clientId}""", clientId + 1, "DX" & clientId) & "</MVRReports>")

        Run("SuperVisionSyncFtpFrom")

        Using sftp As New SftpClient("127.0.0.1", 2222, "supervision", "supervision")
            sftp.Connect()
            sftp.DeleteFile($"/outgoing/1000.mvr.{clientId}.1.xml")
        End Using
        Assert.Equal(Scalar("SELECT ID FROM SuperVision_MVRReport WHERE LicenseNumber = @p0", "DL" & clientId), Scalar("SELECT reportId FROM SuperVision_MVRRequest WHERE id = @p0", requestId))
        ' The unknown client's report is still stored, with no contract.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM SuperVision_MVRReport WHERE LicenseNumber = @p0 AND contractId IS NULL", "DX" & clientId)))
    End Sub

    ' Pointer notices go to the client's staff who take LiveMVR mail
    <Fact>
    Public Sub SyncFromMailsPointersToTheClientsStaff()
        Dim clientId = Unique(), contractId As Long
        LiveMvrDriver(clientId, "TX", contractId)
        ' ENLiveMVR = 1 marks this staff address as one that takes LiveMVR mail.
        Insert("INSERT INTO ClientStaff (ContractID, CategoryID, Email, ENLiveMVR) VALUES (@p0, 1, @p1, 1)", contractId, $"safety{clientId}@example.test")
        Scalar("UPDATE Company SET SuperVisionSyncFromTime = @p0", Now.AddSeconds(-1))
        Put($"1000.pointer.{clientId}.1.xml", $"<PointerReport AbstractDate=""2024-05-01"" ReportID=""{clientId}""><Client><ClientID>{clientId}</ClientID><ClientName>Bayou Freight</ClientName>" &
            "<DivisionName/><DivisionTag/></Client><Driver><DriverReferenceNumber/><FirstName>Ann</FirstName><MiddleName/><LastName>Lee</LastName><BirthDate>1980-03-04</BirthDate></Driver>" &
            $"<License><LicenseNumber>DL{clientId}</LicenseNumber><LicenseState>TX</LicenseState></License><Pointers><Pointer><ActivityDate>2024-04-30</ActivityDate></Pointer></Pointers></PointerReport>")

        Run("SuperVisionSyncFtpFrom")

        Using sftp As New SftpClient("127.0.0.1", 2222, "supervision", "supervision")
            sftp.Connect()
            sftp.DeleteFile($"/outgoing/1000.pointer.{clientId}.1.xml")
        End Using
        ' The notice is addressed to that staff member and names the licence from the pointer
        ' file.
        Assert.Equal($"safety{clientId}@example.test", Scalar("SELECT EmailTo FROM AutomationServer_EmailsSent WHERE EmailSubject = 'Pointer Data from LiveMVR' AND EmailBody LIKE @p0", $"%DL{clientId}%"))
    End Sub

    <Fact>
    Public Sub MvrsToOrdersPendingRequestsAndStoresTheAnswer()
        Dim clientId = Unique(), contractId As Long
        ' The insert sets only a driver: no status, quoteback or reference, all of which the job
        ' is expected to fill in.
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (driverId) VALUES (@p0)", LiveMvrDriver(clientId, "TX", contractId))
        ' Adds a TX row to the state MVR types only if TX has none yet.
        Scalar("INSERT INTO SuperVision_StateMvrTypes (state, mvrType, priority) SELECT 'TX', '3', 1 WHERE NOT EXISTS (SELECT 1 FROM SuperVision_StateMvrTypes WHERE state = 'TX')")

        Run("SuperVisionSyncMvrsTo")

        Assert.Equal("Sent", Scalar("SELECT RequestStatus FROM SuperVision_MVRRequest WHERE id = @p0", requestId))
        ' QuoteBack is the request's own id as text, the value a returned report quotes back.
        Assert.Equal(CStr(requestId), Scalar("SELECT QuoteBack FROM SuperVision_MVRRequest WHERE id = @p0", requestId))
        Assert.StartsWith("SV", CStr(Scalar("SELECT ExternalReference FROM SuperVision_MVRRequest WHERE id = @p0", requestId)))
    End Sub

    <Fact>
    Public Sub RosterToUploadsTheLiveMvrDrivers()
        Dim clientId = Unique(), contractId As Long
        LiveMvrDriver(clientId, "TX", contractId)

        Dim log = Run("SuperVisionSyncRosterTo")

        Assert.DoesNotContain(log, Function(l) l.Contains("Failed"))
        ' Expected roster line: quoted values, an empty unquoted middle name between two commas,
        ' and the birth date as month/day/year.
        Dim line = $"""{clientId}"",""TX"",""DL{clientId}"",""Ann"",,""Lee"",""03/04/1980"""
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM SuperVision_RosterLog WHERE RosterData LIKE @p0", "%" & line & "%")))
    End Sub

    <Fact>
    Public Sub CleanFtpDeletesFilesPastTheCompanysCleanDays()
        Dim name = $"1000.mvr.{Unique()}.old.xml"
        Using sftp As New SftpClient("127.0.0.1", 2222, "supervision", "supervision")
            sftp.Connect()
            sftp.UploadFile(New MemoryStream(Encoding.UTF8.GetBytes("<x/>")), "/outgoing/" & name)
            Dim attributes = sftp.GetAttributes("/outgoing/" & name)
            ' Backdated 31 days, which the test takes to be past the company's clean-days setting.
            attributes.LastWriteTime = Now.AddDays(-31)
            sftp.SetAttributes("/outgoing/" & name, attributes)

            Run("SuperVisionCleanFtp")

            Assert.False(sftp.Exists("/outgoing/" & name))
        End Using
    End Sub

    ' The company's SuperVision delays are milliseconds: the engine waits an hour for the next roster upload, not a minute
    <Fact>
    Public Sub SeededRosterDelayIsAnHour()
        Dim engine As New AutoSync.Engine
        engine.Initialize("NO")
        Dim roster = engine.Services.First(Function(s) s.Name = "SuperVisionSyncRosterTo")
        ' At least 59 minutes, not 60, leaves room for the time spent between initialising and
        ' this check.
        Assert.True((roster.GetNextSyncTime() - Now).TotalMinutes >= 59)
    End Sub

End Class
