<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactTypeEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientContactTypeEntry))
        Me.group = New System.Windows.Forms.GroupBox
        Me.lblTaskType = New System.Windows.Forms.Label
        Me.ddlMileageTaskType = New GUI.HintedComboBox
        Me.chkBillableMileage = New System.Windows.Forms.CheckBox
        Me.chkComplianceCheck = New System.Windows.Forms.CheckBox
        Me.lblEdited = New System.Windows.Forms.Label
        Me.lblEntered = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEdited = New System.Windows.Forms.TextBox
        Me.txtEntered = New System.Windows.Forms.TextBox
        Me.chkQuickMVR = New System.Windows.Forms.CheckBox
        Me.chkQuickPhone = New System.Windows.Forms.CheckBox
        Me.chkQuickEmail = New System.Windows.Forms.CheckBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtId = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.ddlType = New GUI.HintedComboBox
        Me.validator = New GUI.Validator()
        Me.group.SuspendLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'group
        '
        Me.group.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.group.Controls.Add(Me.lblTaskType)
        Me.group.Controls.Add(Me.ddlMileageTaskType)
        Me.group.Controls.Add(Me.chkBillableMileage)
        Me.group.Controls.Add(Me.chkComplianceCheck)
        Me.group.Controls.Add(Me.lblEdited)
        Me.group.Controls.Add(Me.lblEntered)
        Me.group.Controls.Add(Me.Label4)
        Me.group.Controls.Add(Me.Label3)
        Me.group.Controls.Add(Me.Label2)
        Me.group.Controls.Add(Me.txtEdited)
        Me.group.Controls.Add(Me.txtEntered)
        Me.group.Controls.Add(Me.chkQuickMVR)
        Me.group.Controls.Add(Me.chkQuickPhone)
        Me.group.Controls.Add(Me.chkQuickEmail)
        Me.group.Controls.Add(Me.txtDescription)
        Me.group.Controls.Add(Me.txtName)
        Me.group.Controls.Add(Me.txtId)
        Me.group.Location = New System.Drawing.Point(12, 39)
        Me.group.Name = "group"
        Me.group.Size = New System.Drawing.Size(329, 344)
        Me.group.TabIndex = 1
        Me.group.TabStop = False
        '
        'lblTaskType
        '
        Me.lblTaskType.AutoSize = True
        Me.lblTaskType.Enabled = False
        Me.lblTaskType.Location = New System.Drawing.Point(72, 269)
        Me.lblTaskType.Name = "lblTaskType"
        Me.lblTaskType.Size = New System.Drawing.Size(61, 13)
        Me.lblTaskType.TabIndex = 15
        Me.lblTaskType.Text = "Task Type:"
        '
        'ddlMileageTaskType
        '
        Me.ddlMileageTaskType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlMileageTaskType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlMileageTaskType.Enabled = False
        Me.ddlMileageTaskType.FormattingEnabled = True
        Me.ddlMileageTaskType.Location = New System.Drawing.Point(139, 266)
        Me.ddlMileageTaskType.Name = "ddlMileageTaskType"
        Me.ddlMileageTaskType.Size = New System.Drawing.Size(184, 21)
        Me.ddlMileageTaskType.Strict = True
        Me.ddlMileageTaskType.TabIndex = 14
        '
        'chkBillableMileage
        '
        Me.chkBillableMileage.AutoSize = True
        Me.chkBillableMileage.Location = New System.Drawing.Point(56, 243)
        Me.chkBillableMileage.Name = "chkBillableMileage"
        Me.chkBillableMileage.Size = New System.Drawing.Size(99, 17)
        Me.chkBillableMileage.TabIndex = 13
        Me.chkBillableMileage.Text = "Billable Mileage"
        Me.chkBillableMileage.UseVisualStyleBackColor = True
        '
        'chkComplianceCheck
        '
        Me.chkComplianceCheck.AutoSize = True
        Me.chkComplianceCheck.Location = New System.Drawing.Point(56, 220)
        Me.chkComplianceCheck.Name = "chkComplianceCheck"
        Me.chkComplianceCheck.Size = New System.Drawing.Size(260, 17)
        Me.chkComplianceCheck.TabIndex = 7
        Me.chkComplianceCheck.Text = "Quick Monthly/Quarterly Compliance Check Task"
        Me.chkComplianceCheck.UseVisualStyleBackColor = True
        '
        'lblEdited
        '
        Me.lblEdited.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEdited.AutoSize = True
        Me.lblEdited.Location = New System.Drawing.Point(29, 321)
        Me.lblEdited.Name = "lblEdited"
        Me.lblEdited.Size = New System.Drawing.Size(40, 13)
        Me.lblEdited.TabIndex = 12
        Me.lblEdited.Text = "Edited:"
        '
        'lblEntered
        '
        Me.lblEntered.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEntered.AutoSize = True
        Me.lblEntered.Location = New System.Drawing.Point(23, 295)
        Me.lblEntered.Name = "lblEntered"
        Me.lblEntered.Size = New System.Drawing.Size(47, 13)
        Me.lblEntered.TabIndex = 11
        Me.lblEntered.Text = "Entered:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Description:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "ID:"
        '
        'txtEdited
        '
        Me.txtEdited.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEdited.Enabled = False
        Me.txtEdited.Location = New System.Drawing.Point(75, 318)
        Me.txtEdited.Name = "txtEdited"
        Me.txtEdited.Size = New System.Drawing.Size(248, 20)
        Me.txtEdited.TabIndex = 8
        '
        'txtEntered
        '
        Me.txtEntered.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEntered.Enabled = False
        Me.txtEntered.Location = New System.Drawing.Point(75, 292)
        Me.txtEntered.Name = "txtEntered"
        Me.txtEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtEntered.TabIndex = 7
        '
        'chkQuickMVR
        '
        Me.chkQuickMVR.AutoSize = True
        Me.chkQuickMVR.Location = New System.Drawing.Point(56, 197)
        Me.chkQuickMVR.Name = "chkQuickMVR"
        Me.chkQuickMVR.Size = New System.Drawing.Size(108, 17)
        Me.chkQuickMVR.TabIndex = 5
        Me.chkQuickMVR.Text = "Quick MVR Task"
        Me.chkQuickMVR.UseVisualStyleBackColor = True
        '
        'chkQuickPhone
        '
        Me.chkQuickPhone.AutoSize = True
        Me.chkQuickPhone.Location = New System.Drawing.Point(56, 174)
        Me.chkQuickPhone.Name = "chkQuickPhone"
        Me.chkQuickPhone.Size = New System.Drawing.Size(115, 17)
        Me.chkQuickPhone.TabIndex = 4
        Me.chkQuickPhone.Text = "Quick Phone Task"
        Me.chkQuickPhone.UseVisualStyleBackColor = True
        '
        'chkQuickEmail
        '
        Me.chkQuickEmail.AutoSize = True
        Me.chkQuickEmail.Location = New System.Drawing.Point(56, 151)
        Me.chkQuickEmail.Name = "chkQuickEmail"
        Me.chkQuickEmail.Size = New System.Drawing.Size(109, 17)
        Me.chkQuickEmail.TabIndex = 3
        Me.chkQuickEmail.Text = "Quick Email Task"
        Me.chkQuickEmail.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(75, 71)
        Me.txtDescription.MaxLength = 200
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(248, 74)
        Me.txtDescription.TabIndex = 2
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(75, 45)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(248, 20)
        Me.txtName.TabIndex = 1
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(75, 19)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select:"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(21, 401)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(104, 401)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(185, 401)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(266, 401)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'ddlType
        '
        Me.ddlType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlType.FormattingEnabled = True
        Me.ddlType.Location = New System.Drawing.Point(59, 12)
        Me.ddlType.Name = "ddlType"
        Me.ddlType.Size = New System.Drawing.Size(248, 21)
        Me.ddlType.Strict = True
        Me.ddlType.TabIndex = 0
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        '
        'ClientContactTypeEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(353, 436)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.group)
        Me.Controls.Add(Me.ddlType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(369, 475)
        Me.Name = "ClientContactTypeEntry"
        Me.Text = "Client Contact Type Entry/Edit"
        Me.group.ResumeLayout(False)
        Me.group.PerformLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlType As GUI.HintedComboBox
    Friend WithEvents group As System.Windows.Forms.GroupBox
    Friend WithEvents lblEdited As System.Windows.Forms.Label
    Friend WithEvents lblEntered As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEdited As System.Windows.Forms.TextBox
    Friend WithEvents txtEntered As System.Windows.Forms.TextBox
    Friend WithEvents chkQuickMVR As System.Windows.Forms.CheckBox
    Friend WithEvents chkQuickPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkQuickEmail As System.Windows.Forms.CheckBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents validator As GUI.Validator
    Friend WithEvents chkComplianceCheck As System.Windows.Forms.CheckBox
    Friend WithEvents chkBillableMileage As CheckBox
    Friend WithEvents ddlMileageTaskType As HintedComboBox
    Friend WithEvents lblTaskType As Label
End Class
