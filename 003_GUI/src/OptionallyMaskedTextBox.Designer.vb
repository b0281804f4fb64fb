<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionallyMaskedTextBox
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
		Me.txtMasked = New System.Windows.Forms.MaskedTextBox()
		Me.chkMasked = New System.Windows.Forms.CheckBox()
		Me.txtUnmasked = New System.Windows.Forms.TextBox()
		Me.SuspendLayout()
		'
		'txtMasked
		'
		Me.txtMasked.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtMasked.Location = New System.Drawing.Point(0, 0)
		Me.txtMasked.Name = "txtMasked"
		Me.txtMasked.Size = New System.Drawing.Size(100, 20)
		Me.txtMasked.TabIndex = 0
		'
		'chkMasked
		'
		Me.chkMasked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkMasked.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkMasked.Checked = True
		Me.chkMasked.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkMasked.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkMasked.Location = New System.Drawing.Point(100, 0)
		Me.chkMasked.Name = "chkMasked"
		Me.chkMasked.Size = New System.Drawing.Size(20, 20)
		Me.chkMasked.TabIndex = 1
		Me.chkMasked.TabStop = False
		Me.chkMasked.Text = "#_"
		Me.chkMasked.UseVisualStyleBackColor = True
		'
		'txtUnmasked
		'
		Me.txtUnmasked.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtUnmasked.Location = New System.Drawing.Point(0, 0)
		Me.txtUnmasked.Name = "txtUnmasked"
		Me.txtUnmasked.Size = New System.Drawing.Size(100, 20)
		Me.txtUnmasked.TabIndex = 2
		Me.txtUnmasked.Visible = False
		'
		'OptionallyMaskedTextBox
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.Controls.Add(Me.txtUnmasked)
		Me.Controls.Add(Me.chkMasked)
		Me.Controls.Add(Me.txtMasked)
		Me.Name = "OptionallyMaskedTextBox"
		Me.Size = New System.Drawing.Size(120, 20)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents txtMasked As MaskedTextBox
	Friend WithEvents chkMasked As CheckBox
	Friend WithEvents txtUnmasked As TextBox
End Class
