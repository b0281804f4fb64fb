''' <summary>An event on the office calendar: its description (required) and first and last day. Opened by the MDI and the calendar.</summary>
Public Class CalendarEventEntry
    Inherits EntryForm

    Private _event As Logic.CalendarEvent
    Private _monitor As SaveMonitor

    Friend dtStart As DateTimePicker = AddField("Start", New DateTimePicker With {.Format = DateTimePickerFormat.Short})
    Friend dtEnd As DateTimePicker = AddField("End", New DateTimePicker With {.Format = DateTimePickerFormat.Short})
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 80)

    Sub New()
        Me.Text = "Calendar Event"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(eventId As Integer)
        _event = New Logic.CalendarEvent(eventId)
        _FillData()
    End Sub

    Public Sub LoadNew()
        ' A new event starts and ends today.
        _event = New Logic.CalendarEvent With {.eventDateStart = Date.Today, .eventDateEnd = Date.Today}
        _FillData()
    End Sub

    Private Sub _FillData()
        ' The null-date marker is never put into a picker; the picker keeps the value it already
        ' shows.
        If _event.eventDateStart <> Logic.DateExtensions.NullDate Then dtStart.Value = _event.eventDateStart
        If _event.eventDateEnd <> Logic.DateExtensions.NullDate Then dtEnd.Value = _event.eventDateEnd
        txtDescription.Text = _event.description
        ' Both are cleared only after every field is filled, so they start from the loaded event.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while the description is empty.</summary>
    Public Function Save() As Boolean
        ' A description of only spaces counts as empty.
        If Not Require(txtDescription, txtDescription.Text.Trim.Length > 0) Then Return False
        Try
            ' .Date drops any time of day the picker holds, so only the days are stored.
            _event.eventDateStart = dtStart.Value.Date
            _event.eventDateEnd = dtEnd.Value.Date
            _event.description = txtDescription.Text
            ' Unlike the accident screen's save, this save takes no user name.
            _event.Save()
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            ' On failure the event object already holds the edited dates and description.
            Me.HandleException("Error saving calendar event.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
