''' <summary>
''' A message for a contract's client web users: the text (required), its type, when it shows (start and end) and
''' whether it is active. Opened by the contract's web messages tab; OnChange is called after each save.
''' </summary>
Public Class ClientWebNotificationEntry
    Inherits EntryForm

    Private _message As Logic.ClientWebMessage
    Private _monitor As SaveMonitor

    Public Property OnChange As OnChangeCallback

    Friend chkActive As CheckBox = AddField("Active", New CheckBox)
    Friend dtStart As DateTimePicker = AddField("Start", New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt"})
    Friend dtEnd As DateTimePicker = AddField("End", New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt"})
    Friend txtType As TextBox = AddField("Type", New TextBox)
    Friend txtMessage As TextBox = AddField("Message", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 100)

    Sub New()
        Me.Text = "Client Web Notification"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(messageId As Integer)
        _message = New Logic.ClientWebMessage(messageId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        _message = New Logic.ClientWebMessage With {.contractId = contractId, .isActive = True, .startTime = Date.Today, .endTime = Date.Today.AddDays(7)}
        _FillData()
    End Sub

    Private Sub _FillData()
        chkActive.Checked = _message.isActive
        If _message.startTime <> Logic.DateExtensions.NullDate Then dtStart.Value = _message.startTime
        If _message.endTime <> Logic.DateExtensions.NullDate Then dtEnd.Value = _message.endTime
        txtType.Text = _message.type
        txtMessage.Text = _message.message
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits and tells the opener; False (nothing saved) while the message is empty.</summary>
    Public Function Save() As Boolean
        If Not Require(txtMessage, txtMessage.Text.Trim.Length > 0) Then Return False
        Try
            _message.isActive = chkActive.Checked
            _message.startTime = dtStart.Value
            _message.endTime = dtEnd.Value
            _message.type = txtType.Text
            _message.message = txtMessage.Text
            _message.Save()
            _monitor.SignalSave(btnSave)
            If OnChange IsNot Nothing Then OnChange.Invoke()
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving client web notification.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
