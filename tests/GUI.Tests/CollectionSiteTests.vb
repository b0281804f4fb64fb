Imports Xunit

'The collection site search opens from the D&A vendor network menu with its state list filled.
Public Class CollectionSiteTests

    <Fact>
    Public Sub MenuOpensTheCollectionSiteSearchWithItsStates()
        Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        Dim mdi = GUI.My.MyProject.Forms.MDI
        mdi.Show()
        mdi.optVendorNetwork_CollectionSiteSearchNew.PerformClick()
        Dim search = GUI.My.MyProject.Forms.CollectionSiteSearchNew
        Assert.Same(mdi, search.MdiParent)
        Dim states = DirectCast(search.Controls.Find("ddlState", True)(0), ComboBox)
        Assert.Contains("LA", states.Items.Cast(Of Object).Select(Function(s) s.ToString()))
        search.Close()
        Logic.User.Logout()
    End Sub

End Class
