Imports Xunit

' AutoSync's compliance and housekeeping jobs, against the database stand-in.
<Collection("database")>
Public Class ComplianceJobTests

    <Fact>
    Public Sub CreateAutoIssuesOpensAnIssueForAnExpiredLicence()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        Scalar("UPDATE Driver SET DLExpire = @p0, HireDate = '2020-01-02' WHERE ID = @p1", Today.AddDays(-1), driverId)

        Run("CreateAutoIssues")

        Assert.Equal("Open", Scalar("SELECT Status FROM Issues WHERE ItemID = @p0 AND Category = 'Driver' AND AUTO_Item = 'DL Expire' AND ContractID = @p1", driverId, contractId))
    End Sub

    <Fact>
    Public Sub DeleteReportBuilderReportsDropsReportsOlderThanThreeDays()
        Scalar("INSERT INTO ReportBuilder (ReportDate) VALUES (@p0)", Now.AddDays(-5))
        Scalar("INSERT INTO ReportBuilder (ReportDate) VALUES (@p0)", Now)

        Run("Delete_Report_Builder_Reports")

        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ReportBuilder WHERE ReportDate < @p0", Now.AddDays(-4))))
        Assert.True(CInt(Scalar("SELECT COUNT(*) FROM ReportBuilder WHERE ReportDate > @p0", Now.AddDays(-1))) > 0)
    End Sub

End Class
