<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProspectEntry_ProspectStaff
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
        Me.btnCSEdit = New GUI.PermissionButton()
        Me.btnCSNew = New GUI.PermissionButton()
        Me.btnCSDelete = New GUI.PermissionButton()
        Me.dgClientStaff = New System.Windows.Forms.DataGridView()
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCSEdit
        '
        Me.btnCSEdit.HasPermission = True
        Me.btnCSEdit.Location = New System.Drawing.Point(3, 32)
        Me.btnCSEdit.Name = "btnCSEdit"
        Me.btnCSEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnCSEdit.TabIndex = 293
        Me.btnCSEdit.Text = "Edit"
        Me.btnCSEdit.UseVisualStyleBackColor = True
        '
        'btnCSNew
        '
        Me.btnCSNew.HasPermission = True
        Me.btnCSNew.Location = New System.Drawing.Point(3, 3)
        Me.btnCSNew.Name = "btnCSNew"
        Me.btnCSNew.Size = New System.Drawing.Size(75, 23)
        Me.btnCSNew.TabIndex = 291
        Me.btnCSNew.Text = "Add"
        Me.btnCSNew.UseVisualStyleBackColor = True
        '
        'btnCSDelete
        '
        Me.btnCSDelete.HasPermission = True
        Me.btnCSDelete.Location = New System.Drawing.Point(3, 61)
        Me.btnCSDelete.Name = "btnCSDelete"
        Me.btnCSDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnCSDelete.TabIndex = 292
        Me.btnCSDelete.Text = "Delete"
        Me.btnCSDelete.UseVisualStyleBackColor = True
        '
        'dgClientStaff
        '
        Me.dgClientStaff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgClientStaff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClientStaff.Location = New System.Drawing.Point(84, 3)
        Me.dgClientStaff.Name = "dgClientStaff"
        Me.dgClientStaff.Size = New System.Drawing.Size(822, 244)
        Me.dgClientStaff.TabIndex = 290
        '
        'ProspectEntry_ProspectStaff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnCSEdit)
        Me.Controls.Add(Me.btnCSNew)
        Me.Controls.Add(Me.btnCSDelete)
        Me.Controls.Add(Me.dgClientStaff)
        Me.Name = "ProspectEntry_ProspectStaff"
        Me.Size = New System.Drawing.Size(909, 250)
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCSEdit As PermissionButton
    Friend WithEvents btnCSNew As PermissionButton
    Friend WithEvents btnCSDelete As PermissionButton
    Friend WithEvents dgClientStaff As System.Windows.Forms.DataGridView

End Class
