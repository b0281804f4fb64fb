Imports System.Data.SqlClient
Imports Xunit

' Columns and seed rows the code relies on, read and written with the code's own statements against the stand-in.
Public Class SchemaSeedTests
    Const Main As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet"

    Private Shared Function Names(connection As SqlConnection, sql As String) As List(Of String)
        Dim result As New List(Of String)
        Using command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("id", 1)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    result.Add(reader.GetString(0))
                End While
            End Using
        End Using
        Return result
    End Function

    ' The admin's grants (User's query) and the client account's web permissions (ClientAccount's query) hold names the
    ' screens test: the user entry menu and the portal's admin page.
    <Fact>
    Public Sub SeedGrantsPermissionNamesTheCodeTests()
        Using connection As New SqlConnection(Main)
            connection.Open()
            Dim desktop = Names(connection, "SELECT P.Name FROM Permission P LEFT JOIN UserPermission UP ON UP.PermissionID=P.ID AND UP.UserID=@id WHERE UP.UserID IS NOT NULL")
            Assert.Contains("Employee Entry/Edit", desktop)
            Assert.Contains("Report - Employee Permission Detail", desktop)
            Dim web = Names(connection, "SELECT p.name FROM web_ClientPermsMap m INNER JOIN web_ClientPerms p ON p.id=m.permId WHERE m.clientId=@id")
            Assert.Contains("Client Portal Admin", web)
        End Using
    End Sub

    ' CompanySettings.Save's score warning thresholds and the type entry screen's description are kept.
    <Fact>
    Public Sub ScoreWarningsAndTypeDescriptionAreKept()
        Using connection As New SqlConnection(Main)
            connection.Open()
            Dim transaction = connection.BeginTransaction()
            Dim command As New SqlCommand("UPDATE SafetyScoreSetup SET [Score8Warning]=@s0, [Score8WarningHazmat]=@s1 WHERE ID=1; " &
                "UPDATE DrugAlcoholTestType SET [Description]=@d, [EditedDate]=GETDATE() WHERE ID=1", connection, transaction)
            command.Parameters.AddWithValue("s0", 55.5)
            command.Parameters.AddWithValue("s1", 66.5)
            command.Parameters.AddWithValue("d", "Five-panel urine screen")
            command.ExecuteNonQuery()
            Dim check As New SqlCommand("SELECT Score8WarningHazmat FROM SafetyScoreSetup WHERE ID=1", connection, transaction)
            Assert.Equal(66.5, check.ExecuteScalar())
            check.CommandText = "SELECT Description FROM DrugAlcoholTestType WHERE ID=1"
            Assert.Equal("Five-panel urine screen", check.ExecuteScalar())
            transaction.Rollback()
        End Using
    End Sub

    ' The seeded driver chosen in the client portal's test request (RequestTest4, site on 8081) fills the licence: with
    ' encryption on the page reads DLNumberCrypt, which the seed holds as the programs write it.
    <Fact>
    Public Sub SeededDriverChosenInRequestTest4FillsTheLicence()
        Dim web As New Browser("http://127.0.0.1:8081")
        web.Get("/Client/Login.aspx")
        web.PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", "client"}, {"txtPassword", "Secret#1"})
        Const page As String = "/Client/RequestTest4.aspx?cid=1"
        web.Get(page)
        web.PostChange(page, "ddlDriver", "1")
        Assert.Matches("value=""D1234567"" name=""[^""]*txtDLNumber""", web.Html)
    End Sub

    ' The billing tab's amount keeps its cents (BillingNavigator invoices it as the price).
    <Fact>
    Public Sub BillAmountKeepsCents()
        Using connection As New SqlConnection(Main)
            connection.Open()
            Dim transaction = connection.BeginTransaction()
            Dim command As New SqlCommand("UPDATE ServiceContract SET [BillAmount]=@p0 WHERE ID=1", connection, transaction)
            command.Parameters.AddWithValue("p0", 125.5)
            command.ExecuteNonQuery()
            command.CommandText = "SELECT ServiceContract.BillAmount FROM ServiceContract WHERE ID=1"
            Assert.Equal(125.5D, CDec(command.ExecuteScalar()))
            transaction.Rollback()
        End Using
    End Sub
End Class
