''' <summary>
''' Shows a titled error message (with the exception's message below it when one is given), growing the dialog by
''' however much the wrapped text is taller than the label, then shows it modally over the MDI.
''' </summary>
Public Class MessageError
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PictureBox1.Image = SystemIcons.Error.ToBitmap()
    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        Me.Close()
    End Sub

    Overloads Sub ShowDialog(title As String, message As String, Optional ex As Exception = Nothing)
        If ex IsNot Nothing Then message &= Environment.NewLine & Environment.NewLine & ex.Message
        Me.ClientSize = New Size(321, 101)
        Me.Text = title
        Me.lblMessage.Text = message

        Using g As Graphics = Me.CreateGraphics()
            Dim size = g.MeasureString(message, Me.lblMessage.Font, Me.lblMessage.Width)
            Dim desiredHeight = CInt(Math.Ceiling(size.Height))
            If desiredHeight > Me.lblMessage.Height Then Me.Height += (desiredHeight - Me.lblMessage.Height)
        End Using

        Me.ShowDialog(MDI)
    End Sub
End Class
