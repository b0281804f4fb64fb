<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientEntry_Notifications
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNotification = New System.Windows.Forms.TextBox()
        Me.chkNotificationActive = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtNotification
        '
        Me.txtNotification.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNotification.Location = New System.Drawing.Point(3, 26)
        Me.txtNotification.MaximumSize = New System.Drawing.Size(496, 148)
        Me.txtNotification.Multiline = True
        Me.txtNotification.Name = "txtNotification"
        Me.txtNotification.Size = New System.Drawing.Size(248, 74)
        Me.txtNotification.TabIndex = 0
        '
        'chkNotificationActive
        '
        Me.chkNotificationActive.AutoSize = True
        Me.chkNotificationActive.Location = New System.Drawing.Point(3, 3)
        Me.chkNotificationActive.Name = "chkNotificationActive"
        Me.chkNotificationActive.Size = New System.Drawing.Size(112, 17)
        Me.chkNotificationActive.TabIndex = 1
        Me.chkNotificationActive.Text = "Notification Active"
        Me.chkNotificationActive.UseVisualStyleBackColor = True
        '
        'ClientEntry_Notifications
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.chkNotificationActive)
        Me.Controls.Add(Me.txtNotification)
        Me.Name = "ClientEntry_Notifications"
        Me.Size = New System.Drawing.Size(254, 103)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNotification As TextBox
    Friend WithEvents chkNotificationActive As CheckBox
End Class
