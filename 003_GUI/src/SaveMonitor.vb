''' <summary>
''' Tracks whether a form's input controls have been edited since the last save, and briefly flashes
''' a success icon beside a save button. The constructor hooks FormClosing and walks the monitored
''' control tree, attaching a change handler to each supported leaf control; every handler just sets
''' Edited. SignalSave clears both flags, shows the icon, and a background task removes it after
''' half a second unless the form started closing meanwhile. Reset clears only Edited.
''' </summary>
Public Class SaveMonitor

    Public Property Edited As Boolean = False
    Public Property Closed As Boolean = False
    Public Property Signal As New ErrorProvider With {.Icon = My.Resources.icoSuccess, .BlinkStyle = ErrorBlinkStyle.NeverBlink}

    Public Sub New(frm As Form)
        Me.New(frm, frm)
    End Sub
    Public Sub New(frm As Form, monitored As Control)
        AddHandler frm.FormClosing, AddressOf _OnFormClosing
        ' If monitored is Nothing, closing is still tracked, but this class never sets Edited.
        If monitored IsNot Nothing Then _AttachEvents(monitored)
    End Sub

    ' Allow reuse of tracker for successful loop-backs of failed saves.
    Public Sub Reset()
        Edited = False
    End Sub

    ' Show quick visual signal for Save.
    Public Sub SignalSave(btn As Button)
        Edited = False
        Closed = False
        Me.Signal.SetIconPadding(btn, -8)
        Me.Signal.SetError(btn, "Saved")
        Task.Run(Async Function()
                     Await Task.Delay(500)
                     If Closed Then Return 1
                     ' The task runs on a thread-pool thread, so clearing the icon must be
                     ' marshalled back to the button's UI thread through Invoke.
                     btn.Invoke(Sub() Me.Signal.SetError(btn, Nothing))
                     Return 0
                 End Function)
    End Sub

#Region "Event Handlers"
    Private Sub _OnFormClosing(sender As Object, e As EventArgs)
        Closed = True
    End Sub

    Private Sub _OnCtlChanged(sender As Object, e As EventArgs)
        Edited = True
    End Sub
#End Region

#Region "Auto Event Attach"
    Private Sub _AttachEvents(ctls As Control.ControlCollection)
        For Each ctl As Control In ctls
            _AttachEvents(ctl)
        Next
    End Sub

    Private Sub _AttachEvents(ctl As Control)
        ' Containers are only recursed into, so their own events are not hooked, and leaf types
        ' not listed below are ignored.
        If ctl.HasChildren Then
            _AttachEvents(ctl.Controls)
        ElseIf TypeOf ctl Is CheckBox Then
            AddHandler CType(ctl, CheckBox).CheckStateChanged, AddressOf _OnCtlChanged
        ElseIf TypeOf ctl Is CheckedListBox Then
            AddHandler CType(ctl, CheckedListBox).ItemCheck, AddressOf _OnCtlChanged
        ElseIf TypeOf ctl Is ComboBox Then
            AddHandler CType(ctl, ComboBox).SelectedIndexChanged, AddressOf _OnCtlChanged
        ElseIf TypeOf ctl Is DateTimePicker Then
            AddHandler CType(ctl, DateTimePicker).ValueChanged, AddressOf _OnCtlChanged
        ElseIf TypeOf ctl Is TextBox Then
            AddHandler CType(ctl, TextBox).TextChanged, AddressOf _OnCtlChanged
        End If
    End Sub
#End Region

End Class
