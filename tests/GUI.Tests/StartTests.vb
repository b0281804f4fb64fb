Imports Xunit

'The program's start: the MDI opens the sign-in; the seeded admin signs in there and the menus follow the permissions.
Public Class StartTests

    <Fact>
    Public Sub SeededAdminSignsInAndTheMenusFollowThePermissions()
        GUI.FormsRegistration.Register()
        Dim mdi = GUI.My.MyProject.Forms.MDI
        mdi.Show()
        Application.DoEvents()
        Dim login = GUI.My.MyProject.Forms.Login
        Assert.True(login.Visible)
        Assert.Same(mdi, login.MdiParent)

        login.txtUsername.Text = "admin"
        login.txtPassword.Text = "admin"
        login.btnLogin.PerformClick()
        Application.DoEvents()

        Assert.Equal("admin", Logic.User.current.username)
        Assert.False(login.Visible)
        Assert.True(mdi.mainMenu.Visible)
        Assert.True(mdi.optAdministrative_ClientEntry.Enabled)
        Assert.False(mdi.optDev.Available)
        Assert.True(mdi.clkTimeUpdate.Enabled)

        mdi.Close()
        Assert.Null(Logic.User.current)
    End Sub

End Class
