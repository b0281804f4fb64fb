Imports System.Data.SqlClient
Imports Xunit

'A driver's employment history: the driver's tab opens the history window for a new row, which saves it and the tab lists it.
Public Class EmploymentHistoryTests

    <Fact>
    Public Sub NewEmploymentHistoryRowIsSavedForTheDriverAndListed()
        Assert.True(Logic.User.Login("admin", "admin"))
        Dim driverId As Integer
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("INSERT INTO Driver (FirstName, LastName, ContractID) VALUES ('Ann', 'Hauler', 0); SELECT CAST(SCOPE_IDENTITY() AS int)", conn)
            conn.Open()
            driverId = CInt(cmd.ExecuteScalar())
        End Using
        GUI.FormsRegistration.Register()
        Dim host As New Form()
        Dim tab As New GUI.DriverEntry_EmploymentHistory()
        host.Controls.Add(tab)
        host.Show()
        tab.UpdatePerPermissions(Function(p) True)
        tab.SetValues(New Logic.Driver(driverId))
        DirectCast(tab.Controls.Find("btnNew", True)(0), Button).PerformClick()

        Dim history = GUI.My.MyProject.Forms.DriverEmploymentHistory
        history.Controls.Find("txtDBAName", True)(0).Text = "Red River Freight"
        history.Controls.Find("txtPosition", True)(0).Text = "Driver"
        history.SaveItem()
        Assert.NotEqual("", history.Controls.Find("txtID", True)(0).Text)

        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT CompanyName FROM DriverEmploymentHistory WHERE DriverID=@id", conn)
            cmd.Parameters.AddWithValue("@id", driverId)
            conn.Open()
            Assert.Equal("Red River Freight", cmd.ExecuteScalar())
        End Using
        tab.RefreshGrid()
        Assert.Equal(1, DirectCast(tab.Controls.Find("gvEmploymentHistory", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        history.Close()
        host.Close()
        Logic.User.Logout()
    End Sub

End Class
