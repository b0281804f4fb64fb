''' <summary>
''' Asked before a contract's changed service items are saved: save and tell management (choice True), save with an
''' override so only the reviewer's copy is kept (choice and override True), or cancel (choice False, also on close).
''' </summary>
Public Class ServicesChangedPrompt
    Inherits Form

    Public Property choice As Boolean
    Public Property override As Boolean

    Friend WithEvents btnNotify As New Button With {.Text = "Save && Notify", .Location = New Point(12, 70), .Size = New Size(110, 26)}
    Friend WithEvents btnOverride As New Button With {.Text = "Save, Override", .Location = New Point(128, 70), .Size = New Size(110, 26)}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .Location = New Point(244, 70), .Size = New Size(80, 26), .DialogResult = DialogResult.Cancel}

    Sub New()
        Me.Text = "Service Items Changed"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(336, 108)
        Me.Controls.Add(New Label With {.Location = New Point(12, 12), .Size = New Size(312, 50),
            .Text = "The contract's service items have changed. Management is told of the change unless you override it."})
        Me.Controls.AddRange({btnNotify, btnOverride, btnCancel})
        Me.CancelButton = btnCancel
    End Sub

    Public Shadows Function ShowDialog() As DialogResult
        choice = False
        override = False
        Return MyBase.ShowDialog(MDI)
    End Function

    Private Sub btnNotify_Click(sender As Object, e As EventArgs) Handles btnNotify.Click
        choice = True
        Me.Close()
    End Sub

    Private Sub btnOverride_Click(sender As Object, e As EventArgs) Handles btnOverride.Click
        choice = True
        override = True
        Me.Close()
    End Sub
End Class
