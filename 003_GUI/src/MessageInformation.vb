''' <summary>
''' Shows a titled information message in a dialog that grows to fit the text or scrolls when it is
''' long. ShowDialog resets to the static layout, measures the wrapped text at the label's width,
''' then enlarges the form or switches to scrolling before showing it modally.
''' </summary>
Public Class MessageInformation
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PictureBox1.Image = My.Resources.info
    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        Me.Close()
    End Sub

    Overloads Sub ShowDialog(title As String, message As String)
        Me.Text = title
        Me.lblMessage.Text = message

        _SetStaticMode()
        Dim currentHeight As Integer = Me.lblMessage.Height
        Dim desiredHeight As Integer = _GetDesiredLabelHeight(message)

        ' Adds six pixels of slack: a 48-pixel label and 120-pixel text give 78, so the form grows
        ' by 78; above 96 it scrolls instead.
        Dim extraHeight = desiredHeight - currentHeight + 6
        If extraHeight > 96 Then
            _SetScrollingMode()
        ElseIf extraHeight > 0 Then
            Me.Height += extraHeight
        End If

        Me.ShowDialog(MDI)
    End Sub

    Private Function _GetDesiredLabelHeight(message As String) As Integer
        Using g As Graphics = Me.CreateGraphics()
            Dim size = g.MeasureString(message, Me.lblMessage.Font, Me.lblMessage.Width)
            Return CInt(Math.Ceiling(size.Height))
        End Using
    End Function

    Private Sub _SetScrollingMode()
        Me.Height = 236
        Me.pnlMessage.AutoScroll = True
        ' An unanchored auto-size label can outgrow the panel, so the panel can scroll it.
        Me.lblMessage.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        Me.lblMessage.MaximumSize = New Size(Me.lblMessage.Width - SystemInformation.VerticalScrollBarWidth, 0)
        Me.lblMessage.AutoSize = True
    End Sub

    Private Sub _SetStaticMode()
        Me.Height = 140
        Me.pnlMessage.AutoScroll = False
        Me.lblMessage.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.lblMessage.AutoSize = False
        Me.lblMessage.MaximumSize = Size.Empty
        Me.lblMessage.Width = Me.pnlMessage.Width
        Me.lblMessage.Height = Me.pnlMessage.Height
    End Sub
End Class
