<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MVREmailClientStaff
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MVREmailClientStaff))
        Me.dgClientStaff = New System.Windows.Forms.DataGridView()
        Me.btnCancel = New GUI.PermissionButton()
        Me.btnSendEmail = New GUI.PermissionButton()
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgClientStaff
        '
        Me.dgClientStaff.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClientStaff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClientStaff.Location = New System.Drawing.Point(12, 41)
        Me.dgClientStaff.Name = "dgClientStaff"
        Me.dgClientStaff.Size = New System.Drawing.Size(1013, 427)
        Me.dgClientStaff.TabIndex = 286
        '
        'btnCancel
        '
        Me.btnCancel.HasPermission = True
        Me.btnCancel.Location = New System.Drawing.Point(950, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 291
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSendEmail
        '
        Me.btnSendEmail.HasPermission = True
        Me.btnSendEmail.Location = New System.Drawing.Point(869, 12)
        Me.btnSendEmail.Name = "btnSendEmail"
        Me.btnSendEmail.Size = New System.Drawing.Size(75, 23)
        Me.btnSendEmail.TabIndex = 290
        Me.btnSendEmail.Text = "Send Email"
        Me.btnSendEmail.UseVisualStyleBackColor = True
        '
        'MVREmailClientStaff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 480)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSendEmail)
        Me.Controls.Add(Me.dgClientStaff)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MVREmailClientStaff"
        Me.Text = "MVR Email Client Staff Selection"
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgClientStaff As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As PermissionButton
    Friend WithEvents btnSendEmail As PermissionButton
End Class
