<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MaskedSocial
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
		Me.chkVisible = New System.Windows.Forms.CheckBox()
		Me.txtSocial = New GUI.OptionallyMaskedTextBox()
		Me.SuspendLayout()
		'
		'chkVisible
		'
		Me.chkVisible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkVisible.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkVisible.Image = My.Resources.hide
		Me.chkVisible.Location = New System.Drawing.Point(100, 0)
		Me.chkVisible.Name = "chkVisible"
		Me.chkVisible.Size = New System.Drawing.Size(20, 20)
		Me.chkVisible.TabIndex = 1
		Me.chkVisible.UseVisualStyleBackColor = True
		'
		'txtSocial
		'
		Me.txtSocial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtSocial.Location = New System.Drawing.Point(0, 0)
		Me.txtSocial.Mask = "000-00-0000"
		Me.txtSocial.Masked = True
		Me.txtSocial.Name = "txtSocial"
		Me.txtSocial.ReadOnly = True
		Me.txtSocial.Size = New System.Drawing.Size(101, 20)
		Me.txtSocial.TabIndex = 2
		'
		'MaskedSocial
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.txtSocial)
		Me.Controls.Add(Me.chkVisible)
		Me.Name = "MaskedSocial"
		Me.Size = New System.Drawing.Size(120, 20)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents chkVisible As System.Windows.Forms.CheckBox
	Friend WithEvents txtSocial As OptionallyMaskedTextBox
End Class
