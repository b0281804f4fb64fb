<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriverEntry_Training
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.txtId = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtSpecific = New System.Windows.Forms.TextBox()
    Me.lblSpecific = New System.Windows.Forms.Label()
    Me.dtTraining = New System.Windows.Forms.DateTimePicker()
    Me.dtExpires = New System.Windows.Forms.DateTimePicker()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.chkExpires = New System.Windows.Forms.CheckBox()
    Me.txtNotes = New System.Windows.Forms.TextBox()
    Me.lblNotes = New System.Windows.Forms.Label()
    Me.gvTraining = New System.Windows.Forms.DataGridView()
    Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colTopicId = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colTopic = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colSpecific = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colExpires = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colLMSStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.IsLMS = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colEntered = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colEdited = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.grpItemInfo = New System.Windows.Forms.GroupBox()
    Me.txtLMSUrl = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.ddlLMSStatus = New GUI.HintedComboBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.btnNew = New GUI.PermissionButton()
    Me.btnDocs = New GUI.PermissionButton()
    Me.ddlTopic = New GUI.HintedComboBox()
    Me.btnDelete = New GUI.PermissionButton()
    Me.btnSave = New GUI.PermissionButton()
    Me.validator = New GUI.Validator()
    CType(Me.gvTraining, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpItemInfo.SuspendLayout()
    CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtId
    '
    Me.txtId.Enabled = False
    Me.txtId.Location = New System.Drawing.Point(90, 19)
    Me.txtId.Name = "txtId"
    Me.txtId.Size = New System.Drawing.Size(100, 20)
    Me.txtId.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(22, 22)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(62, 13)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Training ID:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(6, 48)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(78, 13)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "Training Topic:"
    '
    'txtSpecific
    '
    Me.txtSpecific.Location = New System.Drawing.Point(90, 72)
    Me.txtSpecific.MaxLength = 250
    Me.txtSpecific.Name = "txtSpecific"
    Me.txtSpecific.Size = New System.Drawing.Size(248, 20)
    Me.txtSpecific.TabIndex = 4
    '
    'lblSpecific
    '
    Me.lblSpecific.AutoSize = True
    Me.lblSpecific.Location = New System.Drawing.Point(6, 75)
    Me.lblSpecific.Name = "lblSpecific"
    Me.lblSpecific.Size = New System.Drawing.Size(78, 13)
    Me.lblSpecific.TabIndex = 5
    Me.lblSpecific.Text = "Specific Topic:"
    '
    'dtTraining
    '
    Me.dtTraining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dtTraining.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtTraining.Location = New System.Drawing.Point(653, 45)
    Me.dtTraining.Name = "dtTraining"
    Me.dtTraining.Size = New System.Drawing.Size(100, 20)
    Me.dtTraining.TabIndex = 6
    '
    'dtExpires
    '
    Me.dtExpires.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dtExpires.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtExpires.Location = New System.Drawing.Point(653, 72)
    Me.dtExpires.Name = "dtExpires"
    Me.dtExpires.Size = New System.Drawing.Size(100, 20)
    Me.dtExpires.TabIndex = 7
    '
    'Label4
    '
    Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(573, 48)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(74, 13)
    Me.Label4.TabIndex = 8
    Me.Label4.Text = "Training Date:"
    '
    'chkExpires
    '
    Me.chkExpires.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkExpires.AutoSize = True
    Me.chkExpires.Location = New System.Drawing.Point(546, 74)
    Me.chkExpires.Name = "chkExpires"
    Me.chkExpires.Size = New System.Drawing.Size(104, 17)
    Me.chkExpires.TabIndex = 9
    Me.chkExpires.Text = "Training Expires:"
    Me.chkExpires.UseVisualStyleBackColor = True
    '
    'txtNotes
    '
    Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtNotes.Location = New System.Drawing.Point(50, 98)
    Me.txtNotes.Multiline = True
    Me.txtNotes.Name = "txtNotes"
    Me.txtNotes.Size = New System.Drawing.Size(703, 74)
    Me.txtNotes.TabIndex = 10
    '
    'lblNotes
    '
    Me.lblNotes.AutoSize = True
    Me.lblNotes.Location = New System.Drawing.Point(6, 101)
    Me.lblNotes.Name = "lblNotes"
    Me.lblNotes.Size = New System.Drawing.Size(38, 13)
    Me.lblNotes.TabIndex = 11
    Me.lblNotes.Text = "Notes:"
    '
    'gvTraining
    '
    Me.gvTraining.AllowUserToAddRows = False
    Me.gvTraining.AllowUserToDeleteRows = False
    Me.gvTraining.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gvTraining.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.gvTraining.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colTopicId, Me.colTopic, Me.colSpecific, Me.colDate, Me.colExpires, Me.colNotes, Me.colLMSStatus, Me.IsLMS, Me.colEntered, Me.colEdited})
    Me.gvTraining.Location = New System.Drawing.Point(3, 216)
    Me.gvTraining.Name = "gvTraining"
    Me.gvTraining.ReadOnly = True
    Me.gvTraining.Size = New System.Drawing.Size(759, 173)
    Me.gvTraining.TabIndex = 14
    '
    'colId
    '
    Me.colId.HeaderText = "ID"
    Me.colId.Name = "colId"
    Me.colId.ReadOnly = True
    '
    'colTopicId
    '
    Me.colTopicId.HeaderText = "TopicId"
    Me.colTopicId.Name = "colTopicId"
    Me.colTopicId.ReadOnly = True
    Me.colTopicId.Visible = False
    '
    'colTopic
    '
    Me.colTopic.HeaderText = "Topic"
    Me.colTopic.Name = "colTopic"
    Me.colTopic.ReadOnly = True
    '
    'colSpecific
    '
    Me.colSpecific.HeaderText = "Specific"
    Me.colSpecific.Name = "colSpecific"
    Me.colSpecific.ReadOnly = True
    '
    'colDate
    '
    DataGridViewCellStyle1.Format = "d"
    DataGridViewCellStyle1.NullValue = Nothing
    Me.colDate.DefaultCellStyle = DataGridViewCellStyle1
    Me.colDate.HeaderText = "Date"
    Me.colDate.Name = "colDate"
    Me.colDate.ReadOnly = True
    '
    'colExpires
    '
    DataGridViewCellStyle2.Format = "d"
    Me.colExpires.DefaultCellStyle = DataGridViewCellStyle2
    Me.colExpires.HeaderText = "Expires"
    Me.colExpires.Name = "colExpires"
    Me.colExpires.ReadOnly = True
    '
    'colNotes
    '
    Me.colNotes.HeaderText = "Notes"
    Me.colNotes.Name = "colNotes"
    Me.colNotes.ReadOnly = True
    '
    'colLMSStatus
    '
    Me.colLMSStatus.HeaderText = "LMS Status"
    Me.colLMSStatus.Name = "colLMSStatus"
    Me.colLMSStatus.ReadOnly = True
    '
    'IsLMS
    '
    Me.IsLMS.HeaderText = "Is LMS"
    Me.IsLMS.Name = "IsLMS"
    Me.IsLMS.ReadOnly = True
    '
    'colEntered
    '
    Me.colEntered.HeaderText = "Entered"
    Me.colEntered.Name = "colEntered"
    Me.colEntered.ReadOnly = True
    '
    'colEdited
    '
    Me.colEdited.HeaderText = "Edited"
    Me.colEdited.Name = "colEdited"
    Me.colEdited.ReadOnly = True
    '
    'grpItemInfo
    '
    Me.grpItemInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpItemInfo.Controls.Add(Me.txtLMSUrl)
    Me.grpItemInfo.Controls.Add(Me.Label5)
    Me.grpItemInfo.Controls.Add(Me.ddlLMSStatus)
    Me.grpItemInfo.Controls.Add(Me.Label3)
    Me.grpItemInfo.Controls.Add(Me.btnNew)
    Me.grpItemInfo.Controls.Add(Me.btnDocs)
    Me.grpItemInfo.Controls.Add(Me.txtId)
    Me.grpItemInfo.Controls.Add(Me.ddlTopic)
    Me.grpItemInfo.Controls.Add(Me.btnDelete)
    Me.grpItemInfo.Controls.Add(Me.Label1)
    Me.grpItemInfo.Controls.Add(Me.btnSave)
    Me.grpItemInfo.Controls.Add(Me.Label2)
    Me.grpItemInfo.Controls.Add(Me.lblNotes)
    Me.grpItemInfo.Controls.Add(Me.txtSpecific)
    Me.grpItemInfo.Controls.Add(Me.txtNotes)
    Me.grpItemInfo.Controls.Add(Me.lblSpecific)
    Me.grpItemInfo.Controls.Add(Me.chkExpires)
    Me.grpItemInfo.Controls.Add(Me.dtTraining)
    Me.grpItemInfo.Controls.Add(Me.Label4)
    Me.grpItemInfo.Controls.Add(Me.dtExpires)
    Me.grpItemInfo.Location = New System.Drawing.Point(3, 3)
    Me.grpItemInfo.MaximumSize = New System.Drawing.Size(1024, 207)
    Me.grpItemInfo.MinimumSize = New System.Drawing.Size(599, 207)
    Me.grpItemInfo.Name = "grpItemInfo"
    Me.grpItemInfo.Size = New System.Drawing.Size(759, 207)
    Me.grpItemInfo.TabIndex = 15
    Me.grpItemInfo.TabStop = False
    Me.grpItemInfo.Text = "Training Item:"
    '
    'txtLMSUrl
    '
    Me.txtLMSUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtLMSUrl.Location = New System.Drawing.Point(97, 181)
    Me.txtLMSUrl.Name = "txtLMSUrl"
    Me.txtLMSUrl.ReadOnly = True
    Me.txtLMSUrl.Size = New System.Drawing.Size(332, 20)
    Me.txtLMSUrl.TabIndex = 27
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(7, 184)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(84, 13)
    Me.Label5.TabIndex = 26
    Me.Label5.Text = "LMS Invite Link:"
    '
    'ddlLMSStatus
    '
    Me.ddlLMSStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ddlLMSStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ddlLMSStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ddlLMSStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddlLMSStatus.FormattingEnabled = True
    Me.ddlLMSStatus.Items.AddRange(New Object() {"Not Started", "Not Complete", "Complete"})
    Me.ddlLMSStatus.Location = New System.Drawing.Point(653, 14)
    Me.ddlLMSStatus.Name = "ddlLMSStatus"
    Me.ddlLMSStatus.Size = New System.Drawing.Size(100, 21)
    Me.ddlLMSStatus.Strict = True
    Me.ddlLMSStatus.TabIndex = 24
    '
    'Label3
    '
    Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(541, 16)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(106, 13)
    Me.Label3.TabIndex = 25
    Me.Label3.Text = "LMS Training Status:"
    '
    'btnNew
    '
    Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnNew.HasPermission = True
    Me.btnNew.Location = New System.Drawing.Point(516, 178)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(75, 23)
    Me.btnNew.TabIndex = 21
    Me.btnNew.Text = "New"
    Me.btnNew.UseVisualStyleBackColor = True
    '
    'btnDocs
    '
    Me.btnDocs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDocs.HasPermission = True
    Me.btnDocs.Location = New System.Drawing.Point(678, 178)
    Me.btnDocs.Name = "btnDocs"
    Me.btnDocs.Size = New System.Drawing.Size(75, 23)
    Me.btnDocs.TabIndex = 23
    Me.btnDocs.Text = "Docs"
    Me.btnDocs.UseVisualStyleBackColor = True
    '
    'ddlTopic
    '
    Me.ddlTopic.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ddlTopic.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ddlTopic.FormattingEnabled = True
    Me.ddlTopic.Location = New System.Drawing.Point(90, 45)
    Me.ddlTopic.Name = "ddlTopic"
    Me.ddlTopic.Size = New System.Drawing.Size(248, 21)
    Me.ddlTopic.Strict = True
    Me.ddlTopic.TabIndex = 1
    '
    'btnDelete
    '
    Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDelete.HasPermission = True
    Me.btnDelete.Location = New System.Drawing.Point(597, 178)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(75, 23)
    Me.btnDelete.TabIndex = 22
    Me.btnDelete.Text = "Delete"
    Me.btnDelete.UseVisualStyleBackColor = True
    '
    'btnSave
    '
    Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSave.HasPermission = True
    Me.btnSave.Location = New System.Drawing.Point(435, 178)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(75, 23)
    Me.btnSave.TabIndex = 20
    Me.btnSave.Text = "Save"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'validator
    '
    Me.validator.ContainerControl = Me
    Me.validator.Enabled = True
    '
    'DriverEntry_Training
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.grpItemInfo)
    Me.Controls.Add(Me.gvTraining)
    Me.Name = "DriverEntry_Training"
    Me.Size = New System.Drawing.Size(765, 392)
    CType(Me.gvTraining, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpItemInfo.ResumeLayout(False)
    Me.grpItemInfo.PerformLayout()
    CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ddlTopic As GUI.HintedComboBox
  Friend WithEvents txtId As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtSpecific As System.Windows.Forms.TextBox
  Friend WithEvents lblSpecific As System.Windows.Forms.Label
  Friend WithEvents dtTraining As System.Windows.Forms.DateTimePicker
  Friend WithEvents dtExpires As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
  Friend WithEvents txtNotes As System.Windows.Forms.TextBox
  Friend WithEvents lblNotes As System.Windows.Forms.Label
  Friend WithEvents btnSave As GUI.PermissionButton
  Friend WithEvents gvTraining As System.Windows.Forms.DataGridView
  Friend WithEvents grpItemInfo As System.Windows.Forms.GroupBox
  Friend WithEvents btnDocs As GUI.PermissionButton
  Friend WithEvents btnDelete As GUI.PermissionButton
  Friend WithEvents btnNew As GUI.PermissionButton
  Friend WithEvents validator As GUI.Validator
  Friend WithEvents ddlLMSStatus As GUI.HintedComboBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtLMSUrl As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents colId As DataGridViewTextBoxColumn
  Friend WithEvents colTopicId As DataGridViewTextBoxColumn
  Friend WithEvents colTopic As DataGridViewTextBoxColumn
  Friend WithEvents colSpecific As DataGridViewTextBoxColumn
  Friend WithEvents colDate As DataGridViewTextBoxColumn
  Friend WithEvents colExpires As DataGridViewTextBoxColumn
  Friend WithEvents colNotes As DataGridViewTextBoxColumn
  Friend WithEvents colLMSStatus As DataGridViewTextBoxColumn
  Friend WithEvents IsLMS As DataGridViewTextBoxColumn
  Friend WithEvents colEntered As DataGridViewTextBoxColumn
  Friend WithEvents colEdited As DataGridViewTextBoxColumn
End Class
