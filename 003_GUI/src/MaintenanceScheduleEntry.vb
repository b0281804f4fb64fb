''' <summary>
''' A contract's vehicle maintenance schedule: its label (required), description, and how often it falls due in days
''' and/or miles. Opened by the contract's maintenance schedules tab; OnChange is called after each save.
''' </summary>
Public Class MaintenanceScheduleEntry
    Inherits EntryForm

    ''' <summary>
    ''' Set by LoadById or LoadNew; _FillData and Save both read it, so one loader must run before
    ''' the form is filled or saved.
    ''' </summary>
    Private _schedule As Logic.MaintenanceSchedule
    Private _monitor As SaveMonitor

    Public Property OnChange As OnChangeCallback

    ''' <summary>
    ''' Field initializers run before the constructor body, so all these AddField calls happen
    ''' before EndFields in New.
    ''' </summary>
    Friend chkActive As CheckBox = AddField("Active", New CheckBox)
    Friend txtLabel As TextBox = AddField("Label", New TextBox)
    Friend txtDays As TextBox = AddField("Every (days)", New TextBox)
    Friend txtMiles As TextBox = AddField("Every (miles)", New TextBox)
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 80)

    Sub New()
        Me.Text = "Maintenance Schedule"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(scheduleId As Integer)
        _schedule = New Logic.MaintenanceSchedule(scheduleId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        ' A new schedule carries only the contract ID; its other values are whatever the Logic
        ' class starts with.
        _schedule = New Logic.MaintenanceSchedule With {.contractId = contractId}
        _FillData()
    End Sub

    Private Sub _FillData()
        chkActive.Checked = _schedule.isActive
        txtLabel.Text = _schedule.label
        ' An empty box stands for no day interval; Save converts the text back into a nullable
        ' integer.
        txtDays.Text = If(_schedule.daySchedule.HasValue, _schedule.daySchedule.Value.ToString, "")
        txtMiles.Text = If(_schedule.mileageSchedule.HasValue, _schedule.mileageSchedule.Value.ToString, "")
        txtDescription.Text = _schedule.description
        validator.Clear()
        ' Reset comes last, after every field and the validator have been set from the loaded
        ' schedule.
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits and tells the opener; False (nothing saved) while the label is empty.</summary>
    Public Function Save() As Boolean
        ' The label is trimmed before the check, so a label of only spaces fails it.
        If Not Require(txtLabel, txtLabel.Text.Trim.Length > 0) Then Return False
        Try
            _schedule.isActive = chkActive.Checked
            _schedule.label = txtLabel.Text.Trim
            _schedule.daySchedule = Logic.Conversion.ToNullableInteger(txtDays.Text)
            _schedule.mileageSchedule = Logic.Conversion.ToNullableInteger(txtMiles.Text)
            _schedule.description = txtDescription.Text
            _schedule.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            ' The opener hears of the change only after the record has saved; on an exception
            ' HandleException reports it, OnChange is not called and False is returned.
            If OnChange IsNot Nothing Then OnChange.Invoke()
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving maintenance schedule.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
