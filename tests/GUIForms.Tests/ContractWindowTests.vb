Imports Xunit

'The contract window reopening a contract: its tabs show what is stored for it.
Public Class ContractWindowTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    <Fact>
    Public Sub ReopenedContractShowsItsClientInfoLoadBillingAndDrivers()
        Dim client As New Logic.Customer With {.name = "Window Test Freight " & Guid.NewGuid.ToString("N").Substring(0, 6), .DOTNumber = "778899"}
        client.Save("test")
        Dim contract As New Logic.ServiceContract With {.customerID = client.id, .billPeriodID = 2, .dbaName = "WTF Lines"}
        contract.Save("test")
        Logic.ContractLoad.SaveFor(contract.id, {New Logic.ContractLoad With {.specialistId = 1, .load = 2.5}})
        Dim driver As New Logic.Driver With {.contractID = contract.id, .firstName = "Wanda", .lastName = "Wheeler"}
        driver.Save("test", 1)

        Dim frm As New GUI.ServiceContractEntry_OBDAVIO()
        frm.LoadById(contract.id)
        Dim info = CType(frm.tabClientInfo_Contents, GUI.ServiceContractEntry_ClientInfo_OBDAVIO)
        Assert.Equal(client.name, info.ddlClient.Text)
        Assert.Equal("778899", info.txtDot.Text)
        Assert.Equal("WTF Lines", info.txtDbaName.Text)
        Assert.Equal(1, info.gvLoad.Rows.Count)
        Assert.Equal("2.5", info.txtLoadtotal.Text)

        Dim billing = frm.tabs.TabPages.Cast(Of TabPage).First(Function(page) page.Text = "Billing").Controls.OfType(Of GUI.ServiceContractEntry_Billing_OBDAVIO).Single()
        Assert.Equal("Quarterly", billing.tabBillingInformation_Contents.ddlBillPeriod.Text)
        Dim drivers = CType(frm.tabDrivers_Contents, GUI.ServiceContractEntry_Drivers)
        Assert.Equal("Wheeler, Wanda", drivers.gvDrivers.Rows.Cast(Of DataGridViewRow).Single().Cells(1).Value)
    End Sub
End Class
