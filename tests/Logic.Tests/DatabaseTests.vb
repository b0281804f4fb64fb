' Integration tests of Logic rules against a seeded SQL Server database. Each test creates its own
' rows through Logic objects or the Execute helper, checks what Logic reads back or writes, and
' removes those rows in a Finally block so the shared data stays as it was. Several tests rely on
' seeded rows such as the admin login, contract 1, customer 1 and the named permissions, so
' changing that data can break them. A successful Login leaves Logic.User.current set until Logout
' is called.
Imports System.Data.SqlClient
Imports Logic
Imports Xunit

''' <summary>Rules that rest on the database (the SQL Server stand-in on 127.0.0.1:1433 with the seed of Database/).</summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Runs one statement on its own connection and returns the first column of the first row, or
    ''' Nothing when there is no row; inserts append a SELECT of SCOPE_IDENTITY() to get the new ID
    ''' this way.
    ''' </summary>
    Private Shared Function Execute(sql As String, ParamArray parameters As SqlParameter()) As Object
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub SeededAdminSignsInAndAWrongPasswordIsRefused()
        Assert.False(Logic.User.Login("admin", "wrong"))
        Assert.True(Logic.User.Login("admin", "admin"))
        Assert.Equal("admin", Logic.User.current.username)
        Assert.True(Logic.User.current.HasPermission("Driver Entry/Edit"))
        ' The seeded admin is expected to hold even a permission name that does not exist, unlike
        ' the ordinary user in the next test.
        Assert.True(Logic.User.current.HasPermission("No Such Permission"))
        Logic.User.Logout()
        Assert.Null(Logic.User.current)
    End Sub

    <Fact>
    Public Sub PermissionsComeFromTheUsersGrantsAndUnknownNamesGiveTheDefault()
        ' A random eight-character suffix keeps the user name unique across runs, so a row left
        ' over from an aborted run does not collide.
        Dim name = "perm" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Storing PasswordHash("pw") is what lets Login(name, "pw") succeed below; SCOPE_IDENTITY
        ' is cast to BIGINT and ToInteger narrows it.
        Dim userId = Logic.Conversion.ToInteger(Execute("INSERT INTO Employee (UserName, FirstName, LastName, Password, Inactive) VALUES (@u, 'Test', 'User', @p, 0); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)",
                                                      New SqlParameter("u", name), New SqlParameter("p", Logic.User.PasswordHash("pw"))))
        Try
            Dim permissionId = Execute("SELECT ID FROM Permission WHERE Name='Driver Entry/Edit'")
            Execute("INSERT INTO UserPermission (UserID, PermissionID) VALUES (@u, @p)", New SqlParameter("u", userId), New SqlParameter("p", permissionId))
            Assert.True(Logic.User.Login(name, "pw"))
            ' GeneratePermissionFunc gives a lookup over the user's grants: the one granted name
            ' is true and a real but ungranted permission is false.
            Dim permitted = Logic.User.current.GeneratePermissionFunc()
            Assert.True(permitted("Driver Entry/Edit"))
            Assert.False(permitted("Vehicle Entry/Edit"))
            ' For a name with no Permission row, HasPermission is expected to return its second
            ' argument, which defaults to False when left out.
            Assert.True(Logic.User.current.HasPermission("No Such Permission", True))
            Assert.False(Logic.User.current.HasPermission("No Such Permission"))
        Finally
            ' Logout runs first so the shared current user is cleared even if an assertion failed;
            ' the grant rows are deleted before the user they name.
            Logic.User.Logout()
            Execute("DELETE FROM UserPermission WHERE UserID=@u", New SqlParameter("u", userId))
            Execute("DELETE FROM Employee WHERE ID=@u", New SqlParameter("u", userId))
        End Try
    End Sub

    <Fact>
    Public Sub CompanySettingsSavedAreLoadedAgain()
        ' LoadFresh reads the settings anew; the old phone and the hazmat score of entry 2 are
        ' kept so the Finally block can write them back.
        Dim settings = Logic.CompanySettings.LoadFresh()
        Dim oldPhone = settings.phone, oldScore = settings.scores(2).hazmat
        Try
            settings.phone = "555-0199"
            settings.scores(2).hazmat = 7.5
            settings.Save()
            Dim reloaded = Logic.CompanySettings.LoadFresh()
            Assert.Equal("555-0199", reloaded.phone)
            Assert.Equal(7.5, reloaded.scores(2).hazmat)
            ' After LoadFresh, LoadCached is expected to return that same instance, so a fresh
            ' load also replaces the cached one.
            Assert.Same(reloaded, Logic.CompanySettings.LoadCached())
        Finally
            settings.phone = oldPhone
            settings.scores(2).hazmat = oldScore
            settings.Save()
        End Try
    End Sub

    <Fact>
    Public Sub SavingAndDeletingALookupRaisesItsEvents()
        Dim created As Tuple(Of Integer, String) = Nothing, updated As Tuple(Of Integer, String) = Nothing, deleted As Integer = 0
        ' Each handler records its arguments in a local so the assertions can see which event
        ' fired and with what id and name.
        Dim onCreation As Logic.ContractEndReason.DataEventing.CreationEventHandler = Sub(id, name) created = Tuple.Create(id, name)
        Dim onUpdate As Logic.ContractEndReason.DataEventing.UpdateEventHandler = Sub(id, name) updated = Tuple.Create(id, name)
        Dim onDeletion As Logic.ContractEndReason.DataEventing.DeletionEventHandler = Sub(id) deleted = id
        AddHandler Logic.ContractEndReason.DataEventing.Creation, onCreation
        AddHandler Logic.ContractEndReason.DataEventing.Update, onUpdate
        AddHandler Logic.ContractEndReason.DataEventing.Deletion, onDeletion
        Try
            Dim reason As New Logic.ContractEndReason With {.name = "Test reason"}
            reason.Save("tester")
            Assert.True(reason.id > 0)
            Assert.Equal(Tuple.Create(reason.id, "Test reason"), created)
            Dim loaded As New Logic.ContractEndReason(reason.id)
            loaded.name = "Renamed"
            loaded.Save("tester")
            Assert.Equal(Tuple.Create(reason.id, "Renamed"), updated)
            loaded.Delete()
            Assert.Equal(reason.id, deleted)
            ' After Delete, loading by the old id is expected to give an object whose id is 0,
            ' meaning no row was found.
            Assert.Equal(0, New Logic.ContractEndReason(reason.id).id)
        Finally
            ' The events are reached through the type rather than an instance, so the handlers are
            ' removed even on failure to keep them from firing in later tests.
            RemoveHandler Logic.ContractEndReason.DataEventing.Creation, onCreation
            RemoveHandler Logic.ContractEndReason.DataEventing.Update, onUpdate
            RemoveHandler Logic.ContractEndReason.DataEventing.Deletion, onDeletion
        End Try
    End Sub

    <Fact>
    Public Sub MovingADriverMovesItsTrainingAndIssuesToTheOtherContract()
        Dim target As New Logic.ServiceContract With {.customerID = 1, .status = "Active"}
        target.Save("tester")
        Dim driver As New Logic.Driver With {.contractID = 1, .firstName = "Moe", .lastName = "Mover"}
        driver.Save("tester", 0)
        Try
            ' The training row is inserted directly against contract 1 so the test can see Move
            ' carry it to the target contract along with the driver.
            Execute("INSERT INTO Training (ContractID, DriverID, DriverName) VALUES (1, @d, 'Mover, Moe')", New SqlParameter("d", driver.id))
            Logic.Driver.Move(driver.id, target.id, "tester", False)
            Assert.Equal(target.id, New Logic.Driver(driver.id).contractID)
            Assert.Equal(CLng(target.id), CLng(Execute("SELECT ContractID FROM Training WHERE DriverID=@d", New SqlParameter("d", driver.id))))
        Finally
            Execute("DELETE FROM Training WHERE DriverID=@d", New SqlParameter("d", driver.id))
            Execute("DELETE FROM Driver WHERE ID=@d", New SqlParameter("d", driver.id))
            target.Delete()
        End Try
    End Sub

    <Fact>
    Public Sub RandomSelectionPoolsTheProfilesActiveDriversAndSavesTheDraw()
        Dim profile As New Logic.DrugRandomizerProfile With {.Name = "Pool test", .Occurrence = "Quarterly", .NextOccurrence = #1/1/2030#,
            .DrugSelectionRate = 50, .AlcoholSelectionRate = 10, .DrugTestTypeId = 3, .AlcoholTestTypeId = 4, .DrugAlternates = 1}
        profile.Save("tester")
        ' Drivers join the profile through profileIds, and only the fourth (i = 4) is marked
        ' terminated.
        Dim drivers = Enumerable.Range(1, 4).Select(Function(i) New Logic.Driver With {.contractID = 1, .firstName = "Pool" & i, .lastName = "Driver", .terminated = (i = 4),
                                                                                 .profileIds = New List(Of Integer) From {profile.id}}).ToList()
        drivers.ForEach(Sub(d) d.Save("tester", 0))
        Dim testId = 0
        Try
            Dim selection As New Logic.DrugSelection
            selection.LoadProfile(profile.id)
            ' the terminated driver is not in the pool; 3 drivers at 50% a year in 4 draws -> 1, at 10% -> 1
            Assert.Equal(3, selection.PoolSize)
            Assert.Equal(1, selection.TargetDrugCount)
            Assert.Equal(1, selection.TargetAlcoholCount)
            selection.BuildSelection()
            ' SavePool returns the new test ID that the report detail rows are keyed on. The
            ' eligible group must hold all three pooled drivers, and the selected group one or
            ' two, since the single drug pick and the single alcohol pick may or may not be the
            ' same driver.
            testId = selection.SavePool("tester")
            Assert.Equal(3, Logic.Conversion.ToInteger(Execute("SELECT COUNT(*) FROM DrugRandomizerTestReportDetail WHERE TestID=@t AND GroupName='Random Selection - Eligible Pool'", New SqlParameter("t", testId))))
            Assert.InRange(Logic.Conversion.ToInteger(Execute("SELECT COUNT(*) FROM DrugRandomizerTestReportDetail WHERE TestID=@t AND GroupName='Random Selection - Selected Participants'", New SqlParameter("t", testId))), 1, 2)
            ' Saving the pool is expected to move the quarterly profile's next occurrence from 1
            ' January to 1 April 2030.
            Assert.Equal(#4/1/2030#, New Logic.DrugRandomizerProfile(profile.id).NextOccurrence)
        Finally
            ' Detail rows go before the DrugRandomizerTest row, and map rows before each driver,
            ' so every delete runs after the rows that refer to it.
            For Each table In {"DrugRandomizerTestReportDetail", "DrugRandomizerTestDetail"}
                Execute("DELETE FROM " & table & " WHERE TestID=@t", New SqlParameter("t", testId))
            Next
            Execute("DELETE FROM DrugRandomizerTest WHERE ID=@t", New SqlParameter("t", testId))
            For Each d In drivers
                Execute("DELETE FROM DriverProfileMap WHERE driverId=@d; DELETE FROM Driver WHERE ID=@d", New SqlParameter("d", d.id))
            Next
            profile.Delete()
        End Try
    End Sub

    <Fact>
    Public Sub ADriversDateDueWithinTheAlertsDaysOpensOneIssue()
        ' A license expiry ten days out is expected to fall inside the alert window.
        Dim driver As New Logic.Driver With {.contractID = 1, .firstName = "Ike", .lastName = "Issue", .dlExpire = Date.Today.AddDays(10), .hireDate = Date.Today.AddYears(-1)}
        driver.Save("tester", 0)
        Try
            ' CheckIssues runs twice, so a count of exactly 1 shows that a second check does not
            ' open a duplicate issue.
            driver.CheckIssues()
            driver.CheckIssues()
            ' ItemID is compared as text, so the driver id goes in as a string.
            Assert.Equal(1, Logic.Conversion.ToInteger(Execute("SELECT COUNT(*) FROM Issues WHERE Category='Driver' AND ItemID=@d AND AUTO_Item='DL Expire' AND Status='Open'", New SqlParameter("d", driver.id.ToString()))))
            ' the MVR date is far off, so no MVR issue
            Assert.Equal(0, Logic.Conversion.ToInteger(Execute("SELECT COUNT(*) FROM Issues WHERE Category='Driver' AND ItemID=@d AND AUTO_Item='MVR Expire'", New SqlParameter("d", driver.id.ToString()))))
        Finally
            Execute("DELETE FROM Issues WHERE Category='Driver' AND ItemID=@d", New SqlParameter("d", driver.id.ToString()))
            Execute("DELETE FROM Driver WHERE ID=@d", New SqlParameter("d", driver.id))
        End Try
    End Sub

    <Fact>
    Public Sub AQueuedEmailWithOnlyASenderIdGetsThatMailAccount()
        ' Only EmailFromId is set; the test expects Create to fill EmailFrom from the mail account
        ' with that id and to leave the message unsent.
        Dim email As New Logic.AutomationServer_EmailsSent With {.EmailFromId = 2, .EmailTo = "someone@example.test", .EmailSubject = "Queued", .EmailBody = "Body",
            .EmailAttachmentName = "a.txt", .EmailAttachmentData = "abc".ToBytes(), .EmailAttachmentLength = 3}
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' Create takes an open connection from the caller, which the Using closes once the row
            ' is written.
            email.Create(connection)
        End Using
        Try
            Assert.True(email.id > 0)
            Assert.Equal("compliance@obdavio.test", Logic.Conversion.ToString(Execute("SELECT EmailFrom FROM AutomationServer_EmailsSent WHERE ID=@id", New SqlParameter("id", email.id))))
            Assert.Equal(0, Logic.Conversion.ToInteger(Execute("SELECT ISNULL(EmailSent,0) FROM AutomationServer_EmailsSent WHERE ID=@id", New SqlParameter("id", email.id))))
            Assert.Equal(3, CType(Execute("SELECT AttachmentData FROM AutomationServer_EmailsSent WHERE ID=@id", New SqlParameter("id", email.id)), Byte()).Length)
        Finally
            Execute("DELETE FROM AutomationServer_EmailsSent WHERE ID=@id", New SqlParameter("id", email.id))
        End Try
    End Sub

    <Fact>
    Public Sub SavingARecordAgainKeepsWhoEnteredItAndWhen()
        Dim schedule As New Logic.MaintenanceSchedule With {.label = "Oil change"}
        ' Two saves by different users: the entered fields must keep the first user and a real
        ' date, while the edited field takes the second user.
        schedule.Save("alice")
        Try
            schedule.label = "Oil and filter"
            schedule.Save("bob")
            Dim reloaded As New Logic.MaintenanceSchedule(schedule.id)
            Assert.Equal("alice", reloaded.enteredBy)
            Assert.NotEqual(DateExtensions.NullDate, reloaded.enteredDate)
            Assert.Equal("bob", reloaded.editedBy)
        Finally
            Execute("DELETE FROM MaintenanceSchedules WHERE ID=@id", New SqlParameter("id", schedule.id))
        End Try
    End Sub
End Class
