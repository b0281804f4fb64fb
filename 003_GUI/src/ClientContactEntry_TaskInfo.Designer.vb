<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactEntry_TaskInfo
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
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientContactEntry_TaskInfo))
        Me.chkComplete = New System.Windows.Forms.CheckBox()
        Me.txtNotes = New GUI.SpellCheckTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.gvTasks = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComplete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTask = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaskId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItemId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInvoice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMvrState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMVRStateType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkPai = New System.Windows.Forms.CheckBox()
        Me.dtPaiDue = New System.Windows.Forms.DateTimePicker()
        Me.dtMcExpire = New System.Windows.Forms.DateTimePicker()
        Me.dtMcMvrExpire = New System.Windows.Forms.DateTimePicker()
        Me.dtMvrExpire = New System.Windows.Forms.DateTimePicker()
        Me.chkMedicalCard = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddlState = New GUI.HintedComboBox()
        Me.txtPriceOverride = New GUI.NumericTextbox()
        Me.ddlItem = New GUI.HintedComboBox()
        Me.ddlCategory = New GUI.HintedComboBox()
        Me.txtQty = New GUI.NumericTextbox()
        Me.ddlTasks = New GUI.HintedComboBox()
        Me.validator = New GUI.Validator()
        Me.reminder = New GUI.Reminder()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMVRType = New System.Windows.Forms.TextBox()
        CType(Me.gvTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkComplete
        '
        Me.chkComplete.AutoSize = True
        Me.chkComplete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkComplete.Location = New System.Drawing.Point(27, 116)
        Me.chkComplete.Name = "chkComplete"
        Me.chkComplete.Size = New System.Drawing.Size(73, 17)
        Me.chkComplete.TabIndex = 5
        Me.chkComplete.Text = "Complete:"
        Me.chkComplete.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(86, 224)
        Me.txtNotes.MaxLength = 32767
        Me.txtNotes.MultiLine = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(764, 74)
        Me.txtNotes.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Invoice Task:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Qty:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Category:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Item:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Invoice Notes:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 316)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Price Override:"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(615, 310)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 15
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(696, 310)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 16
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(777, 310)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'gvTasks
        '
        Me.gvTasks.AllowUserToAddRows = False
        Me.gvTasks.AllowUserToDeleteRows = False
        Me.gvTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvTasks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colComplete, Me.colTask, Me.colTaskId, Me.colQty, Me.colCategory, Me.colItem, Me.colItemId, Me.colNotes, Me.colInvoice, Me.colPrice, Me.colMvrState, Me.colMVRStateType})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvTasks.DefaultCellStyle = DataGridViewCellStyle5
        Me.gvTasks.Location = New System.Drawing.Point(3, 339)
        Me.gvTasks.Name = "gvTasks"
        Me.gvTasks.ReadOnly = True
        Me.gvTasks.Size = New System.Drawing.Size(847, 148)
        Me.gvTasks.TabIndex = 19
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Visible = False
        '
        'colComplete
        '
        Me.colComplete.HeaderText = "Complete"
        Me.colComplete.Name = "colComplete"
        Me.colComplete.ReadOnly = True
        '
        'colTask
        '
        Me.colTask.HeaderText = "Task"
        Me.colTask.Name = "colTask"
        Me.colTask.ReadOnly = True
        Me.colTask.Width = 600
        '
        'colTaskId
        '
        Me.colTaskId.HeaderText = "Task Id"
        Me.colTaskId.Name = "colTaskId"
        Me.colTaskId.ReadOnly = True
        Me.colTaskId.Visible = False
        '
        'colQty
        '
        Me.colQty.HeaderText = "Qty"
        Me.colQty.Name = "colQty"
        Me.colQty.ReadOnly = True
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        '
        'colItem
        '
        Me.colItem.HeaderText = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.ReadOnly = True
        '
        'colItemId
        '
        Me.colItemId.HeaderText = "ItemId"
        Me.colItemId.Name = "colItemId"
        Me.colItemId.ReadOnly = True
        Me.colItemId.Visible = False
        '
        'colNotes
        '
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        Me.colNotes.ReadOnly = True
        '
        'colInvoice
        '
        Me.colInvoice.HeaderText = "Invoice"
        Me.colInvoice.Name = "colInvoice"
        Me.colInvoice.ReadOnly = True
        '
        'colPrice
        '
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle6
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        '
        'colMvrState
        '
        Me.colMvrState.HeaderText = "MVR State"
        Me.colMvrState.Name = "colMvrState"
        Me.colMvrState.ReadOnly = True
        '
        'colMVRStateType
        '
        Me.colMVRStateType.HeaderText = "MVR Type"
        Me.colMVRStateType.Name = "colMVRStateType"
        Me.colMVRStateType.ReadOnly = True
        '
        'chkPai
        '
        Me.chkPai.AutoSize = True
        Me.chkPai.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPai.Enabled = False
        Me.chkPai.Location = New System.Drawing.Point(20, 141)
        Me.chkPai.Name = "chkPai"
        Me.chkPai.Size = New System.Drawing.Size(80, 17)
        Me.chkPai.TabIndex = 7
        Me.chkPai.Text = "Docs - PAI:"
        Me.chkPai.UseVisualStyleBackColor = True
        '
        'dtPaiDue
        '
        Me.dtPaiDue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtPaiDue.Enabled = False
        Me.dtPaiDue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPaiDue.Location = New System.Drawing.Point(731, 110)
        Me.dtPaiDue.Name = "dtPaiDue"
        Me.dtPaiDue.Size = New System.Drawing.Size(100, 20)
        Me.dtPaiDue.TabIndex = 8
        '
        'dtMcExpire
        '
        Me.dtMcExpire.Enabled = False
        Me.dtMcExpire.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMcExpire.Location = New System.Drawing.Point(86, 165)
        Me.dtMcExpire.Name = "dtMcExpire"
        Me.dtMcExpire.Size = New System.Drawing.Size(100, 20)
        Me.dtMcExpire.TabIndex = 9
        '
        'dtMcMvrExpire
        '
        Me.dtMcMvrExpire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtMcMvrExpire.Enabled = False
        Me.dtMcMvrExpire.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMcMvrExpire.Location = New System.Drawing.Point(731, 136)
        Me.dtMcMvrExpire.Name = "dtMcMvrExpire"
        Me.dtMcMvrExpire.Size = New System.Drawing.Size(100, 20)
        Me.dtMcMvrExpire.TabIndex = 10
        '
        'dtMvrExpire
        '
        Me.dtMvrExpire.Enabled = False
        Me.dtMvrExpire.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMvrExpire.Location = New System.Drawing.Point(86, 191)
        Me.dtMvrExpire.Name = "dtMvrExpire"
        Me.dtMvrExpire.Size = New System.Drawing.Size(100, 20)
        Me.dtMvrExpire.TabIndex = 11
        '
        'chkMedicalCard
        '
        Me.chkMedicalCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMedicalCard.AutoSize = True
        Me.chkMedicalCard.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMedicalCard.Enabled = False
        Me.chkMedicalCard.Location = New System.Drawing.Point(615, 87)
        Me.chkMedicalCard.Name = "chkMedicalCard"
        Me.chkMedicalCard.Size = New System.Drawing.Size(130, 17)
        Me.chkMedicalCard.TabIndex = 6
        Me.chkMedicalCard.Text = "Copy of Medical Card:"
        Me.chkMedicalCard.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(675, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "PAI Due:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "MC Expire:"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(640, 139)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "MC MVR Expire:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 194)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "MVR Expire:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(673, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "DL State:"
        '
        'ddlState
        '
        Me.ddlState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlState.Enabled = False
        Me.ddlState.FormattingEnabled = True
        Me.ddlState.Location = New System.Drawing.Point(731, 162)
        Me.ddlState.Name = "ddlState"
        Me.ddlState.Size = New System.Drawing.Size(121, 21)
        Me.ddlState.Strict = True
        Me.ddlState.TabIndex = 12
        '
        'txtPriceOverride
        '
        Me.txtPriceOverride.allowDecimals = True
        Me.txtPriceOverride.Location = New System.Drawing.Point(86, 313)
        Me.txtPriceOverride.Name = "txtPriceOverride"
        Me.txtPriceOverride.paddedLength = 0
        Me.txtPriceOverride.Size = New System.Drawing.Size(100, 20)
        Me.txtPriceOverride.TabIndex = 14
        '
        'ddlItem
        '
        Me.ddlItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlItem.FormattingEnabled = True
        Me.ddlItem.Location = New System.Drawing.Point(86, 83)
        Me.ddlItem.Name = "ddlItem"
        Me.ddlItem.Size = New System.Drawing.Size(248, 21)
        Me.ddlItem.Strict = True
        Me.ddlItem.TabIndex = 4
        '
        'ddlCategory
        '
        Me.ddlCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCategory.FormattingEnabled = True
        Me.ddlCategory.Items.AddRange(New Object() {"", "Accident", "Driver", "Drug & Alcohol Test", "Issue", "Registration Document", "Roadside Inspection", "Safety Score", "Vehicle"})
        Me.ddlCategory.Location = New System.Drawing.Point(86, 56)
        Me.ddlCategory.Name = "ddlCategory"
        Me.ddlCategory.Size = New System.Drawing.Size(248, 21)
        Me.ddlCategory.Strict = True
        Me.ddlCategory.TabIndex = 3
        '
        'txtQty
        '
        Me.txtQty.allowDecimals = True
        Me.txtQty.Location = New System.Drawing.Point(86, 30)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.paddedLength = 0
        Me.txtQty.Size = New System.Drawing.Size(100, 20)
        Me.txtQty.TabIndex = 1
        '
        'ddlTasks
        '
        Me.ddlTasks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlTasks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlTasks.FormattingEnabled = True
        Me.ddlTasks.Location = New System.Drawing.Point(86, 3)
        Me.ddlTasks.Name = "ddlTasks"
        Me.ddlTasks.Size = New System.Drawing.Size(764, 21)
        Me.ddlTasks.Strict = True
        Me.ddlTasks.TabIndex = 0
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'reminder
        '
        Me.reminder.ContainerControl = Me
        Me.reminder.Icon = CType(resources.GetObject("reminder.Icon"), System.Drawing.Icon)
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(664, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "MVR Type:"
        '
        'txtMVRType
        '
        Me.txtMVRType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMVRType.Location = New System.Drawing.Point(733, 191)
        Me.txtMVRType.Name = "txtMVRType"
        Me.txtMVRType.Size = New System.Drawing.Size(97, 20)
        Me.txtMVRType.TabIndex = 34
        '
        'ClientContactEntry_TaskInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.txtMVRType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chkMedicalCard)
        Me.Controls.Add(Me.ddlState)
        Me.Controls.Add(Me.dtMvrExpire)
        Me.Controls.Add(Me.dtMcMvrExpire)
        Me.Controls.Add(Me.dtMcExpire)
        Me.Controls.Add(Me.dtPaiDue)
        Me.Controls.Add(Me.chkPai)
        Me.Controls.Add(Me.gvTasks)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPriceOverride)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.chkComplete)
        Me.Controls.Add(Me.ddlItem)
        Me.Controls.Add(Me.ddlCategory)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.ddlTasks)
        Me.Name = "ClientContactEntry_TaskInfo"
        Me.Size = New System.Drawing.Size(853, 490)
        CType(Me.gvTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reminder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlTasks As GUI.HintedComboBox
    Friend WithEvents txtQty As GUI.NumericTextbox
    Friend WithEvents ddlCategory As GUI.HintedComboBox
    Friend WithEvents ddlItem As GUI.HintedComboBox
    Friend WithEvents chkComplete As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As SpellCheckTextBox
    Friend WithEvents txtPriceOverride As NumericTextbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents gvTasks As System.Windows.Forms.DataGridView
    Friend WithEvents chkPai As System.Windows.Forms.CheckBox
    Friend WithEvents dtPaiDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtMcExpire As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtMcMvrExpire As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtMvrExpire As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddlState As HintedComboBox
    Friend WithEvents chkMedicalCard As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents validator As Validator
    Friend WithEvents reminder As Reminder
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colComplete As DataGridViewCheckBoxColumn
    Friend WithEvents colTask As DataGridViewTextBoxColumn
    Friend WithEvents colTaskId As DataGridViewTextBoxColumn
    Friend WithEvents colQty As DataGridViewTextBoxColumn
    Friend WithEvents colCategory As DataGridViewTextBoxColumn
    Friend WithEvents colItem As DataGridViewTextBoxColumn
    Friend WithEvents colItemId As DataGridViewTextBoxColumn
    Friend WithEvents colNotes As DataGridViewTextBoxColumn
    Friend WithEvents colInvoice As DataGridViewTextBoxColumn
    Friend WithEvents colPrice As DataGridViewTextBoxColumn
    Friend WithEvents colMvrState As DataGridViewTextBoxColumn
    Friend WithEvents colMVRStateType As DataGridViewTextBoxColumn
    Friend WithEvents txtMVRType As TextBox
    Friend WithEvents Label3 As Label
End Class
