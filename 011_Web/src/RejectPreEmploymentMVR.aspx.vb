' Lets a user mark one pre-employment MVR request as rejected. The load handler runs on every
' request, including postbacks. It looks up the contract for the "id" parameter, checks contract
' access and the "Request PreEmployment MVR" permission, and then fills the display labels. The
' button handlers run after it and rely on contractId having been set there. Confirming stamps the
' row with the rejection flag, the server time and the current username, and both buttons return
' to the recruiting page for that contract.
Imports System.Data.SqlClient
Imports System.Web

Public Class RejectPreEmploymentMVR
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Set from the database during load and used to build every return link; it stays 0 if loading
    ''' fails before the lookup.
    ''' </summary>
    Public Property contractId As Integer = 0
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim appId As Integer = Logic.Conversion.ToInteger(Request.Params("id"))

            Using con As New SqlConnection(Logic.Database.ConnectionString())
                con.Open()
                Dim command As New SqlCommand("SELECT ContractID FROM DriverPreEmploymentMVR WHERE id=@appId", con)
                command.Parameters.AddWithValue("appId", appId)
                ' When no row matches, ExecuteScalar returns Nothing, which CType turns into 0, so
                ' access is then checked against contract 0.
                contractId = CType(command.ExecuteScalar(), Integer)
            End Using

            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Request PreEmployment MVR") Then
                Throw New HttpException(403, "Forbidden")
            End If

            Master.SetParentPage("Recruiting2.aspx?cid=" & contractId)

            _LoadForm(appId)
        Catch tae As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim eventId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eventId)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Recruiting2.aspx?cid=" & contractId)
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        Try
            Using con As New SqlConnection(Logic.Database.ConnectionString())
                con.Open()
                Dim command As New SqlCommand("UPDATE DriverPreEmploymentMVR SET Rejected=1,RejectedDate=GETDATE(),RejectedBy=@RejectedBy WHERE id=@appId", con)
                ' Uses the id that _LoadForm put in the label on this same request, so the row
                ' updated is the one being shown.
                command.Parameters.AddWithValue("appId", litId.Text)
                command.Parameters.AddWithValue("RejectedBy", Master.CurrentClient.username)
                command.ExecuteNonQuery()
            End Using

            Response.Redirect("Recruiting2.aspx?cid=" & contractId)
        Catch tae As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim eventId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eventId)
        End Try
    End Sub

    Private Sub _LoadForm(Id As Integer)
        Try
            Using con As New SqlConnection(Logic.Database.ConnectionString())
                con.Open()
                Dim command As New SqlCommand("SELECT id,lastName,FIrstName,requesteddate FROM DriverPreEmploymentMVR WHERE id=@appId", con)
                command.Parameters.AddWithValue("appId", Id)
                Dim connection As SqlDataReader = command.ExecuteReader()
                ' With no matching row the labels keep whatever text they already had.
                If connection.Read() Then
                    litId.Text = connection("ID")
                    litName.Text = connection("LastName") & ", " & connection("FirstName")
                    litSubmitted.Text = connection("RequestedDate")
                End If
                connection.Close()
            End Using
        Catch ex As Exception
            Dim eventId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & eventId)
        End Try
    End Sub

    Private Sub _SafeRedirect(ByVal destination As String)
        'make sure we are staying on our site
        Dim isLocal As Func(Of String, Boolean) = Function(other As String) _
                                                      Uri.Compare(Request.Url, New Uri(other),
                                                                  UriComponents.SchemeAndServer,
                                                                  UriFormat.SafeUnescaped,
                                                                  StringComparison.Ordinal) = 0

        ' A non-empty destination is followed only when its scheme, host and port match the
        ' current request, and that redirect ends the response; otherwise the recruiting page is
        ' used.
        If destination.Length > 0 AndAlso isLocal(destination) Then Response.Redirect(destination)
        Response.Redirect("Recruiting2.aspx?cid=" & contractId)
    End Sub
End Class
