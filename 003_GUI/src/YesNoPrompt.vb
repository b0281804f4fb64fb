''' <summary>
''' Asks a titled yes/no question modally (over the given form, else over the MDI); choice holds the answer
''' afterwards: True for Yes, False for No or when the dialog is closed.
''' </summary>
Public Class YesNoPrompt
    Public Property choice As Boolean = False

    Overloads Sub ShowDialog(title As String, message As String, Optional owner As Form = Nothing)
        choice = False
        Me.ClientSize = New Size(321, 101)
        Me.Text = title
        Me.lblMessage.Text = message

        Using g As Graphics = Me.CreateGraphics()
            Dim size = g.MeasureString(message, Me.lblMessage.Font, Me.lblMessage.Width)
            Dim desiredHeight = CInt(Math.Ceiling(size.Height))
            If desiredHeight > Me.lblMessage.Height Then Me.Height += (desiredHeight - Me.lblMessage.Height)
        End Using

        choice = (Me.ShowDialog(If(owner, MDI)) = DialogResult.Yes)
    End Sub
End Class
