' Checks the driver window and the prompts around it: save, reload, validation, the
' pre-qualification tab, the prohibited-driver confirmation, the positive-test banner, and the
' copy and move prompts. Each test gets a new customer, contract and contract load from
' NewContract, which the other test classes also call. NewContract needs a signed-in user, because
' the contract load records the current user as its specialist, so every class here signs in
' first. Rows the window cannot make, such as drug tests or NULL name parts, are written with
' direct SQL before the window reads them.
Imports Xunit

'The driver window (C# DriverEntry with its VB tabs), opened through My.Forms as the Search Navigator does.
Public Class DriverEntryTests

    Public Sub New()
        ' Signs in only when no user is current, so the whole run shares one login.
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    'A client's contract with its compliance specialist (the windows read both).
    Friend Shared Function NewContract() As Integer
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO Customer (Name) VALUES ('Driver Test Freight'); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            ' ExecuteScalar runs the customer insert, and its id becomes parameter c. The same
            ' command is then reused, with its text swapped, for the contract insert.
            cmd.Parameters.AddWithValue("c", CInt(cmd.ExecuteScalar()))
            cmd.CommandText = "INSERT INTO ServiceContract (CustomerID, Status) VALUES (@c, 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)"
            Dim contractId = CInt(cmd.ExecuteScalar())
            ' c is rebound from the customer id to the new contract id before the ContractLoad
            ' insert reads it.
            cmd.Parameters("c").Value = contractId
            cmd.CommandText = "INSERT INTO ContractLoad (ContractID, ContractSpecialistID) VALUES (@c, @s)"
            ' This reads Logic.User.current.id, so a user must already be signed in.
            cmd.Parameters.AddWithValue("s", Logic.User.current.id)
            cmd.ExecuteNonQuery()
            Return contractId
        End Using
    End Function

    <Fact>
    Public Sub DriverIsSavedAndReopenedAndRefusedWithoutLastName()
        GUI.FormsRegistration.Register()
        ' Eight hex digits of a GUID make the last name unique, so later lookups by name find only
        ' this driver.
        Dim lastName = "Hauler" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim entry = CType(GUI.FormRegistry.Get("DriverEntry"), GUI.DriverEntry)
        entry.LoadNew(NewContract())
        entry.Show()
        ' Save starts disabled until the required fields are filled.
        Assert.False(entry.btnSave.Enabled)
        entry.tabDriverInfo_Contents.txtFirstName.Text = "Ann"
        entry.tabDriverInfo_Contents.txtLastName.Text = lastName
        entry.tabDriverInfo_Contents.dtHireDate.Value = New Date(2025, 1, 2)
        ' Checked is set after Value, so the hire date is stored rather than left blank.
        entry.tabDriverInfo_Contents.dtHireDate.Checked = True
        entry.tabContactInfo_Contents.txtCity.Text = "Baton Rouge"
        entry.tabNotes_Contents.txtNotes.Text = "Night shift only"
        entry.btnSave.PerformClick()
        ' _DriverId is Shared and holds the id the save produced.
        Dim id = CInt(GUI.DriverEntry._DriverId)
        Assert.True(id > 0)
        entry.Close()

        ' A separate instance loads by id, so the values come from the database and not from the
        ' first window's controls.
        Dim reopened As New GUI.DriverEntry()
        reopened.LoadById(id)
        reopened.Show()
        Assert.Equal(lastName, reopened.tabDriverInfo_Contents.txtLastName.Text)
        ' Only the date part is compared, so any time of day the picker holds is ignored.
        Assert.Equal(New Date(2025, 1, 2), reopened.tabDriverInfo_Contents.dtHireDate.Value.Date)
        Assert.Equal("Baton Rouge", reopened.tabContactInfo_Contents.txtCity.Text)
        Assert.Equal("Night shift only", reopened.tabNotes_Contents.txtNotes.Text)

        reopened.tabDriverInfo_Contents.txtLastName.Text = ""
        ' Clearing the last name disables Save again. PerformClick on a disabled button does
        ' nothing, so the stored last name must stay as it was.
        Assert.False(reopened.btnSave.Enabled)
        reopened.btnSave.PerformClick()
        Assert.Equal(lastName, New Logic.Driver(id).lastName)
        reopened.Close()
    End Sub

    <Fact>
    Public Sub PreQualTurnsThePreQualificationTabOn()
        Dim entry As New GUI.DriverEntry()
        entry.LoadNew(NewContract())
        Assert.False(entry.tabDPQ_Contents.Enabled)
        entry.tabDriverInfo_Contents.chkPreQual.Checked = True
        ' The pre-qualification tab turns on only when the PreQual box is checked.
        Assert.True(entry.tabDPQ_Contents.Enabled)
        entry.Close()
    End Sub

    'A new driver whose clearinghouse query shows prohibited is not saved when the user does not confirm it, whatever
    'an earlier question was answered.
    <Fact>
    Public Sub NewProhibitedDriverIsNotSavedUnlessTheUserConfirms()
        GUI.FormsRegistration.Register()
        ' The registry's YesNoPrompt is preset to True, so the later No answer is what must stop
        ' the save.
        CType(GUI.FormRegistry.Get("YesNoPrompt"), GUI.YesNoPrompt).choice = True
        Dim lastName = "Barred" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim entry As New GUI.DriverEntry()
        entry.LoadNew(NewContract())
        entry.Show()
        entry.tabDriverInfo_Contents.txtFirstName.Text = "Dee"
        entry.tabDriverInfo_Contents.txtLastName.Text = lastName
        entry.tabDriverInfo_Contents.chkPreQual.Checked = True
        entry.tabDPQ_Contents.ddlStatus("DACH").Text = "DACH Completed - Driver Prohibited"
        ' Closing answers the dialogs with No, and its result must be the string "DACH
        ' Completed;".
        Assert.Equal("DACH Completed;", CompanySettingsTests.Closing(Sub() entry.btnSave.PerformClick(), DialogResult.No))
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand("SELECT COUNT(*) FROM Driver WHERE LastName=@n", cn)
            cmd.Parameters.AddWithValue("n", lastName)
            cn.Open()
            ' No row with the unique last name may exist after the refused save.
            Assert.Equal(0, CInt(cmd.ExecuteScalar()))
        End Using
        entry.Close()
    End Sub

    'An active new driver hired today is saved; New after a driver with a positive test hides the positive-test banner.
    <Fact>
    Public Sub DriverHiredTodayIsSavedAndNewHidesThePositiveTestBanner()
        GUI.FormsRegistration.Register()
        Dim entry As New GUI.DriverEntry()
        entry.LoadNew(NewContract())
        entry.Show()
        entry.tabDriverInfo_Contents.txtFirstName.Text = "Tia"
        entry.tabDriverInfo_Contents.txtLastName.Text = "Today"
        ' The hire date is today's date, the case this test covers.
        entry.tabDriverInfo_Contents.dtHireDate.Value = Date.Today
        entry.tabDriverInfo_Contents.dtHireDate.Checked = True
        Assert.Equal("", CompanySettingsTests.Closing(Sub() entry.btnSave.PerformClick()))
        Dim id = CInt(GUI.DriverEntry._DriverId)
        Assert.True(id > 0)

        ' A positive drug test is inserted directly so the reload can show the banner.
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO DrugAlcoholTest (DriverID, Status, TestDate) VALUES (@d, 'Positive', GETDATE())", cn)
            cmd.Parameters.AddWithValue("d", id)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' The same window reloads the driver and must show the banner; btnNew must then hide it.
        entry.LoadById(id)
        Assert.True(entry.txtDrugPositive.Visible)
        entry.btnNew.PerformClick()
        Assert.False(entry.txtDrugPositive.Visible)
        entry.Close()
    End Sub

    'The copy prompt calls back only with a chosen contract.
    <Fact>
    Public Sub CopyPromptDoesNotCopyWithoutAChosenContract()
        Dim chosen As New List(Of Integer)
        Using prompt As New GUI.ContractCopyPrompt()
            ' Each callback is recorded, so an empty list proves onOkay was never called.
            prompt.onOkay = Sub(contractId) chosen.Add(contractId)
            prompt.Show()
            prompt.btnOkay.PerformClick()
            Assert.Empty(chosen)
        End Using
    End Sub

    'The move prompt names a driver stored without a middle name or suffix.
    <Fact>
    Public Sub MovePromptNamesADriverWithoutMiddleNameOrSuffix()
        Dim driver As New Logic.Driver With {.contractID = NewContract(), .firstName = "Mo", .lastName = "Ving"}
        driver.Save("admin", 1)
        ' Both name parts are set to NULL after the save, so the prompt must cope with missing
        ' values.
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand("UPDATE Driver SET MiddleName=NULL, Suffix=NULL WHERE ID=@d", cn)
            cmd.Parameters.AddWithValue("d", driver.id)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Using prompt As New GUI.MoveDriverPrompt()
            prompt.LoadDriver(driver.id)
            ' The text is the last name, a comma, the first name, then " - " and the id; for id 42
            ' that is "Ving, Mo - 42".
            Assert.Equal("Ving, Mo - " & driver.id, prompt.txtDriver.Text)
        End Using
    End Sub
End Class

'The driver's follow-up testing plan window (C#), opened through My.Forms as the GARVINEX tab and the navigator do.
Public Class DriverFollowUpTestingEntryTests

    <Fact>
    Public Sub PlanIsSavedForTheDriver()
        ' This class has no constructor, so the test signs in and registers the forms itself.
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        Dim driver As New Logic.Driver With {.contractID = DriverEntryTests.NewContract(), .firstName = "Bo", .lastName = "Retest"}
        driver.Save("admin", 1)
        Dim entry = CType(GUI.FormRegistry.Get("DriverFollowUpTestingEntry"), GUI.DriverFollowUpTestingEntry)
        entry.Show()
        ' LoadItem gets 0 and the driver id, and the driver id must appear in txtDriverID.
        entry.LoadItem(0, driver.id)
        Assert.Equal(driver.id.ToString(), entry.txtDriverID.Text)
        entry.txtSAP.Text = "Dr. Ames"
        entry.SaveItem()
        ' SaveItem must fill txtID with the new plan's id.
        Assert.NotEqual("", entry.txtID.Text)
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT SAP FROM DriverFollowUpTest WHERE DriverID=@id", cn)
            cmd.Parameters.AddWithValue("id", driver.id)
            ' ExecuteScalar returns Object, which is compared with the string that was typed.
            Assert.Equal("Dr. Ames", cmd.ExecuteScalar())
        End Using
        entry.Close()
    End Sub
End Class
