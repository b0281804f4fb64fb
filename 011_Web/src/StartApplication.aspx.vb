Imports System.Data.SqlClient

''' <summary>
''' Starts (or reopens) the signed-in driver's application to the company of ?clientId (the link a client mails through
''' EmailAppLink), then shows the driver's applications. Without a signed-in driver it sends the driver to create an
''' account first and comes back here afterwards.
''' </summary>
Public Class StartApplication
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim clientId = Logic.Conversion.ToInteger(Request.Params("clientId"))
        Dim driverId = SessionVars.DriverId(Session)
        If driverId = 0 Then
            SessionVars.PostLoginUrl(Session) = Request.Url.ToString
            SessionVars.AppClientId(Session) = clientId
            Response.Redirect(If(Request.Path.StartsWith("/Driver2/"), "/Driver2/Login2.aspx", "/Driver/CreateAccount.aspx"))
            Return
        End If
        Try
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM ServiceContract WHERE ID=@clientId", cn)
                cmd.Parameters.AddWithValue("clientId", clientId)
                cmd.Parameters.AddWithValue("driverId", driverId)
                If CInt(cmd.ExecuteScalar()) = 0 Then Throw New ArgumentOutOfRangeException("clientId", "No such company.")
                cmd.CommandText = "SELECT COUNT(*) FROM web_DriverApplication WHERE driverAccountId=@driverId AND clientId=@clientId AND status='incomplete'"
                If CInt(cmd.ExecuteScalar()) = 0 Then
                    cmd.CommandText = "INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit,
                            applicantNameFirst, applicantNameMiddle, applicantNameLast, applicantNameSuffix, applicantEmail, applicantPhone)
                        SELECT id, @clientId, 'incomplete', 1, nameFirst, nameMiddle, nameLast, nameSuffix, email, phone
                        FROM web_DriverAccount WHERE id=@driverId"
                    cmd.ExecuteNonQuery()
                End If
            End Using
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
            Return
        End Try
        SessionVars.AppClientId(Session) = 0
        Response.Redirect("Default.aspx")
    End Sub
End Class
