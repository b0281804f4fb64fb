<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServiceContractEntry_ClientStaff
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
        Me.components = New System.ComponentModel.Container()
        Me.dgClientStaff = New System.Windows.Forms.DataGridView()
        Me.btnCSNew = New GUI.PermissionButton()
        Me.btnCSDelete = New GUI.PermissionButton()
        Me.btnCSEdit = New GUI.PermissionButton()
        Me.btnSave = New GUI.PermissionButton()
        Me.chkEnableDriverEmails = New System.Windows.Forms.CheckBox()
        Me.chkEnableAfter24 = New System.Windows.Forms.CheckBox()
        Me.chkDisableAll = New System.Windows.Forms.CheckBox()
        Me.clkEnableAfter24 = New System.Windows.Forms.Timer(Me.components)
        Me.tipEnableAfter24 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgClientStaff
        '
        Me.dgClientStaff.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClientStaff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClientStaff.Location = New System.Drawing.Point(84, 46)
        Me.dgClientStaff.Name = "dgClientStaff"
        Me.dgClientStaff.Size = New System.Drawing.Size(822, 201)
        Me.dgClientStaff.TabIndex = 285
        '
        'btnCSNew
        '
        Me.btnCSNew.HasPermission = True
        Me.btnCSNew.Location = New System.Drawing.Point(3, 46)
        Me.btnCSNew.Name = "btnCSNew"
        Me.btnCSNew.Size = New System.Drawing.Size(75, 23)
        Me.btnCSNew.TabIndex = 286
        Me.btnCSNew.Text = "Add"
        Me.btnCSNew.UseVisualStyleBackColor = True
        '
        'btnCSDelete
        '
        Me.btnCSDelete.HasPermission = True
        Me.btnCSDelete.Location = New System.Drawing.Point(3, 104)
        Me.btnCSDelete.Name = "btnCSDelete"
        Me.btnCSDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnCSDelete.TabIndex = 288
        Me.btnCSDelete.Text = "Delete"
        Me.btnCSDelete.UseVisualStyleBackColor = True
        '
        'btnCSEdit
        '
        Me.btnCSEdit.HasPermission = True
        Me.btnCSEdit.Location = New System.Drawing.Point(3, 75)
        Me.btnCSEdit.Name = "btnCSEdit"
        Me.btnCSEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnCSEdit.TabIndex = 289
        Me.btnCSEdit.Text = "Edit"
        Me.btnCSEdit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(665, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 410
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'chkEnableDriverEmails
        '
        Me.chkEnableDriverEmails.AutoSize = True
        Me.chkEnableDriverEmails.Location = New System.Drawing.Point(402, 8)
        Me.chkEnableDriverEmails.Name = "chkEnableDriverEmails"
        Me.chkEnableDriverEmails.Size = New System.Drawing.Size(210, 17)
        Me.chkEnableDriverEmails.TabIndex = 409
        Me.chkEnableDriverEmails.Text = "Enable Direct Driver Notification Emails"
        Me.chkEnableDriverEmails.UseVisualStyleBackColor = True
        '
        'chkEnableAfter24
        '
        Me.chkEnableAfter24.AutoSize = True
        Me.chkEnableAfter24.Location = New System.Drawing.Point(180, 8)
        Me.chkEnableAfter24.Name = "chkEnableAfter24"
        Me.chkEnableAfter24.Size = New System.Drawing.Size(216, 17)
        Me.chkEnableAfter24.TabIndex = 408
        Me.chkEnableAfter24.Text = "Enable Email Notifications after 24 hours"
        Me.chkEnableAfter24.UseVisualStyleBackColor = True
        '
        'chkDisableAll
        '
        Me.chkDisableAll.AutoSize = True
        Me.chkDisableAll.Location = New System.Drawing.Point(10, 8)
        Me.chkDisableAll.Name = "chkDisableAll"
        Me.chkDisableAll.Size = New System.Drawing.Size(164, 17)
        Me.chkDisableAll.TabIndex = 407
        Me.chkDisableAll.Text = "Disable All Email Notifications"
        Me.chkDisableAll.UseVisualStyleBackColor = True
        '
        'clkEnableAfter24
        '
        Me.clkEnableAfter24.Interval = 500
        '
        'ServiceContractEntry_ClientStaff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkEnableDriverEmails)
        Me.Controls.Add(Me.chkEnableAfter24)
        Me.Controls.Add(Me.chkDisableAll)
        Me.Controls.Add(Me.btnCSEdit)
        Me.Controls.Add(Me.btnCSNew)
        Me.Controls.Add(Me.btnCSDelete)
        Me.Controls.Add(Me.dgClientStaff)
        Me.Name = "ServiceContractEntry_ClientStaff"
        Me.Size = New System.Drawing.Size(909, 250)
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCSNew As PermissionButton
    Friend WithEvents btnCSDelete As PermissionButton
    Friend WithEvents dgClientStaff As System.Windows.Forms.DataGridView
    Friend WithEvents btnCSEdit As PermissionButton
    Friend WithEvents btnSave As GUI.PermissionButton
    Friend WithEvents chkEnableDriverEmails As CheckBox
    Friend WithEvents chkEnableAfter24 As CheckBox
    Friend WithEvents chkDisableAll As CheckBox
    Friend WithEvents clkEnableAfter24 As Timer
    Friend WithEvents tipEnableAfter24 As ToolTip
End Class
