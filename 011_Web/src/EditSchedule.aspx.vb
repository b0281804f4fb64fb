' An ASP.NET page for creating or editing a maintenance schedule that belongs to a contract.
' Page_Load sets scheduleId and contractId from the request on every request, postbacks included,
' so the click handlers that run after it can rely on them. It also checks contract access and the
' edit permission. On first display _FillData copies the schedule into the form, and btnSave_Click
' copies the form back through _GetData before saving.
Imports Logic
Imports System.Data.SqlClient
Imports System.Web

Public Class EditSchedule
    Inherits System.Web.UI.Page
    Public Property contractId As Integer
    Public Property scheduleId As Integer

    Private Sub Page_Load() Handles Me.Load

        Try
            scheduleId = ToInteger(Request.Params("id"))
            contractId = ToInteger(Request.Params("cid")) ' can get from schedule

            ' A stored schedule decides the contract and overrides cid. If no row matches,
            ' ExecuteScalar returns Nothing, CType turns that into 0, and the check below fails.
            If scheduleId > 0 Then
                Using _cn As New SqlConnection(Database.ConnectionString)
                    _cn.Open()

                    Dim cmd As New SqlCommand("SELECT contractId FROM MaintenanceSchedules WHERE id=@scheduleId", _cn)
                    cmd.Parameters.AddWithValue("scheduleId", scheduleId)

                    contractId = CType(cmd.ExecuteScalar(), Integer)

                End Using
            End If

            ' This is reached with 0 when neither id is given or the schedule id is unknown.
            If contractId = 0 Then Throw New Exception($"Invalid schedule id ({scheduleId}), or contract id ({contractId}).")
            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim permissions = Master.CurrentClient.Permissions
            If Not permissions.Contains("Edit Maintenance Schedules") Then
                Throw New HttpException(403, "Forbidden")
            End If

            If Not Page.IsPostBack Then

                Master.SetParentPage("Vehicles.aspx?cid=" & contractId)

                _FillData(scheduleId)

            End If

        Catch ex1 As Threading.ThreadAbortException
            ' A ThreadAbortException is rethrown as it is, so it is neither logged nor redirected
            ' to the error page.
            Throw
        Catch ex As Exception
            ' Every other failure here, including the 403 above, is logged, and the user is sent
            ' to the error page with the log id.
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try

    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click

        Response.Redirect($"Vehicles.aspx?cid={contractId}")

    End Sub

    Private Sub btnSave_Click() Handles btnSave.Click

        ' If a validator fails, the page is shown again with its messages and nothing is saved.
        If Not Page.IsValid Then Return

        Try

            Dim schedule As MaintenanceSchedule
            ' A scheduleId of 0 means a new schedule is created rather than an existing one
            ' loaded.
            If scheduleId <> 0 Then
                schedule = New MaintenanceSchedule(scheduleId)
            Else
                schedule = New MaintenanceSchedule
            End If
            _GetData(schedule)
            schedule.Save($"[Web: {Master.CurrentClient.username}]")

        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try

        Response.Redirect($"Vehicles.aspx?cid={contractId}")

    End Sub

    Private Sub _FillData(itemId As Integer)

        ' If scheduleId = 0 then always setup with defaults and permit saving


        Dim schedule As MaintenanceSchedule
        If scheduleId <> 0 Then
            schedule = New MaintenanceSchedule(scheduleId)
        Else
            schedule = New MaintenanceSchedule
        End If

        ' On a new schedule the fields show the values MaintenanceSchedule gives a fresh instance.
        txtLabel.Text = schedule.label
        txtDescription.Text = schedule.description
        chkMileage.Checked = schedule.mileageSchedule.HasValue
        txtMileage.Text = If(schedule.mileageSchedule.HasValue, schedule.mileageSchedule.Value, "")
        chkDays.Checked = schedule.daySchedule.HasValue
        txtDays.Text = If(schedule.daySchedule.HasValue, schedule.daySchedule.Value, "")

        schedule = Nothing

    End Sub

    Private Sub _GetData(schedule As MaintenanceSchedule)

        With schedule
            .contractId = contractId
            .label = txtLabel.Text
            .description = txtDescription.Text
            ' Both text boxes are parsed first, then cleared when their checkbox is unchecked, so
            ' an unchecked interval is stored as Nothing whatever was typed.
            .mileageSchedule = ToInteger(txtMileage.Text)
            .daySchedule = ToInteger(txtDays.Text)
            If Not chkMileage.Checked Then .mileageSchedule = Nothing
            If Not chkDays.Checked Then .daySchedule = Nothing
        End With

    End Sub

End Class
