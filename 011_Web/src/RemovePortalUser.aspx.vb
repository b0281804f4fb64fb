' Removes a portal user's link to one contract after confirmation. The load handler reads the user
' id ("id") and contract id ("cid") on every request, including postbacks. It checks contract
' access and the "Client Portal Admin" permission before any button handler runs. The user's
' details are loaded for display only on the first request. Deleting removes just the mapping
' between that user and that contract, and both buttons return to the contract's portal user list.
Imports System.Web

Public Class RemovePortalUser
    Inherits System.Web.UI.Page

    Private Sub Page_Load() Handles Me.Load
        Try
            UserID = Logic.Conversion.ToInteger(Request.Params("id"))
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Client Portal Admin") Then
                Throw New HttpException(403, "Forbidden")
            End If

            ' On postbacks the labels keep their text from view state, so the query runs only
            ' once.
            If Not Page.IsPostBack Then
                Master.SetParentPage("PortalUsers.aspx?cid=" & contractId)
                _FillData()
            End If
        Catch tae As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim eventId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eventId)
        End Try

    End Sub

    Public Property contractId As Integer
    Public Property UserID As Integer

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("PortalUsers.aspx?cid=" & contractId)
    End Sub

    Private Sub btnDelete_Click() Handles btnDelete.Click
        Try
            Using con As New SqlClient.SqlConnection(Logic.Database.ConnectionString())
                con.Open()
                ' Only the user-to-contract mapping is deleted; the web_clientaccount row stays.
                Dim command As New SqlClient.SqlCommand("delete from web_clientContractsMap where clientid=@userid AND contractID=@ContractID;", con)
                command.Parameters.AddWithValue("userId", UserID)
                command.Parameters.AddWithValue("ContractID", contractId)
                command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Dim eventId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eventId)
        End Try
        ' Reached after a successful delete; on failure, the error-page redirect above ends the
        ' response first.
        Response.Redirect("PortalUsers.aspx?cid=" & contractId)
    End Sub

    Private Sub _FillData()
        Using con As New SqlClient.SqlConnection(Logic.Database.ConnectionString())
            con.Open()
            Dim command As New SqlClient.SqlCommand("SELECT id,namefirst,namelast,username,email
                FROM web_clientaccount
                WHERE web_clientaccount.ID=@userID", con)
            command.Parameters.AddWithValue("userID", UserID)

            Dim connection As SqlClient.SqlDataReader = command.ExecuteReader()

            ' If no user matches, reading the columns below raises an error, which the load
            ' handler logs and turns into an error-page redirect.
            connection.Read()
            litFName.Text = Logic.Conversion.ToString(connection("namefirst"))
            litLName.Text = Logic.Conversion.ToString(connection("namelast"))
            litEmail.Text = Logic.Conversion.ToString(connection("email"))
            litUserName.Text = Logic.Conversion.ToString(connection("username"))
        End Using
    End Sub
End Class
