' Shows one maintenance schedule for confirmation and, on delete, marks it inactive before
' returning to the vehicle list of the schedule's contract. Every request, postbacks included,
' runs Page_Load first. It reads the schedule id from the request, looks up the schedule's
' contract, then checks contract access and the edit permission. The click handlers depend on the
' scheduleId and contractId it sets. Failures are logged, and the user is sent to the error page
' with the logged id.
Imports System.Data.SqlClient
Imports Logic

Public Class RemoveSchedule
    Inherits System.Web.UI.Page

    Public Property contractId As Integer
    Public Property scheduleId As Integer
    Private Sub Page_Load() Handles Me.Load
        Try
            scheduleId = Conversion.ToInteger(Request.Params("id"))

            Using db As New SqlConnection(Database.ConnectionString)
                db.Open()
                Dim cmd As New SqlCommand("SELECT contractId FROM MaintenanceSchedules WHERE id=@scheduleId", db)
                cmd.Parameters.AddWithValue("scheduleId", scheduleId)
                ' A missing schedule row returns Nothing, which VB converts to 0 when it is
                ' assigned to the Integer property.
                contractId = cmd.ExecuteScalar
            End Using
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Edit Maintenance Schedules") Then Throw New System.Web.HttpException(403, "Forbidden")

            If Not Page.IsPostBack Then
                Master.SetParentPage("Vehicles.aspx?cid=" & contractId)
                _FillData(scheduleId)
            End If
        Catch ex As System.Threading.ThreadAbortException
            'nothing
            Throw
        Catch ex As Exception
            ' Response.Redirect ends the request by throwing ThreadAbortException. The catch above
            ' rethrows it, so redirects are never logged here as errors.
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("Vehicles.aspx?cid=" & contractId)
    End Sub

    Private Sub btnDelete_Click() Handles btnDelete.Click
        If Not Page.IsValid Then Exit Sub
        Try
            Using db As New SqlConnection(Database.ConnectionString)
                db.Open()
                ' Soft delete: the row stays in the table and only isActive is cleared.
                Dim cmd As New SqlCommand("UPDATE MaintenanceSchedules SET isActive=0 WHERE id=@scheduleId", db)
                cmd.Parameters.AddWithValue("scheduleId", scheduleId)
                cmd.ExecuteScalar()
            End Using
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
        ' This sits outside the Try so its own ThreadAbortException is not logged. After a logged
        ' failure, the catch's redirect has already ended the request, so this line is not
        ' reached.
        Response.Redirect("Vehicles.aspx?cid=" & contractId)
    End Sub

    Private Sub _FillData(scheduleId As Integer)
        Using db As New SqlConnection(Database.ConnectionString)
            db.Open()
            Dim cmd As New SqlCommand("SELECT * FROM MaintenanceSchedules WHERE id=@scheduleId", db)
            cmd.Parameters.AddWithValue("scheduleId", scheduleId)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            dr.Read()
            txtId.Text = dr("id")
            txtLabel.Text = dr("label")
        End Using
    End Sub
End Class
