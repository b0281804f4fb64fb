' Runs AutoSync's compliance and housekeeping jobs one at a time through Db.Run, which readies the
' Company row, builds an Engine, initializes it and runs the named item; the test then checks the
' rows the job left in the database. Most tests first seed a contract and driver of their own with
' LiveMvrDriver. They use Unique's tick-based number as the client id, licence number and e-mail
' part, so rows of other tests and runs do not match. The "database" collection turns off parallel
' runs, so no two jobs touch the shared tables at once.
Imports Xunit

' AutoSync's compliance and housekeeping jobs, against the database stand-in.
<Collection("database")>
Public Class ComplianceJobTests

    <Fact>
    Public Sub CreateAutoIssuesOpensAnIssueForAnExpiredLicence()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        ' The licence expired yesterday, and a hire date is set, on a driver that LiveMvrDriver
        ' made live with service item 91 checked.
        Scalar("UPDATE Driver SET DLExpire = @p0, HireDate = '2020-01-02' WHERE ID = @p1", Today.AddDays(-1), driverId)

        Run("CreateAutoIssues")

        ' The issue is looked up by the driver's id, the 'DL Expire' item and this contract.
        Assert.Equal("Open", Scalar("SELECT Status FROM Issues WHERE ItemID = @p0 AND Category = 'Driver' AND AUTO_Item = 'DL Expire' AND ContractID = @p1", driverId, contractId))
    End Sub

    ' The seeded "Issue / Due Date Approach" alert tells the client's staff of an open issue due soon; it adds no issue.
    <Fact>
    Public Sub CreateAutoIssuesTellsOfAnIssueDueSoonWithoutAddingOne()
        Dim u = Unique(), contractId As Long
        LiveMvrDriver(u, "TX", contractId)
        ' A staff member with ENIssueDriver set is added, then an open issue due in five days.
        Insert("INSERT INTO ClientStaff (ContractID, CategoryID, Email, ENIssueDriver) VALUES (@p0, 1, @p1, 1)", contractId, $"safety{u}@example.test")
        Dim issueId = Insert("INSERT INTO Issues (ContractID, Category, Description, ItemDesc, DueDate, Status) VALUES (@p0, 'Driver', 'Renew permit', 'Unit 7', @p1, 'Open')", contractId, Today.AddDays(5))

        Run("CreateAutoIssues")

        ' Recipients are stored with a trailing ";", and the body must name the issue's id. The
        ' second count shows that the job added no issue of its own.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailTo = @p0 AND EmailBody LIKE @p1", $"safety{u}@example.test;", $"%Item ID: {issueId}%")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Issues WHERE ContractID = @p0", contractId)))
    End Sub

    ' The HME date of a CDL driver with a hazmat endorsement is watched whether or not the driver's "other date" is on
    <Fact>
    Public Sub CreateAutoIssuesOpensAnIssueForAnHmeAboutToExpire()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        ' H is set to 1 with an HME date ten days out, and no other-date flag is set.
        Scalar("UPDATE Driver SET H = 1, HMEExpirationDate = @p0, HireDate = '2020-01-02' WHERE ID = @p1", Today.AddDays(10), driverId)

        Run("CreateAutoIssues")

        Assert.Equal("Open", Scalar("SELECT Status FROM Issues WHERE ItemID = @p0 AND Category = 'Driver' AND AUTO_Item = 'HME Expire' AND ContractID = @p1", driverId, contractId))
    End Sub

    ' A contract that turned auto-close off keeps its open issue when the vehicle no longer needs the check
    <Fact>
    Public Sub CreateAutoIssuesLeavesTheIssueOpenForAContractWithoutAutoClose()
        Dim contractId As Long
        LiveMvrDriver(Unique(), "TX", contractId)
        Dim vehicleId = Insert("INSERT INTO Vehicle (ContractID, Unit, Make, TankerIExpire, NotInService, Suspended) VALUES (@p0, 'T1', 'Mack', 0, 0, 0)", contractId)
        ' The alert for 'I - Internal Visual' creates issues but has AutoCloseIssue 0. The
        ' vehicle's TankerIExpire is 0, and an open issue for it already exists from the auto
        ' server.
        Insert("INSERT INTO AutomationServer_Alert2 (ContractID, Category, Item, CreateIssue, AutoCloseIssue, EmailClient, EmailDriver, EmailContractSpecialist) VALUES (@p0, 'Vehicle', 'I - Internal Visual', 1, 0, 0, 0, 0)", contractId)
        Dim issueId = Insert("INSERT INTO Issues (ContractID, Category, ItemID, AUTO_Item, EnteredBy, Description, Status) VALUES (@p0, 'Vehicle', @p1, 'I - Internal Visual', 'AUTO SERVER', '', 'Open')", contractId, vehicleId)

        Run("CreateAutoIssues")

        Assert.Equal("Open", Scalar("SELECT Status FROM Issues WHERE ID = @p0", issueId))
    End Sub

    ' A contract specialist with no e-mail on file does not stop the run: the client's staff are still told
    <Fact>
    Public Sub CreateAutoIssuesMailsTheClientWhenTheSpecialistHasNoEmail()
        Dim u = Unique(), contractId As Long
        Dim driverId = LiveMvrDriver(u, "TX", contractId)
        Scalar("UPDATE Driver SET DLExpire = @p0, HireDate = '2020-01-02' WHERE ID = @p1", Today.AddDays(10), driverId)
        ' The specialist row has no EmployeeID, so there is no specialist e-mail to find.
        Scalar("INSERT INTO ServiceContractSpecialist (ServiceContractID, EmployeeID) VALUES (@p0, NULL)", contractId)
        Insert("INSERT INTO ClientStaff (ContractID, CategoryID, Email, ENIssueDriver) VALUES (@p0, 1, @p1, 1)", contractId, $"safety{u}@example.test")

        Run("CreateAutoIssues")

        ' The client's mail must still go out, with a subject ending in 'DL Expire' for the
        ' licence due in ten days.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailTo = @p0 AND EmailSubject LIKE '%DL Expire'", $"safety{u}@example.test;")))
    End Sub

    <Fact>
    Public Sub DeleteReportBuilderReportsDropsReportsOlderThanThreeDays()
        ' One report is five days old and one is from now.
        Scalar("INSERT INTO ReportBuilder (ReportDate) VALUES (@p0)", Now.AddDays(-5))
        Scalar("INSERT INTO ReportBuilder (ReportDate) VALUES (@p0)", Now)

        Run("Delete_Report_Builder_Reports")

        ' Both counts span the whole table, so the job must have removed every report older than
        ' four days and kept the ones from the last day.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ReportBuilder WHERE ReportDate < @p0", Now.AddDays(-4))))
        Assert.True(CInt(Scalar("SELECT COUNT(*) FROM ReportBuilder WHERE ReportDate > @p0", Now.AddDays(-1))) > 0)
    End Sub

    <Fact>
    Public Sub VehicleMaintenanceEmailsTellTheClientOfServiceDue()
        Dim u = Unique(), contractId As Long
        LiveMvrDriver(u, "TX", contractId)
        Dim vehicleId = Insert("INSERT INTO Vehicle (ContractID, Unit, Make, Model) VALUES (@p0, @p1, 'Kenworth', 'T680')", contractId, "U" & u)
        ' The service item is due in ten days, and the fleet staff member has ENIssueVehicle set.
        Dim itemId = Insert("INSERT INTO VehicleServiceItems (vehicleId, contractId, description, nextServiceDate) VALUES (@p0, @p1, 'Oil change', @p2)", vehicleId, contractId, Today.AddDays(10))
        Insert("INSERT INTO ClientStaff (ContractID, CategoryID, Email, ENIssueVehicle) VALUES (@p0, 1, @p1, 1)", contractId, $"fleet{u}@example.test")

        Run("VehicleMaintenanceEmails")

        ' The log row links the service item to the e-mail sent, and that e-mail's recipient must
        ' be the fleet address.
        Dim emailId = Scalar("SELECT EmailID FROM VehicleMaintenanceEmailLog WHERE VehicleServiceItemsID = @p0", itemId)
        Assert.Equal($"fleet{u}@example.test;", Scalar("SELECT EmailTo FROM AutomationServer_EmailsSent WHERE ID = @p0", emailId))
    End Sub

End Class
