' Checks the jobs that act on stored MVR reports, each run through Run after Report inserts a row
' with the right need flags. BillReceivedMVRs clears NeedsBilled and records a closed contact with
' a task for the driver. For a DoNotBill report, it instead completes the driver's MVR check and
' creates no contact. EmailMvrReport queues the report as a PDF attachment, and the two attach
' jobs file it as a document for a driver or for a pre-employment record.
Imports Xunit

' AutoSync's jobs on received MVR reports, against the database stand-in.
<Collection("database")>
Public Class MvrJobTests

    ''' <summary>
    ''' needs is pasted into the SQL as the values of NeedsReportEmail, NeedsDriverDoc and
    ''' NeedsBilled, in that order, so it must be three comma-separated numbers: the default 0, 0, 1
    ''' asks only for billing, 1, 0, 0 only for the report mail and 0, 1, 0 only for the driver
    ''' document.
    ''' </summary>
    Private Shared Function Report(driverId As Long, contractId As Long, doNotBill As Integer, Optional needs As String = "0, 0, 1") As Long
        Return Insert("INSERT INTO SuperVision_MVRReport (driverId, contractId, receivedDate, ReportId, ClientName, FirstName, MiddleName, LastName, BirthDate, LicenseNumber, LicenseState,
            NeedsNotificationEmail, NeedsReportEmail, NeedsDriverDoc, NeedsBilled, DoNotBill, ReportSource)
            VALUES (@p0, @p1, GETDATE(), 9001, 'Bayou Freight', 'Ann', '', 'Lee', '1980-03-04', 'X1', 'TX', 0, " & needs & ", @p2, '[SuperVision]')", driverId, contractId, doNotBill)
    End Function

    Private Shared Sub LiveMvrTask()
        ' The NOT EXISTS guard adds the LiveMVR task type only once, however many tests call this.
        Scalar("INSERT INTO ContactTaskType (Name, LiveMVR) SELECT 'LiveMVR report', 1 WHERE NOT EXISTS (SELECT 1 FROM ContactTaskType WHERE LiveMVR = 1)")
    End Sub

    <Fact>
    Public Sub BillReceivedMvrsBillsTheContractForTheDriver()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        Dim reportId = Report(driverId, contractId, 0)
        LiveMvrTask()

        Run("BillReceivedMVRs")

        Assert.False(CBool(Scalar("SELECT NeedsBilled FROM SuperVision_MVRReport WHERE id = @p0", reportId)))
        Assert.Equal("Closed", Scalar("SELECT Status FROM CustomerContact WHERE ContractID = @p0 AND ShortDescription LIKE 'MVR - Ann%'", contractId))
        ' The billed task records the report's state against the driver's id.
        Assert.Equal("TX", Scalar("SELECT t.MVRState FROM CustomerContactTask t JOIN CustomerContact c ON c.ID = t.ContactID WHERE c.ContractID = @p0 AND t.ItemID = @p1", contractId, driverId))
    End Sub

    <Fact>
    Public Sub DoNotBillReportCompletesTheDriversMvrCheckInstead()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        Report(driverId, contractId, 1)
        LiveMvrTask()

        Run("BillReceivedMVRs")

        Assert.Equal("Completed - Review Needed", Scalar("SELECT DPQMVRStatus FROM Driver WHERE ID = @p0", driverId))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM CustomerContact WHERE ContractID = @p0", contractId)))
    End Sub

    <Fact>
    Public Sub EmailMvrReportMailsTheReportAsPdf()
        Dim contractId As Long
        Dim reportId = Report(LiveMvrDriver(Unique(), "TX", contractId), contractId, 0, "1, 0, 0")

        Run("EmailMvrReport")

        Assert.False(CBool(Scalar("SELECT NeedsReportEmail FROM SuperVision_MVRReport WHERE id = @p0", reportId)))
        Dim pdf = CType(Scalar("SELECT AttachmentData FROM AutomationServer_EmailsSent WHERE AttachmentName = @p0", $"MVR_{reportId}.pdf"), Byte())
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
    End Sub

    <Fact>
    Public Sub AttachMvrToDriverFilesTheReportAndRenewsTheMvrDate()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        Report(driverId, contractId, 0, "0, 1, 0")

        Run("AttachMvrToDriver")

        ' DocumentsNew holds the index row, while the file itself sits in the separate document
        ' database, keyed by the same id.
        Dim docId = Scalar("SELECT ID FROM DocumentsNew WHERE ItemID = @p0 AND CategoryID = 3 AND SubCategoryId = 32", driverId)
        Assert.True(CBool(Scalar("SELECT DocAnnualMVR FROM Driver WHERE ID = @p0", driverId)))
        Using conn As New Data.SqlClient.SqlConnection(AutoSync.My.MySettings.Default.CSDriverDoc)
            conn.Open()
            Dim cmd As New Data.SqlClient.SqlCommand("SELECT DocSize FROM Documents WHERE DocumentID = @id", conn)
            cmd.Parameters.AddWithValue("id", docId)
            Assert.True(CLng(cmd.ExecuteScalar()) > 0)
        End Using
    End Sub

    <Fact>
    Public Sub AttachMvrToDriverPreEmpFilesAnApplicantsReport()
        Dim contractId As Long
        LiveMvrDriver(Unique(), "TX", contractId)
        ' Report takes a Long, so 0 goes in and is then set to NULL, leaving the report reachable
        ' only through the request and pre-employment rows below.
        Dim reportId = Report(0, contractId, 0, "0, 1, 0")
        Scalar("UPDATE SuperVision_MVRReport SET driverId = NULL WHERE id = @p0", reportId)
        Dim requestId = Insert("INSERT INTO SuperVision_MVRRequest (rContractId, reportId) VALUES (@p0, @p1)", contractId, reportId)
        Dim preEmpId = Insert("INSERT INTO DriverPreEmploymentMVR (MVRRequestID) VALUES (@p0)", requestId)

        Run("AttachMvrToDriverPreEmp")

        ' The job writes the pre-employment id back onto the report and files the document under
        ' subcategory 31 against it.
        Assert.Equal(preEmpId, CLng(Scalar("SELECT preEmpID FROM SuperVision_MVRReport WHERE id = @p0", reportId)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM DocumentsNew WHERE ItemID = @p0 AND SubCategoryId = 31", preEmpId)))
    End Sub

End Class
