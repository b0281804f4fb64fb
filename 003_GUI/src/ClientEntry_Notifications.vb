' Maps a Customer's notification flag and text to a checkbox and a textbox: SetValues loads them
' and keeps the customer, and GetUserEdits writes the controls back to that same customer.
Imports Logic

Public Class ClientEntry_Notifications
    Private _client As Customer

    Public Sub GetUserEdits()
        _client.notificationActive = chkNotificationActive.Checked
        _client.notification = txtNotification.Text
    End Sub

    Public Sub Initialize(threadPool As ThreadPool)

    End Sub

    Public Sub SetValues(client As Customer)
        _client = client
        chkNotificationActive.Checked = client.notificationActive
        txtNotification.Text = client.notification
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' The whole control, both fields included, is enabled only while this permission check
        ' returns True.
        Me.Enabled = permFunc.Invoke("Client Notification Entry/Edit")
    End Sub
End Class
