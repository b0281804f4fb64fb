''' <summary>
''' Shows a titled success message, growing the dialog by however much the text, wrapped at the
''' label's width, is taller than the label, then shows it modally; it never shrinks or scrolls.
''' </summary>
Public Class MessageSuccess
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PictureBox1.Image = My.Resources.success
    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        Me.Close()
    End Sub

    Overloads Sub ShowDialog(title As String, message As String)
        Me.Text = title
        Me.lblMessage.Text = message

        Dim currentHeight As Integer = Me.lblMessage.Height
        Dim desiredHeight As Integer = Integer.MaxValue
        Using g As Graphics = Me.CreateGraphics()
            Dim size = g.MeasureString(message, Me.lblMessage.Font, Me.lblMessage.Width)
            desiredHeight = CInt(Math.Ceiling(size.Height))
        End Using

        ' Shorter text keeps the designer height: 30-pixel text under a 48-pixel label changes
        ' nothing.
        If desiredHeight > currentHeight Then
            Me.Height += (desiredHeight - currentHeight)
        End If

        Me.ShowDialog(MDI)
    End Sub
End Class
