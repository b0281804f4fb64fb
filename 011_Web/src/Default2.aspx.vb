Imports System.Data.SqlClient
Imports Logic

''' <summary>
''' The application overview that Application2.Master sends a driver to when a step is not reached yet:
''' the signed-in driver's applications, each opening at the first step, Instructions.aspx (the side navigation then leads on).
''' </summary>
Public Class Default2
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim driverId = SessionVars.DriverId(Session)
        If driverId = 0 Then
            SessionVars.PostLoginUrl(Session) = Request.Url.ToString
            Response.Redirect("/Driver2/Login2.aspx")
        End If
        Using cn As New SqlConnection(Database.ConnectionString)
            Dim cm As New SqlCommand("SELECT id, status FROM web_DriverApplication WHERE driverAccountId=@driverId ORDER BY id DESC", cn)
            cm.Parameters.AddWithValue("driverId", driverId)
            Using adapter As New SqlDataAdapter(cm), dt As New DataTable
                adapter.Fill(dt)
                rptApps.DataSource = dt
                rptApps.DataBind()
            End Using
        End Using
    End Sub

End Class
