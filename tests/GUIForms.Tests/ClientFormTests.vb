Imports Xunit

'The client contact window (C#) with its contact page, opened through My.Forms as the Search Navigator does.
Public Class ClientFormTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    Private Shared Function _Find(Of T As Control)(frm As Form, name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub ClientContactIsRefusedWithoutShortDescriptionThenSavedAndReopened()
        Dim entry As Object = GUI.FormRegistry.Get("ClientContactEntry")
        Dim frm = CType(entry, Form)
        frm.Show()
        entry.LoadNew(1)
        Dim info = _Find(Of GUI.ClientContactEntry_ContactInfo)(frm, "tabContactInfo_Contents")
        Dim btnSave = _Find(Of Button)(frm, "btnSave")
        Assert.Equal("NO", info.txtHourly.Text)
        Assert.False(btnSave.Enabled)

        info.txtShortDescription.Text = "Quarterly file review"
        info.txtLocation.Text = "Client office"
        info.txtTravelTime.Value = 1.5
        Assert.True(btnSave.Enabled)
        btnSave.PerformClick()
        Dim id = CInt(GUI.ClientContactEntry._ContactId)
        Assert.True(id > 0)
        frm.Dispose()

        Dim reopened As Object = GUI.FormRegistry.Get("ClientContactEntry")
        reopened.LoadById(id)
        Dim shown = _Find(Of GUI.ClientContactEntry_ContactInfo)(CType(reopened, Form), "tabContactInfo_Contents")
        Assert.Equal("Quarterly file review", shown.txtShortDescription.Text)
        Assert.Equal("Client office", shown.txtLocation.Text)
        Assert.Equal(1.5, shown.txtTravelTime.Value)
        Assert.Equal(1L, GUI.ClientContactEntry._ContractId)
        CType(reopened, Form).Dispose()
    End Sub
End Class
