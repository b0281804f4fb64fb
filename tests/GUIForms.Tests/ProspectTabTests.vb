' Fills the prospect window's info and new-client tabs, saves twice, adds staff through the Logic
' layer, then opens a second window on the same id and compares every value. Each field checked
' must therefore make the full round trip through the database. _Tab finds a tab's content control
' by its type across all pages, because the new-client and staff tabs are not reached through
' named properties here.
Imports Xunit

'The prospect window's info, new-client and staff tabs: what is entered on them is saved with the prospect and shown again.
Public Class ProspectTabTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    Private Shared Function _Tab(Of T As Control)(frm As GUI.ProspectEntry) As T
        ' SelectMany flattens the controls of every page; Single throws if no page holds a T, or
        ' if more than one does.
        Return frm.tabs.TabPages.Cast(Of TabPage).SelectMany(Function(p) p.Controls.Cast(Of Control)).OfType(Of T).Single()
    End Function

    <Fact>
    Public Sub ProspectTabsSaveAndShowTheirValues()
        Dim name = "Prospect Tabs " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New GUI.ProspectEntry()
        frm.Show()
        frm.LoadNew()
        frm.txtName.Text = name
        frm.tabProspectInfo_Contents.ddlStatus.Text = "Inactive"
        frm.tabProspectInfo_Contents.txtBillingCity.Text = "Baton Rouge"
        frm.tabProspectInfo_Contents.txtCdlDrivers.Value = 12
        frm.tabProspectInfo_Contents.txtDotNumber.Text = "1234567"
        frm.tabProspectInfo_Contents.chkHazmat.Checked = True
        frm.tabProspectInfo_Contents.ddlComplianceState.Text = "LA"
        ' Commodity 7 goes in by id and 'Gravel' as free text, and both lists must come back
        ' unchanged.
        frm.tabProspectInfo_Contents.ctlCommodityHauled.SelectedIds = New List(Of Integer) From {7}
        frm.tabProspectInfo_Contents.ctlCommodityHauled.SelectedOthers = New List(Of String) From {"Gravel"}
        Assert.True(frm.Save())
        ' The first Save puts the new prospect's id in the info tab's id box.
        Dim id = CInt(frm.tabProspectInfo_Contents.txtId.Text)

        ' A second Save on the same window must update the saved prospect with the fee rather than
        ' fail.
        _Tab(Of GUI.ProspectEntry_NewClientInfo)(frm).txtBmsFee.Value = 150
        Assert.True(frm.Save())
        Dim staff As New Logic.ProspectStaff With {.prospectID = id, .name = "Dana Dispatch"}
        ' The staff row is saved through the Logic object, not the window, and must still be
        ' listed on the reopened staff tab.
        staff.Save(Logic.User.current.username)

        Dim reopened As New GUI.ProspectEntry()
        reopened.Show()
        reopened.LoadById(id)
        Assert.Equal(name, reopened.tabProspectInfo_Contents.txtCompanyName.Text)
        Assert.Equal("Inactive", reopened.tabProspectInfo_Contents.ddlStatus.Text)
        Assert.Equal("Baton Rouge", reopened.tabProspectInfo_Contents.txtBillingCity.Text)
        Assert.Equal(12.0, reopened.tabProspectInfo_Contents.txtCdlDrivers.Value)
        Assert.Equal("1234567", reopened.tabProspectInfo_Contents.txtDotNumber.Text)
        Assert.True(reopened.tabProspectInfo_Contents.chkHazmat.Checked)
        Assert.Equal("LA", reopened.tabProspectInfo_Contents.ddlComplianceState.Text)
        Assert.Equal({7}, reopened.tabProspectInfo_Contents.ctlCommodityHauled.SelectedIds)
        Assert.Equal({"Gravel"}, reopened.tabProspectInfo_Contents.ctlCommodityHauled.SelectedOthers)
        Assert.Equal(150.0, _Tab(Of GUI.ProspectEntry_NewClientInfo)(reopened).txtBmsFee.Value)
        ' Column 2 of the staff grid holds the staff name.
        Assert.Contains("Dana Dispatch", _Tab(Of GUI.ProspectEntry_ProspectStaff)(reopened).dgClientStaff.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)))
        frm.Close()
        reopened.Close()
    End Sub
End Class
