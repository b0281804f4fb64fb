Imports System.Data.SqlClient
Imports Xunit

'A vendor picked in a search opens in the vendor entry screen (SearchNavigator and the contract's vendor list call LoadVendor).
Public Class VendorTests

    <Fact>
    Public Sub LoadVendorShowsThatVendor()
        Dim name = "Test Site " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id As Integer
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("INSERT INTO Vendor (Name, City) VALUES (@name, 'Ruston'); SELECT CAST(SCOPE_IDENTITY() AS int)", conn)
            cmd.Parameters.AddWithValue("@name", name)
            conn.Open()
            id = CInt(cmd.ExecuteScalar())
        End Using

        Dim entry = GUI.My.MyProject.Forms.VendorEntry
        entry.LoadVendor(id.ToString())
        Assert.Equal(name, entry.Controls.Find("txtName", True)(0).Text)
        Assert.Equal("Ruston", entry.Controls.Find("txtCity", True)(0).Text)
        entry.Close()
    End Sub

End Class
