<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentDateUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentDateUpdate))
        Me.txtFieldToUpdate = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.dtOldDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtItemID = New System.Windows.Forms.TextBox()
        Me.dtNewDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTableToUpdate = New System.Windows.Forms.TextBox()
        Me.txtAddSQLUpdate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDoc = New System.Windows.Forms.ComboBox()
        Me.txtTableToUpdateDoc = New System.Windows.Forms.TextBox()
        Me.txtFieldToUpdateDoc = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtFieldToUpdate
        '
        Me.txtFieldToUpdate.Enabled = False
        Me.txtFieldToUpdate.Location = New System.Drawing.Point(456, 38)
        Me.txtFieldToUpdate.Name = "txtFieldToUpdate"
        Me.txtFieldToUpdate.Size = New System.Drawing.Size(100, 20)
        Me.txtFieldToUpdate.TabIndex = 17
        Me.txtFieldToUpdate.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(195, 173)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(114, 173)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dtOldDate
        '
        Me.dtOldDate.Enabled = False
        Me.dtOldDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtOldDate.Location = New System.Drawing.Point(195, 42)
        Me.dtOldDate.Name = "dtOldDate"
        Me.dtOldDate.Size = New System.Drawing.Size(100, 20)
        Me.dtOldDate.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Old MC Expires: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemID
        '
        Me.txtItemID.Enabled = False
        Me.txtItemID.Location = New System.Drawing.Point(195, 16)
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.Size = New System.Drawing.Size(100, 20)
        Me.txtItemID.TabIndex = 12
        '
        'dtNewDate
        '
        Me.dtNewDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtNewDate.Location = New System.Drawing.Point(195, 68)
        Me.dtNewDate.Name = "dtNewDate"
        Me.dtNewDate.Size = New System.Drawing.Size(100, 20)
        Me.dtNewDate.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(177, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "New MC Expires: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(47, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Item ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTableToUpdate
        '
        Me.txtTableToUpdate.Enabled = False
        Me.txtTableToUpdate.Location = New System.Drawing.Point(456, 12)
        Me.txtTableToUpdate.Name = "txtTableToUpdate"
        Me.txtTableToUpdate.Size = New System.Drawing.Size(100, 20)
        Me.txtTableToUpdate.TabIndex = 18
        Me.txtTableToUpdate.Visible = False
        '
        'txtAddSQLUpdate
        '
        Me.txtAddSQLUpdate.Enabled = False
        Me.txtAddSQLUpdate.Location = New System.Drawing.Point(456, 64)
        Me.txtAddSQLUpdate.Name = "txtAddSQLUpdate"
        Me.txtAddSQLUpdate.Size = New System.Drawing.Size(100, 20)
        Me.txtAddSQLUpdate.TabIndex = 19
        Me.txtAddSQLUpdate.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(174, 17)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Doc:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDoc
        '
        Me.cmbDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoc.FormattingEnabled = True
        Me.cmbDoc.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbDoc.Location = New System.Drawing.Point(193, 117)
        Me.cmbDoc.Name = "cmbDoc"
        Me.cmbDoc.Size = New System.Drawing.Size(102, 21)
        Me.cmbDoc.TabIndex = 21
        '
        'txtTableToUpdateDoc
        '
        Me.txtTableToUpdateDoc.Enabled = False
        Me.txtTableToUpdateDoc.Location = New System.Drawing.Point(456, 110)
        Me.txtTableToUpdateDoc.Name = "txtTableToUpdateDoc"
        Me.txtTableToUpdateDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtTableToUpdateDoc.TabIndex = 23
        Me.txtTableToUpdateDoc.Visible = False
        '
        'txtFieldToUpdateDoc
        '
        Me.txtFieldToUpdateDoc.Enabled = False
        Me.txtFieldToUpdateDoc.Location = New System.Drawing.Point(456, 136)
        Me.txtFieldToUpdateDoc.Name = "txtFieldToUpdateDoc"
        Me.txtFieldToUpdateDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtFieldToUpdateDoc.TabIndex = 22
        Me.txtFieldToUpdateDoc.Visible = False
        '
        'DocumentDateUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 208)
        Me.Controls.Add(Me.txtTableToUpdateDoc)
        Me.Controls.Add(Me.txtFieldToUpdateDoc)
        Me.Controls.Add(Me.cmbDoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAddSQLUpdate)
        Me.Controls.Add(Me.txtTableToUpdate)
        Me.Controls.Add(Me.txtFieldToUpdate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dtOldDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtItemID)
        Me.Controls.Add(Me.dtNewDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DocumentDateUpdate"
        Me.Text = "Document Date Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtFieldToUpdate As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents dtOldDate As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtItemID As TextBox
    Friend WithEvents dtNewDate As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtTableToUpdate As TextBox
    Friend WithEvents txtAddSQLUpdate As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbDoc As ComboBox
    Friend WithEvents txtTableToUpdateDoc As TextBox
    Friend WithEvents txtFieldToUpdateDoc As TextBox
End Class
