Imports Xunit

' AutoSync's jobs on received MVR reports, against the database stand-in.
<Collection("database")>
Public Class MvrJobTests

    Private Shared Function Report(driverId As Long, contractId As Long, doNotBill As Integer) As Long
        Return Insert("INSERT INTO SuperVision_MVRReport (driverId, contractId, receivedDate, ReportId, ClientName, FirstName, MiddleName, LastName, BirthDate, LicenseNumber, LicenseState,
            NeedsNotificationEmail, NeedsReportEmail, NeedsDriverDoc, NeedsBilled, DoNotBill, ReportSource)
            VALUES (@p0, @p1, GETDATE(), 9001, 'Bayou Freight', 'Ann', '', 'Lee', '1980-03-04', 'X1', 'TX', 0, 0, 0, 1, @p2, '[SuperVision]')", driverId, contractId, doNotBill)
    End Function

    Private Shared Sub LiveMvrTask()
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

End Class
