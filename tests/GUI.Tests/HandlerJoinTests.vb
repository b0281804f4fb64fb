' Checks that menu and combo-box handlers are joined to their events. Each test clicks a menu item
' on the shared MDI default instance and checks the screen that opens.
Imports System.Data.SqlClient
Imports Xunit

'The event handlers joined to their events: the vendor entry lists its vendors and shows the one chosen; the Dev
'menu's Entry > Change Log Entry opens its screen.
Public Class HandlerJoinTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the login and form registration run before
    ''' every test.
    ''' </summary>
    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    <Fact>
    Public Sub VendorEntryListsItsVendorsAndShowsTheOneChosen()
        ' A random suffix keeps the name unique, so Single finds only this vendor among rows left
        ' by earlier runs.
        Dim name = "Chosen Site " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("INSERT INTO Vendor (Name, City) VALUES (@name, 'Monroe')", conn)
            cmd.Parameters.AddWithValue("@name", name)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Dim mdi = GUI.My.MyProject.Forms.MDI
        mdi.Show()
        mdi.optVendorNetwork_VendorEntry.PerformClick()
        Dim entry = GUI.My.MyProject.Forms.VendorEntry
        Dim ddlVendor = DirectCast(entry.Controls.Find("ddlVendor", True)(0), ComboBox)
        ddlVendor.SelectedItem = ddlVendor.Items.Cast(Of Object).Single(Function(i) i.ToString() = name)
        ' The city appearing shows the selection handler loaded the chosen vendor's row.
        Assert.Equal("Monroe", entry.Controls.Find("txtCity", True)(0).Text)
        entry.Close()
    End Sub

    <Fact>
    Public Sub DevMenuChangeLogEntryOpensItsScreen()
        Dim mdi = GUI.My.MyProject.Forms.MDI
        mdi.Show()
        mdi.ChangeLogEntryToolStripMenuItem.PerformClick()
        Assert.True(GUI.My.MyProject.Forms.ChangeLogEntry.Visible)
        GUI.My.MyProject.Forms.ChangeLogEntry.Close()
    End Sub
End Class
