' Checks that the contract window shows what is stored across its tabs after LoadById, and that
' its Save and tab buttons write edits back. Each test builds its contract through the Logic
' classes, inserts by SQL the rows no Logic class is used for, and opens the window either
' directly or through the form registry. The web apps test pumps DoEvents for a bounded time until
' its background grids fill.
Imports Xunit

'The contract window reopening a contract: its tabs show what is stored for it.
Public Class ContractWindowTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    <Fact>
    Public Sub ReopenedContractShowsItsClientInfoLoadBillingAndDrivers()
        ' The client gets a unique name and a DOT number. The contract gets bill period 2, a DBA
        ' name and an MC number, and then a 2.5 load, one driver and one hauled commodity are
        ' attached to it.
        Dim client As New Logic.Customer With {.name = "Window Test Freight " & Guid.NewGuid.ToString("N").Substring(0, 6), .DOTNumber = "778899"}
        client.Save("test")
        Dim contract As New Logic.ServiceContract With {.customerID = client.id, .contractDate = Date.Today, .billPeriodID = 2, .dbaName = "WTF Lines", .MCNumber = "MC-4455"}
        contract.Save("test")
        Logic.ContractLoad.SaveFor(contract.id, {New Logic.ContractLoad With {.specialistId = 1, .load = 2.5}})
        Dim driver As New Logic.Driver With {.contractID = contract.id, .firstName = "Wanda", .lastName = "Wheeler"}
        driver.Save("test", 1)
        Dim commodity As New Logic.CommodityHauled With {.name = "Frozen Fish"}
        commodity.Save("test")
        Dim commodities As New Logic.ServiceContractCommodities With {.commodityHauledIds = {commodity.id}.ToList()}
        commodities.Save(contract.id)

        ' The window is loaded without being shown, and the checks read its controls directly.
        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        frm.LoadById(contract.id)
        Dim info = CType(frm.tabClientInfo_Contents, GUI.ServiceContractEntry_ClientInfo_OBDAVIO)
        Assert.Equal(client.name, info.ddlClient.Text)
        Assert.Equal("778899", info.txtDot.Text)
        Assert.Equal("WTF Lines", info.txtDbaName.Text)
        Assert.Equal("MC-4455", info.txtMcNumber.Text)
        Assert.Equal({commodity.id}, info.ctlCommodityHauled.SelectedIds)
        Assert.Equal(1, info.gvLoad.Rows.Count)
        ' A single load row of 2.5 makes the total read "2.5".
        Assert.Equal("2.5", info.txtLoadtotal.Text)

        ' The billing control is found by its page's caption and is expected to be the only
        ' billing control on that page.
        Dim billing = frm.tabs.TabPages.Cast(Of TabPage).First(Function(page) page.Text = "Billing").Controls.OfType(Of GUI.ServiceContractEntry_Billing_OBDAVIO).Single()
        Assert.Equal("Quarterly", billing.tabBillingInformation_Contents.ddlBillPeriod.Text)
        Dim drivers = CType(frm.tabDrivers_Contents, GUI.ServiceContractEntry_Drivers)
        ' The driver's name appears in the second column as last name, comma, first name.
        Assert.Equal("Wheeler, Wanda", drivers.gvDrivers.Rows.Cast(Of DataGridViewRow).Single().Cells(1).Value)
    End Sub

    <Fact>
    Public Sub WebAppsTabListsTheContractsApplicationsOfTheShownStatus()
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        contract.Save("test")
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New SqlClient.SqlCommand(
            "INSERT INTO web_DriverApplication (clientId, status, applicantNameFirst, applicantNameLast) VALUES (@id, 'in review', 'Sam', 'Reviewed'), (@id, 'hired', 'Hal', 'Hired')", cn)
            cmd.Parameters.AddWithValue("id", contract.id)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using

        Using frm As New GUI.ServiceContractEntry_OBDAVIO()
            frm.Show()
            frm.LoadById(contract.id)
            Dim webApps = CType(frm.tabWebApps_Contents, GUI.ServiceContractEntry_WebApp)
            Dim started = Now
            ' Both grids fill in the background, so DoEvents is pumped for up to 10 seconds until
            ' each grid has a row.
            While (webApps.gvHired.Rows.Count = 0 OrElse webApps.gvApps.Rows.Count = 0) AndAlso (Now - started).TotalSeconds < 10
                Application.DoEvents()
            End While
            ' With the status list on OBDAVIO Processing, the in-review application must appear in
            ' gvApps and the hired one in gvHired, each as last name, comma, first name.
            Assert.Equal("OBDAVIO Processing", webApps.ddlStatus.Text)
            Assert.Equal("Reviewed, Sam", webApps.gvApps.Rows.Cast(Of DataGridViewRow).Single().Cells(3).Value)
            Assert.Equal("Hired, Hal", webApps.gvHired.Rows.Cast(Of DataGridViewRow).Single().Cells(3).Value)
        End Using
    End Sub

    <Fact>
    Public Sub WindowSaveStoresTheOtherTabsEditsOverTheLoadedRow()
        ' The contract is stored with an old driver tab note. The window edits that note on one
        ' tab and the DPQ box on another, then saves once, and both edits must reach the stored
        ' row instead of the values loaded at open.
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today, .TabNotification_Drivers = "old note"}
        contract.Save("test")

        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        frm.LoadById(contract.id)
        Dim notes = frm.tabs.TabPages.Cast(Of TabPage).First(Function(page) page.Text = "Tab Notifications").Controls.OfType(Of GUI.ServiceContractEntry_TabNotifications).Single()
        notes.txtDrivers.Text = "Call before hiring"
        CType(frm.tabWebApps_Contents, GUI.ServiceContractEntry_WebApp).chkUseDPQ.Checked = True
        Assert.True(frm.Save())

        Dim saved As New Logic.ServiceContract(contract.id)
        Assert.Equal("Call before hiring", saved.TabNotification_Drivers)
        Assert.True(saved.UsesDPQ)
    End Sub

    <Fact>
    Public Sub MarkAllDocsReviewedMarksOnlyThisContractsDocuments()
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        contract.Save("test")
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New SqlClient.SqlCommand(
            "INSERT INTO DocumentsNew (ContractID, DocName, DocReviewed) VALUES (@id, 'a.pdf', 0), (@id, 'b.pdf', 0), (1, 'other.pdf', 0)", cn)
            cmd.Parameters.AddWithValue("id", contract.id)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' Contract 1's count is taken before marking, so the final check shows that marking leaves
        ' its document alone.
        Dim before = New Logic.ServiceContract(1).CountDocsToReview()

        Using frm As New GUI.ServiceContractEntry_OBDAVIO()
            frm.Show()
            frm.LoadById(contract.id)
            Dim info = CType(frm.tabClientInfo_Contents, GUI.ServiceContractEntry_ClientInfo_OBDAVIO)
            Assert.Equal("2 document(s) to be reviewed", info.lblDocsToBeSorted.Text)
            info.btnMarkAllDocsReviewed.PerformClick()
            Assert.Equal("0 document(s) to be reviewed", info.lblDocsToBeSorted.Text)
        End Using
        Assert.Equal(before, New Logic.ServiceContract(1).CountDocsToReview())
    End Sub

    <Fact>
    Public Sub ContractWhoseServiceItemsHaveNoEditedDateOpensAsTheSearchNavigatorOpensIt()
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        contract.Save("test")
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New SqlClient.SqlCommand(
            "INSERT INTO ContractServiceMap (ServiceContractID, ServiceItemID, Checked) VALUES (@id, 13, 1)", cn)
            cmd.Parameters.AddWithValue("id", contract.id)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using

        Dim frm = CType(GUI.FormRegistry.Get("ServiceContractEntry_OBDAVIO"), GUI.ServiceContractEntry_OBDAVIO)
        frm.LoadById(contract.id)
        frm.ShowDefault()
        Dim items = CType(frm.Controls.Find("lstServiceItems", True)(0), GUI.ServiceItemsList).Items
        Assert.True(items.Single(Function(item) item.Id = 13).Checked)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DriversTabListsTheDriverItsNewButtonAddsOnceTheDriverIsSaved()
        Dim contract As New Logic.ServiceContract With {.customerID = 1, .contractDate = Date.Today}
        contract.Save("test")
        ' The MDI is shown first. New on the drivers tab then opens the driver entry held by the
        ' registry, and saving there must add the driver to this tab's grid.
        CType(GUI.FormRegistry.Get("MDI"), Form).Show()
        Using frm As New GUI.ServiceContractEntry_OBDAVIO()
            frm.Show()
            frm.LoadById(contract.id)
            Dim drivers = CType(frm.tabDrivers_Contents, GUI.ServiceContractEntry_Drivers)
            ' The drivers tab is made current before New is clicked.
            frm.tabs.SelectedTab = CType(drivers.Parent, TabPage)
            drivers.btnNew.PerformClick()
            Dim entry = CType(GUI.FormRegistry.Get("DriverEntry"), GUI.DriverEntry)
            entry.tabDriverInfo_Contents.txtFirstName.Text = "Nia"
            entry.tabDriverInfo_Contents.txtLastName.Text = "Newhire"
            entry.tabDriverInfo_Contents.dtHireDate.Value = New Date(2025, 1, 2)
            entry.tabDriverInfo_Contents.dtHireDate.Checked = True
            entry.btnSave.PerformClick()
            Assert.Equal("Newhire, Nia", drivers.gvDrivers.Rows.Cast(Of DataGridViewRow).Single().Cells(1).Value)
            entry.Close()
        End Using
    End Sub
End Class
