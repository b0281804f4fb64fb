' Drives the contract, accident, vehicle, service item and calendar windows directly, and each
' test calls GUI.FormsRegistration.Register before opening its windows. Records the tests need are
' made through Logic objects. Where a flag has no property used here, it is set by a direct SQL
' UPDATE. Lists that fill in the background are waited for by pumping Application.DoEvents in
' loops bounded by elapsed seconds, so a slow load makes the following assertion fail rather than
' hang the run. Saved ids are read back through shared fields such as _ContractId, _AccidentId and
' _VehicleId that the last Save leaves behind.
Imports Xunit

'The contract window and the entry windows the Search Navigator opens over it, against the SQL stand-in.
Public Class EntryFormTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this check runs before each one and signs in
    ''' as admin only when no user is current yet.
    ''' </summary>
    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    <Fact>
    Public Sub ContractIsCreatedAndReopenedAndRefusedWithoutClient()
        ' The random six-character suffix means the name compared on the reopened window cannot
        ' match a client left by an earlier run.
        Dim client As New Logic.Customer With {.name = "Forms Test Haulers " & Guid.NewGuid.ToString("N").Substring(0, 6)}
        client.Save("test")
        GUI.FormsRegistration.Register()
        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        ' With no client chosen, a new contract must be refused, and the shared _ContractId
        ' staying 0 is how the test sees that nothing was kept.
        frm.LoadNew()
        Assert.False(frm.Save())
        Assert.Equal(0L, GUI.ServiceContractEntry_OBDAVIO._ContractId)

        ' The client tab's contents are cast to their concrete type to reach the dropdown and the
        ' city box.
        Dim info = CType(frm.tabClientInfo_Contents, GUI.ServiceContractEntry_ClientInfo_OBDAVIO)
        ' The item is picked by its Value equal to the saved client's id; First throws if the
        ' client saved above is not among the dropdown's items.
        info.ddlClient.SelectedItem = info.ddlClient.Items.Cast(Of GUI.ListItem).First(Function(item) item.Value = client.id)
        info.txtCity.Text = "Baton Rouge"
        Assert.True(frm.Save())
        ' _ContractId is a shared field, so it is read straight after this Save, before another
        ' window's Save can change it.
        Dim id = CInt(GUI.ServiceContractEntry_OBDAVIO._ContractId)
        Assert.True(id > 0)

        ' A second instance loaded by id shows what was stored, not what the first window still
        ' holds.
        Dim reopened As New GUI.ServiceContractEntry_OBDAVIO()
        reopened.LoadById(id)
        Dim reopenedInfo = CType(reopened.tabClientInfo_Contents, GUI.ServiceContractEntry_ClientInfo_OBDAVIO)
        Assert.Equal(client.name, reopenedInfo.ddlClient.Text)
        Assert.Equal("Baton Rouge", reopenedInfo.txtCity.Text)
        ' The title is 'Service Contract - ' plus the client name, ' - ' and the id; for example,
        ' id 57 gives 'Service Contract - Forms Test Haulers ab12cd - 57'.
        Assert.Equal("Service Contract - " & client.name & " - " & id, reopened.Text)
    End Sub

    'A reopened contract saved after its specialists and agencies have loaded keeps its contract specialist and agency.
    <Fact>
    Public Sub ContractSavedAfterItsListsLoadKeepsItsSpecialistAndAgency()
        ' This contract becomes the agency once the SQL right after its Save sets
        ' IsEmploymentAgency.
        Dim agency As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        agency.Save("test")
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE ServiceContract SET IsEmploymentAgency=1 WHERE ID=@id", cn)
            cmd.Parameters.AddWithValue("id", agency.id)
            cmd.ExecuteNonQuery()
        End Using
        ' Customer 1 and specialist 1 must already exist; the contract names the agency above, so
        ' Qualified Drivers has an agency to tick.
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today, .specialistIds = {1}.ToList(), .assignedAgencyIds = {agency.id}.ToList()}
        contract.Save("test")
        GUI.FormsRegistration.Register()
        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        frm.LoadById(contract.id)
        ' Pages are found by their text and must each hold exactly one control of the page's type;
        ' Single throws otherwise.
        Dim items = frm.tabs.TabPages.Cast(Of TabPage).First(Function(page) page.Text = "Service Items").Controls.OfType(Of GUI.ServiceContractEntry_ServiceItems_OBDAVIO).Single()
        Dim drivers = frm.tabs.TabPages.Cast(Of TabPage).First(Function(page) page.Text = "Qualified Drivers").Controls.OfType(Of GUI.ServiceContractEntry_QualifiedDrivers).Single()
        Dim started = Now
        ' The test waits up to 10 seconds for both the specialist list and the agency list to have
        ' items, because the point is a Save made after both have loaded. On a timeout, the loop
        ' simply ends and the assertions below report it.
        While (items.cblContractSpecialist.Items.Count = 0 OrElse drivers.clbAgencies.Items.Count = 0) AndAlso (Now - started).TotalSeconds < 10
            Application.DoEvents()
        End While
        Assert.True(frm.Save())
        ' A fresh ServiceContract read by id checks what the database holds, not the object saved
        ' above.
        Dim saved As New Logic.ServiceContract(contract.id)
        Assert.Equal({1}, saved.specialistIds)
        Assert.Equal({agency.id}, saved.assignedAgencyIds)
    End Sub

    'A driver of an agency the contract takes drivers from is listed by name on Qualified Drivers without a middle name or suffix;
    'another contract, opened while that agency is the filter, lists its own agency's drivers.
    <Fact>
    Public Sub QualifiedDriverWithoutMiddleNameOrSuffixIsListedByName()
        Dim agency As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        agency.Save("test")
        Dim driver As New Logic.Driver With {.contractID = agency.id, .firstName = "Quinn", .lastName = "Plain"}
        ' The driver is saved under the agency contract; the SQL below then forces MiddleName and
        ' Suffix to NULL, whatever Save wrote.
        driver.Save("admin", 1)
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' One batch with two parameters: @id flags the contract as an agency and @d clears the
            ' driver's middle name and suffix.
            Dim cmd As New System.Data.SqlClient.SqlCommand("UPDATE ServiceContract SET IsEmploymentAgency=1 WHERE ID=@id; UPDATE Driver SET MiddleName=NULL, Suffix=NULL WHERE ID=@d", cn)
            cmd.Parameters.AddWithValue("id", agency.id)
            cmd.Parameters.AddWithValue("d", driver.id)
            cmd.ExecuteNonQuery()
        End Using
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today, .assignedAgencyIds = {agency.id}.ToList()}
        contract.Save("test")
        GUI.FormsRegistration.Register()
        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        'The list is looked at on its own tab, as a user does; a control never shown has no handle, and Mono then runs its Invoke calls on the worker thread.
        Dim page = frm.tabs.TabPages.Cast(Of TabPage).First(Function(tab) tab.Text = "Qualified Drivers")
        frm.Show()
        frm.tabs.SelectedTab = page
        frm.LoadById(contract.id)
        Dim drivers = page.Controls.OfType(Of GUI.ServiceContractEntry_QualifiedDrivers).Single()
        Dim started = Now
        ' The test waits up to 10 seconds for the background fill; if the grid is still empty,
        ' Assert.Single reports it.
        While drivers.gvDrivers.Rows.Count = 0 AndAlso (Now - started).TotalSeconds < 10
            Application.DoEvents()
        End While
        Dim row = Assert.Single(drivers.gvDrivers.Rows.Cast(Of DataGridViewRow))
        ' Column 1 shows 'Last, First'; with NULL middle name and suffix, the trimmed text must be
        ' exactly 'Plain, Quinn'.
        Assert.Equal("Plain, Quinn", Convert.ToString(row.Cells(1).Value).Trim())

        ' The started time is not reset, so this wait ends 20 seconds after the first wait began,
        ' not 20 seconds from here.
        While drivers.ddlAgencies.Items.Count < 2 AndAlso (Now - started).TotalSeconds < 20
            Application.DoEvents()
        End While
        ' Index 1 is chosen so that an entry other than the first is the filter in force when the
        ' next contract loads.
        drivers.ddlAgencies.SelectedIndex = 1
        ' This agency is flagged through the isEmploymentAgency property rather than by SQL.
        Dim otherAgency As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today, .isEmploymentAgency = True}
        otherAgency.Save("test")
        Dim otherDriver As New Logic.Driver With {.contractID = otherAgency.id, .firstName = "Rory", .lastName = "Other"}
        otherDriver.Save("admin", 1)
        Dim other As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today, .assignedAgencyIds = {otherAgency.id}.ToList()}
        other.Save("test")
        ' The same window, with its agency filter still set, is reloaded with a contract that
        ' takes drivers from a different agency.
        frm.LoadById(other.id)
        started = Now
        ' The loop waits until 'Other, Rory' shows; Assert.Single then proves that 'Plain, Quinn'
        ' from the previous contract is gone.
        While Not drivers.gvDrivers.Rows.Cast(Of DataGridViewRow).Any(Function(r) Convert.ToString(r.Cells(1).Value).Trim() = "Other, Rory") AndAlso (Now - started).TotalSeconds < 10
            Application.DoEvents()
        End While
        row = Assert.Single(drivers.gvDrivers.Rows.Cast(Of DataGridViewRow))
        Assert.Equal("Other, Rory", Convert.ToString(row.Cells(1).Value).Trim())
    End Sub

    <Fact>
    Public Sub AccidentOpenedThroughMyFormsAsTheSearchNavigatorDoesSavesAChange()
        GUI.FormsRegistration.Register()
        ' The window comes back as Object, so LoadNew and Save are late-bound calls, made as the
        ' navigator makes them; typed is the same instance, used to reach its controls.
        Dim entry As Object = GUI.FormRegistry.Get("AccidentEntry")
        Dim typed = CType(entry, GUI.AccidentEntry)
        ' 4242 is the contract id the new accident is filed under; it is checked again after
        ' reopening.
        entry.LoadNew(4242)
        typed.txtDescription.Text = "Rear-ended at a light"
        ' A description alone is refused while the date picker is unchecked; ticking Checked and
        ' giving a date makes the next Save succeed.
        Assert.False(entry.Save())

        typed.dtAccidentDate.Checked = True
        typed.dtAccidentDate.Value = New Date(2026, 3, 4)
        Assert.True(entry.Save())
        ' _AccidentId is shared and holds the id written by the Save just made.
        Dim id = CInt(GUI.AccidentEntry._AccidentId)

        Dim reopened As New GUI.AccidentEntry()
        reopened.LoadById(id)
        ' _ContractId is a shared field of AccidentEntry, so after LoadById it reflects the
        ' reopened record's contract.
        Assert.Equal(4242L, GUI.AccidentEntry._ContractId)
        ' .Date drops any time part the picker holds before comparing.
        Assert.Equal(New Date(2026, 3, 4), reopened.dtAccidentDate.Value.Date)
        Assert.Equal("Rear-ended at a light", reopened.txtDescription.Text)
    End Sub

    <Fact>
    Public Sub CalendarNavigatorPrintOpensTheCalendarReportScreen()
        GUI.FormsRegistration.Register()
        Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
        mdi.Show()
        ' The menu click opens the calendar navigator, which is then taken from the registry by
        ' name.
        mdi.optCalendar_Navigator.PerformClick()
        Dim navigator = CType(GUI.FormRegistry.Get("CalendarNavigator"), GUI.CalendarNavigator)
        ' The print click is run through CompanySettingsTests.Closing, whose returned text must be
        ' empty, the same check the menu job tests make around their buttons.
        Assert.Equal("", CompanySettingsTests.Closing(Sub() navigator.tabContents_Calendar.btnPrint.PerformClick()))
        Dim report = CType(GUI.FormRegistry.Get("CalendarReportScreen"), Form)
        ' The report screen must be visible; both windows are closed afterwards, so later tests do
        ' not find them open.
        Assert.True(report.Visible)
        report.Close()
        navigator.Close()
    End Sub

    <Fact>
    Public Sub ScheduleTickedForAVehicleIsAServiceTypeOfItsServiceItemEntry()
        GUI.FormsRegistration.Register()
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        contract.Save("test")
        ' A 90-day schedule is attached to the brand-new contract; the vehicle window's first
        ' checklist item is expected to be this schedule.
        Dim schedule As New Logic.MaintenanceSchedule With {.contractId = contract.id, .label = "Oil change", .daySchedule = 90}
        schedule.Save("test")

        Dim vehicle = CType(GUI.FormRegistry.Get("VehicleEntry"), GUI.VehicleEntry)
        vehicle.LoadNew(contract.id)
        vehicle.Show()
        vehicle.txtUnit.Text = "T-7"
        ' Item 0 is ticked; on a contract made a moment ago, that is the schedule above.
        vehicle.lstMaintenanceSchedules.SetItemChecked(0, True)
        ' Saving through the button, as a user does, leaves the new vehicle's id in the shared
        ' _VehicleId.
        vehicle.btnSave.PerformClick()
        vehicle.Close()

        Dim entry = CType(GUI.FormRegistry.Get("ServiceItemEntry"), GUI.ServiceItemEntry)
        entry.LoadNewForContract(contract.id)
        ' Choosing the vehicle must bring the ticked schedule into ddlServiceType, matched by the
        ' schedule's id.
        entry.ddlVehicle.SelectedItem = entry.ddlVehicle.Items.Cast(Of GUI.ListItem).Single(Function(item) item.Value = GUI.VehicleEntry._VehicleId)
        Assert.Contains(entry.ddlServiceType.Items.Cast(Of GUI.ListItem)(), Function(item) item.Value = schedule.id)
        entry.Close()
    End Sub
End Class
