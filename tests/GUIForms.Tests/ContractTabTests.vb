' Tests the contract parts that store their own data without the contract window's Save. Most
' tests build a tab directly, call Initialize(Nothing) and SetValues with a contract from
' _NewContract, act on its controls, save through the tab and read the contract back. The staff
' import test runs the import window instead. Tabs that read the shared
' ServiceContractEntry_OBDAVIO._ContractId have it set by hand, and the notifications test sets it
' to a different contract on purpose.
Imports Xunit

'The contract's tabs that save on their own: the new client setup checklist and the client cancellation.
Public Class ContractTabTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    ''' <summary>
    ''' Saves a customer first, because the contract needs the customer's id, then returns the new
    ''' contract's id. Each call adds new rows, and the tests leave them in place.
    ''' </summary>
    Private Shared Function _NewContract() As Integer
        Dim customer As New Logic.Customer With {.name = "Tab Test Freight"}
        customer.Save("test")
        Dim contract As New Logic.ServiceContract With {.customerID = customer.id, .contractDate = Date.Today}
        contract.Save("test")
        Return contract.id
    End Function

    <Fact>
    Public Sub ChecklistLineCheckedByHandIsSignedAndSaved()
        Dim id = _NewContract()
        Dim tab As New GUI.ServiceContractEntry_NewClientSetup_OBDAVIO()
        tab.Initialize(Nothing)
        tab.SetValues(New Logic.ServiceContract(id))
        ' Ticking the box by hand fills its by-field with the signed-in user's name before
        ' anything is saved.
        tab.chkMcs150.Checked = True
        Assert.Equal("admin", tab.txtMCS150.Text)
        tab.SaveChecklist()

        ' Only the MCS-150 line is expected to be on file, by the admin and dated today. The
        ' MCS-90 line stays off.
        Dim saved = New Logic.ServiceContract(id).checklistNewClientSetup
        Assert.True(saved.isMCS150_OnFile)
        Assert.Equal("admin", saved.byMCS150_OnFile)
        Assert.Equal(Date.Today, saved.dateMCS150_OnFile.Date)
        Assert.False(saved.isMCS90_OnFile)
    End Sub

    'A ticked new contract setup step that has no N/A box is saved.
    <Fact>
    Public Sub SetupStepWithoutANABoxIsSaved()
        Dim id = _NewContract()
        Using frm As New Form()
            Dim tab As New GUI.ServiceContractEntry_NewContractSetup_OBDAVIO()
            ' The tab is placed on a shown form so its button click runs. The shared _ContractId
            ' is pointed at the same contract before saving.
            frm.Controls.Add(tab)
            frm.Show()
            tab.Initialize(Nothing)
            tab.SetValues(New Logic.ServiceContract(id))
            GUI.ServiceContractEntry_OBDAVIO._ContractId = id
            tab.chk1.Checked = True
            tab.btnSave.PerformClick()
        End Using
        Assert.True(New Logic.NewContractSetupCheckList(id).GetItem(1).complete)
    End Sub

    <Fact>
    Public Sub CancellationNeedsAReasonAndEndsTheContract()
        Dim id = _NewContract()
        Dim tab As New GUI.ServiceContractEntry_ClientCancellation()
        tab.Initialize(Nothing)
        tab.SetValues(New Logic.ServiceContract(id))
        ' An end date alone is refused and leaves the contract active. Choosing the last reason in
        ' the list makes the save succeed, end the contract on the chosen date and store that
        ' reason's value.
        tab.dtEndDate.Checked = True
        tab.dtEndDate.Value = New Date(2026, 6, 30)
        Assert.False(tab.SaveCancellation())
        Assert.True(New Logic.ServiceContract(id).isActive)

        tab.ddlReason.SelectedIndex = tab.ddlReason.Items.Count - 1
        Assert.True(tab.SaveCancellation())
        Dim saved As New Logic.ServiceContract(id)
        Assert.False(saved.isActive)
        Assert.Equal(New Date(2026, 6, 30), saved.contractEndDate.Date)
        Assert.Equal(CType(tab.ddlReason.SelectedItem, GUI.ListItem).Value, saved.contractEndReasonID)
    End Sub

    'The client staff import files each contract's addresses under that contract, also when it has no primary contact
    'address, and a driver address of a contract without a vehicle address gets a plain row, not the details of an earlier one.
    <Fact>
    Public Sub StaffImportFilesAddressesUnderTheirContractWithTheirOwnDetails()
        Dim id = _NewContract()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim lastStaff As Long
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' Clears the primary contact, vehicle, accident and contract e-mails, and leaves main,
            ' DER and driver e-mails, each made unique by the tag. The same batch returns the
            ' highest ClientStaff id, so cleanup can remove only rows added after it.
            Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE ServiceContract SET PrimaryContactEmail=NULL, Email=@main, DEREmail=@der, DERName='Dee Err', DERPhone='225-555-0100',
                EmailDriver=@driver, EmailVehicle=NULL, EmailAccident=NULL, EmailContract=NULL WHERE ID=@id; SELECT ISNULL(MAX(ID),0) FROM ClientStaff", cn)
            cmd.Parameters.AddWithValue("main", "main" & tag & "@example.test")
            cmd.Parameters.AddWithValue("der", "der" & tag & "@example.test")
            cmd.Parameters.AddWithValue("driver", "drivers" & tag & "@example.test")
            cmd.Parameters.AddWithValue("id", id)
            lastStaff = CLng(cmd.ExecuteScalar())
            Try
                Using frm As New GUI.ClientStaffConvert()
                    frm.Show()
                    ' Running the import raises no modal box.
                    Assert.Equal("", CompanySettingsTests.Closing(Sub() frm.Button1.PerformClick()))
                End Using
                cmd.CommandText = "SELECT ContractID FROM ClientStaff WHERE Email=@main"
                Assert.Equal(CLng(id), CLng(cmd.ExecuteScalar()))
                ' The driver address row must be filed under this contract with category 4. Its
                ' name, phone and notes must be empty, not copied from the DER details set above.
                ' It must be flagged for driver issues but not for DA.
                cmd.CommandText = "SELECT ContractID, CategoryID, Name, Phone1, Notes, ENIssueDA, ENIssueDriver FROM ClientStaff WHERE Email=@driver"
                Using reader = cmd.ExecuteReader()
                    Assert.True(reader.Read())
                    Assert.Equal(CLng(id), CLng(reader("ContractID")))
                    Assert.Equal(4L, CLng(reader("CategoryID")))
                    Assert.Equal("", reader("Name"))
                    Assert.Equal("", reader("Phone1"))
                    Assert.Equal("", reader("Notes"))
                    Assert.False(CBool(reader("ENIssueDA")))
                    Assert.True(CBool(reader("ENIssueDriver")))
                End Using
            Finally
                ' Deletes only rows above the recorded id that were entered by the import. The
                ' parameter is added only now because the earlier commands had no @last.
                cmd.CommandText = "DELETE FROM ClientStaff WHERE ID>@last AND EnteredBy='Import'"
                cmd.Parameters.AddWithValue("last", lastStaff)
                cmd.ExecuteNonQuery()
            End Try
        End Using
    End Sub

    'The client staff tab's notification settings save to the contract the tab shows, whichever contract window opened
    'last, and a running 24-hour pause keeps its start.
    <Fact>
    Public Sub NotificationsSaveToTheTabsOwnContractAndKeepARunningPause()
        ' Gives contract id a running 24-hour pause that began an hour ago. _ContractId then
        ' points at otherId, so a save that went by it would land on the wrong contract.
        Dim id = _NewContract(), otherId = _NewContract()
        Dim pausedAt = Date.Now.AddHours(-1)
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE ServiceContract SET DisableEmailNotifications24Hour=1, DisableEmailNotifications24HourTimeStamp=@t WHERE ID=@id", cn)
            cmd.Parameters.AddWithValue("t", pausedAt)
            cmd.Parameters.AddWithValue("id", id)
            cmd.ExecuteNonQuery()
        End Using
        GUI.ServiceContractEntry_OBDAVIO._ContractId = otherId 'the contract window opened last
        Using frm As New Form()
            Dim tab As New GUI.ServiceContractEntry_ClientStaff()
            frm.Controls.Add(tab)
            frm.Show()
            tab.Initialize(Nothing)
            tab.SetValues(New Logic.ServiceContract(id))
            ' A running pause is shown as the indeterminate state of the enable-after-24 box.
            Assert.Equal(CheckState.Indeterminate, tab.chkEnableAfter24.CheckState)
            tab.chkDisableAll.Checked = True
            tab.btnSave.PerformClick()
        End Using
        Dim saved As New Logic.ServiceContract(id)
        Assert.True(saved.disableEmailNotifications)
        Assert.True(saved.disableEmailNotifications24Hour)
        ' The pause's start time must survive the save within one second, and the other contract
        ' must be left untouched.
        Assert.Equal(pausedAt, saved.disableEmailNotifications24HourTimeStamp, TimeSpan.FromSeconds(1))
        Assert.False(New Logic.ServiceContract(otherId).disableEmailNotifications)
    End Sub
End Class
