Partial Class ProspectEntry_ProspectInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(ProspectEntry_ProspectInfo))
        Me.txtOwnerAddress = New System.Windows.Forms.TextBox()
        Me.colEdited = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEntered = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTravel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOvernight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLoad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpecialist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTravelTotal = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.colSpecialistId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtOvernightTotal = New System.Windows.Forms.TextBox()
        Me.txtLoadTotal = New System.Windows.Forms.TextBox()
        Me.btnUpdateLoad = New System.Windows.Forms.Button()
        Me.grpLoad = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTravelMinutes = New NumericTextbox()
        Me.txtTravelHours = New NumericTextbox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtLoadMinutes = New NumericTextbox()
        Me.txtLoadHours = New NumericTextbox()
        Me.gvLoad = New System.Windows.Forms.DataGridView()
        Me.btnDeleteLoad = New System.Windows.Forms.Button()
        Me.btnNewLoad = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtOvernight = New NumericTextbox()
        Me.ddlSpecialist = New HintedComboBox()
        Me.dtAction = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtOwnerName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtEdited = New System.Windows.Forms.TextBox()
        Me.txtEntered = New System.Windows.Forms.TextBox()
        Me.lblAssignedTo = New System.Windows.Forms.Label()
        Me.lblActionDate = New System.Windows.Forms.Label()
        Me.lblNextAction = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtComplianceEmail = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ddlOwnerPhone3 = New HintedComboBox()
        Me.ddlOwnerPhone2 = New HintedComboBox()
        Me.ddlOwnerPhone1 = New HintedComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtOwnerTitle = New System.Windows.Forms.TextBox()
        Me.txtOwnerPhone1 = New OptionallyMaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtOwnerPhone2 = New OptionallyMaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtOwnerFax = New OptionallyMaskedTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtOwnerEmail = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtOwnerCity = New System.Windows.Forms.TextBox()
        Me.ddlOwnerState = New HintedComboBox()
        Me.txtOwnerZip = New System.Windows.Forms.MaskedTextBox()
        Me.txtComplianceName = New System.Windows.Forms.TextBox()
        Me.txtComplianceCity = New System.Windows.Forms.TextBox()
        Me.txtComplianceZip = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtComplianceAddress = New System.Windows.Forms.TextBox()
        Me.ddlCompliancePhone3 = New HintedComboBox()
        Me.lblComplianceStateZip = New System.Windows.Forms.Label()
        Me.lblComplianceCity = New System.Windows.Forms.Label()
        Me.ddlCompliancePhone2 = New HintedComboBox()
        Me.ddlComplianceState = New HintedComboBox()
        Me.ddlCompliancePhone1 = New HintedComboBox()
        Me.lblCompliancePhone1 = New System.Windows.Forms.Label()
        Me.txtCompliancePhone1 = New OptionallyMaskedTextBox()
        Me.txtCompliancePhone2 = New OptionallyMaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtComplianceFax = New OptionallyMaskedTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtComplianceTitle = New System.Windows.Forms.TextBox()
        Me.lblComplianceName = New System.Windows.Forms.Label()
        Me.lblComplianceEmail = New System.Windows.Forms.Label()
        Me.lblTrailers = New System.Windows.Forms.Label()
        Me.lblNonCdlPowerUnits = New System.Windows.Forms.Label()
        Me.lblCdlPowerUnits = New System.Windows.Forms.Label()
        Me.lblNonCdlDrivers = New System.Windows.Forms.Label()
        Me.lblCdlDrivers = New System.Windows.Forms.Label()
        Me.lblClientType = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblPhone3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkTimeSheetsRequired = New System.Windows.Forms.CheckBox()
        Me.chkLogsRequired = New System.Windows.Forms.CheckBox()
        Me.chkTanker = New System.Windows.Forms.CheckBox()
        Me.chkPassengerCarrier = New System.Windows.Forms.CheckBox()
        Me.chkHazmat = New System.Windows.Forms.CheckBox()
        Me.chkIftaApplicable = New System.Windows.Forms.CheckBox()
        Me.txtMcNumber = New System.Windows.Forms.TextBox()
        Me.txtDotNumber = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtBillingZip = New System.Windows.Forms.MaskedTextBox()
        Me.txtBillingCity = New System.Windows.Forms.TextBox()
        Me.txtBillingAddress2 = New System.Windows.Forms.TextBox()
        Me.txtBillingAddress1 = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.txtDbaName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblDefaults = New System.Windows.Forms.Label()
        Me.lblConvertDefaults = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ctlOperationClassification = New OperationClassificationControl()
        Me.ddlCarrierOperation = New HintedComboBox()
        Me.txtEin = New NumericTextbox()
        Me.ddlSafetyRating = New HintedComboBox()
        Me.btnGenerate = New PermissionButton()
        Me.ctlCommodityHauled = New CommodityHauledControl()
        Me.ddlPhone3 = New HintedComboBox()
        Me.ddlPhone2 = New HintedComboBox()
        Me.ddlPhone1 = New HintedComboBox()
        Me.btnConvert = New PermissionButton()
        Me.ddlNextAction = New HintedComboBox()
        Me.ddlStatus = New HintedComboBox()
        Me.txtTrailers = New NumericTextbox()
        Me.txtNonCdlPowerUnits = New NumericTextbox()
        Me.txtCdlPowerUnits = New NumericTextbox()
        Me.txtNonCdlDrivers = New NumericTextbox()
        Me.txtCdlDrivers = New NumericTextbox()
        Me.ddlClientType = New HintedComboBox()
        Me.ddlCarrierType = New HintedComboBox()
        Me.ddlBillingState = New HintedComboBox()
        Me.ddlAssignedTo = New HintedComboBox()
        Me.txtFax = New OptionallyMaskedTextBox()
        Me.txtPhone2 = New OptionallyMaskedTextBox()
        Me.txtPhone1 = New OptionallyMaskedTextBox()
        Me.valLoad = New Validator()
        Me.validator = New Validator()
        Me.btnScheduleNextAction = New System.Windows.Forms.Button()
        Me.chkHouseholdGoods = New System.Windows.Forms.CheckBox()
        Me.btnServiceItems = New System.Windows.Forms.Button()
        Me.grpLoad.SuspendLayout()
        CType(Me.gvLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.valLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtOwnerAddress
        '
        Me.txtOwnerAddress.Location = New System.Drawing.Point(67, 176)
        Me.txtOwnerAddress.Name = "txtOwnerAddress"
        Me.txtOwnerAddress.Size = New System.Drawing.Size(248, 20)
        Me.txtOwnerAddress.TabIndex = 43
        '
        'colEdited
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colEdited.DefaultCellStyle = DataGridViewCellStyle1
        Me.colEdited.HeaderText = "Edited"
        Me.colEdited.Name = "colEdited"
        Me.colEdited.ReadOnly = True
        '
        'colEntered
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colEntered.DefaultCellStyle = DataGridViewCellStyle2
        Me.colEntered.HeaderText = "Entered"
        Me.colEntered.Name = "colEntered"
        Me.colEntered.ReadOnly = True
        '
        'colTravel
        '
        Me.colTravel.HeaderText = "Travel Time"
        Me.colTravel.Name = "colTravel"
        Me.colTravel.ReadOnly = True
        '
        'colOvernight
        '
        Me.colOvernight.HeaderText = "Overnight"
        Me.colOvernight.Name = "colOvernight"
        Me.colOvernight.ReadOnly = True
        '
        'colLoad
        '
        Me.colLoad.HeaderText = "Load"
        Me.colLoad.Name = "colLoad"
        Me.colLoad.ReadOnly = True
        '
        'colSpecialist
        '
        Me.colSpecialist.HeaderText = "Specialist"
        Me.colSpecialist.Name = "colSpecialist"
        Me.colSpecialist.ReadOnly = True
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(193, 649)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Travel Time Total:"
        '
        'txtTravelTotal
        '
        Me.txtTravelTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTravelTotal.Enabled = False
        Me.txtTravelTotal.Location = New System.Drawing.Point(289, 646)
        Me.txtTravelTotal.Name = "txtTravelTotal"
        Me.txtTravelTotal.Size = New System.Drawing.Size(75, 20)
        Me.txtTravelTotal.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Travel Time:"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(205, 623)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 13)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "Overnight Total:"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(54, 623)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(61, 13)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "Load Total:"
        '
        'colSpecialistId
        '
        Me.colSpecialistId.HeaderText = "Specialist ID"
        Me.colSpecialistId.Name = "colSpecialistId"
        Me.colSpecialistId.ReadOnly = True
        Me.colSpecialistId.Visible = False
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Visible = False
        '
        'txtOvernightTotal
        '
        Me.txtOvernightTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOvernightTotal.Enabled = False
        Me.txtOvernightTotal.Location = New System.Drawing.Point(289, 620)
        Me.txtOvernightTotal.Name = "txtOvernightTotal"
        Me.txtOvernightTotal.Size = New System.Drawing.Size(75, 20)
        Me.txtOvernightTotal.TabIndex = 11
        '
        'txtLoadTotal
        '
        Me.txtLoadTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLoadTotal.Enabled = False
        Me.txtLoadTotal.Location = New System.Drawing.Point(118, 620)
        Me.txtLoadTotal.Name = "txtLoadTotal"
        Me.txtLoadTotal.Size = New System.Drawing.Size(75, 20)
        Me.txtLoadTotal.TabIndex = 10
        '
        'btnUpdateLoad
        '
        Me.btnUpdateLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateLoad.Location = New System.Drawing.Point(202, 69)
        Me.btnUpdateLoad.Name = "btnUpdateLoad"
        Me.btnUpdateLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnUpdateLoad.TabIndex = 6
        Me.btnUpdateLoad.Text = "Update"
        Me.btnUpdateLoad.UseVisualStyleBackColor = True
        '
        'grpLoad
        '
        Me.grpLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLoad.Controls.Add(Me.Label9)
        Me.grpLoad.Controls.Add(Me.txtTravelMinutes)
        Me.grpLoad.Controls.Add(Me.txtTravelHours)
        Me.grpLoad.Controls.Add(Me.Label49)
        Me.grpLoad.Controls.Add(Me.txtLoadMinutes)
        Me.grpLoad.Controls.Add(Me.txtLoadHours)
        Me.grpLoad.Controls.Add(Me.Label17)
        Me.grpLoad.Controls.Add(Me.txtTravelTotal)
        Me.grpLoad.Controls.Add(Me.Label16)
        Me.grpLoad.Controls.Add(Me.Label39)
        Me.grpLoad.Controls.Add(Me.Label38)
        Me.grpLoad.Controls.Add(Me.txtOvernightTotal)
        Me.grpLoad.Controls.Add(Me.txtLoadTotal)
        Me.grpLoad.Controls.Add(Me.gvLoad)
        Me.grpLoad.Controls.Add(Me.btnDeleteLoad)
        Me.grpLoad.Controls.Add(Me.btnNewLoad)
        Me.grpLoad.Controls.Add(Me.btnUpdateLoad)
        Me.grpLoad.Controls.Add(Me.Label37)
        Me.grpLoad.Controls.Add(Me.Label36)
        Me.grpLoad.Controls.Add(Me.Label35)
        Me.grpLoad.Controls.Add(Me.txtOvernight)
        Me.grpLoad.Controls.Add(Me.ddlSpecialist)
        Me.grpLoad.Location = New System.Drawing.Point(772, 106)
        Me.grpLoad.MaximumSize = New System.Drawing.Size(768, 0)
        Me.grpLoad.MinimumSize = New System.Drawing.Size(322, 320)
        Me.grpLoad.Name = "grpLoad"
        Me.grpLoad.Size = New System.Drawing.Size(370, 320)
        Me.grpLoad.TabIndex = 149
        Me.grpLoad.TabStop = False
        Me.grpLoad.Text = "Load && Overnight:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(108, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 412
        Me.Label9.Text = ":"
        '
        'txtTravelMinutes
        '
        Me.txtTravelMinutes.allowDecimals = False
        Me.txtTravelMinutes.Location = New System.Drawing.Point(118, 72)
        Me.txtTravelMinutes.MaxLength = 2
        Me.txtTravelMinutes.Name = "txtTravelMinutes"
        Me.txtTravelMinutes.paddedLength = 2
        Me.txtTravelMinutes.Size = New System.Drawing.Size(20, 20)
        Me.txtTravelMinutes.TabIndex = 411
        '
        'txtTravelHours
        '
        Me.txtTravelHours.allowDecimals = False
        Me.txtTravelHours.Location = New System.Drawing.Point(78, 72)
        Me.txtTravelHours.MaxLength = 3
        Me.txtTravelHours.Name = "txtTravelHours"
        Me.txtTravelHours.paddedLength = 0
        Me.txtTravelHours.Size = New System.Drawing.Size(30, 20)
        Me.txtTravelHours.TabIndex = 410
        Me.txtTravelHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(108, 50)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(10, 13)
        Me.Label49.TabIndex = 409
        Me.Label49.Text = ":"
        '
        'txtLoadMinutes
        '
        Me.txtLoadMinutes.allowDecimals = False
        Me.txtLoadMinutes.Location = New System.Drawing.Point(118, 46)
        Me.txtLoadMinutes.MaxLength = 2
        Me.txtLoadMinutes.Name = "txtLoadMinutes"
        Me.txtLoadMinutes.paddedLength = 2
        Me.txtLoadMinutes.Size = New System.Drawing.Size(20, 20)
        Me.txtLoadMinutes.TabIndex = 408
        '
        'txtLoadHours
        '
        Me.txtLoadHours.allowDecimals = False
        Me.txtLoadHours.Location = New System.Drawing.Point(78, 46)
        Me.txtLoadHours.MaxLength = 3
        Me.txtLoadHours.Name = "txtLoadHours"
        Me.txtLoadHours.paddedLength = 0
        Me.txtLoadHours.Size = New System.Drawing.Size(30, 20)
        Me.txtLoadHours.TabIndex = 407
        Me.txtLoadHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gvLoad
        '
        Me.gvLoad.AllowUserToAddRows = False
        Me.gvLoad.AllowUserToDeleteRows = False
        Me.gvLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colSpecialistId, Me.colSpecialist, Me.colLoad, Me.colOvernight, Me.colTravel, Me.colEntered, Me.colEdited})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvLoad.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvLoad.Location = New System.Drawing.Point(6, 98)
        Me.gvLoad.Name = "gvLoad"
        Me.gvLoad.ReadOnly = True
        Me.gvLoad.Size = New System.Drawing.Size(358, 216)
        Me.gvLoad.TabIndex = 9
        '
        'btnDeleteLoad
        '
        Me.btnDeleteLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteLoad.Location = New System.Drawing.Point(314, 69)
        Me.btnDeleteLoad.Name = "btnDeleteLoad"
        Me.btnDeleteLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnDeleteLoad.TabIndex = 8
        Me.btnDeleteLoad.Text = "Delete"
        Me.btnDeleteLoad.UseVisualStyleBackColor = True
        '
        'btnNewLoad
        '
        Me.btnNewLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewLoad.Location = New System.Drawing.Point(258, 69)
        Me.btnNewLoad.Name = "btnNewLoad"
        Me.btnNewLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnNewLoad.TabIndex = 7
        Me.btnNewLoad.Text = "New"
        Me.btnNewLoad.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(179, 49)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 13)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Overnight:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(12, 49)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 13)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Load Time:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(7, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Specialist:"
        '
        'txtOvernight
        '
        Me.txtOvernight.allowDecimals = True
        Me.txtOvernight.Location = New System.Drawing.Point(241, 46)
        Me.txtOvernight.Name = "txtOvernight"
        Me.txtOvernight.paddedLength = 0
        Me.txtOvernight.Size = New System.Drawing.Size(75, 20)
        Me.txtOvernight.TabIndex = 2
        '
        'ddlSpecialist
        '
        Me.ddlSpecialist.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSpecialist.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSpecialist.FormattingEnabled = True
        Me.ddlSpecialist.Location = New System.Drawing.Point(68, 19)
        Me.ddlSpecialist.Name = "ddlSpecialist"
        Me.ddlSpecialist.Size = New System.Drawing.Size(248, 21)
        Me.ddlSpecialist.Strict = True
        Me.ddlSpecialist.TabIndex = 0
        '
        'dtAction
        '
        Me.dtAction.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAction.Location = New System.Drawing.Point(1043, 55)
        Me.dtAction.Name = "dtAction"
        Me.dtAction.Size = New System.Drawing.Size(100, 20)
        Me.dtAction.TabIndex = 147
        Me.dtAction.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Crimson
        Me.Label21.Location = New System.Drawing.Point(23, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "Name:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 232)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 13)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "State/Zip:"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Location = New System.Drawing.Point(67, 19)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(248, 20)
        Me.txtOwnerName.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 179)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 80
        Me.Label15.Text = "Address:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(483, 580)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 13)
        Me.Label46.TabIndex = 159
        Me.Label46.Text = "Edited:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(476, 554)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(47, 13)
        Me.Label45.TabIndex = 158
        Me.Label45.Text = "Entered:"
        '
        'txtEdited
        '
        Me.txtEdited.Enabled = False
        Me.txtEdited.Location = New System.Drawing.Point(529, 577)
        Me.txtEdited.Name = "txtEdited"
        Me.txtEdited.Size = New System.Drawing.Size(248, 20)
        Me.txtEdited.TabIndex = 157
        '
        'txtEntered
        '
        Me.txtEntered.Enabled = False
        Me.txtEntered.Location = New System.Drawing.Point(529, 551)
        Me.txtEntered.Name = "txtEntered"
        Me.txtEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtEntered.TabIndex = 156
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.AutoSize = True
        Me.lblAssignedTo.ForeColor = System.Drawing.Color.Crimson
        Me.lblAssignedTo.Location = New System.Drawing.Point(815, 83)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.Size = New System.Drawing.Size(69, 13)
        Me.lblAssignedTo.TabIndex = 155
        Me.lblAssignedTo.Text = "Assigned To:"
        '
        'lblActionDate
        '
        Me.lblActionDate.AutoSize = True
        Me.lblActionDate.ForeColor = System.Drawing.Color.Crimson
        Me.lblActionDate.Location = New System.Drawing.Point(971, 58)
        Me.lblActionDate.Name = "lblActionDate"
        Me.lblActionDate.Size = New System.Drawing.Size(66, 13)
        Me.lblActionDate.TabIndex = 154
        Me.lblActionDate.Text = "Action Date:"
        Me.lblActionDate.Visible = False
        '
        'lblNextAction
        '
        Me.lblNextAction.AutoSize = True
        Me.lblNextAction.ForeColor = System.Drawing.Color.Crimson
        Me.lblNextAction.Location = New System.Drawing.Point(817, 30)
        Me.lblNextAction.Name = "lblNextAction"
        Me.lblNextAction.Size = New System.Drawing.Size(67, 13)
        Me.lblNextAction.TabIndex = 153
        Me.lblNextAction.Text = "Sales Stage:"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.Color.Crimson
        Me.lblStatus.Location = New System.Drawing.Point(844, 3)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(40, 13)
        Me.lblStatus.TabIndex = 152
        Me.lblStatus.Text = "Status:"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(778, 432)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblNotes.TabIndex = 151
        Me.lblNotes.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(821, 432)
        Me.txtNotes.MaximumSize = New System.Drawing.Size(718, 400)
        Me.txtNotes.MinimumSize = New System.Drawing.Size(272, 74)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(321, 215)
        Me.txtNotes.TabIndex = 150
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(34, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 76
        Me.Label23.Text = "City:"
        '
        'txtComplianceEmail
        '
        Me.txtComplianceEmail.Location = New System.Drawing.Point(508, 429)
        Me.txtComplianceEmail.MaxLength = 150
        Me.txtComplianceEmail.Name = "txtComplianceEmail"
        Me.txtComplianceEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtComplianceEmail.TabIndex = 42
        Me.txtComplianceEmail.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ddlOwnerPhone3)
        Me.GroupBox2.Controls.Add(Me.ddlOwnerPhone2)
        Me.GroupBox2.Controls.Add(Me.ddlOwnerPhone1)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtOwnerTitle)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtOwnerAddress)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtOwnerName)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtOwnerPhone1)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtOwnerPhone2)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtOwnerFax)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtOwnerEmail)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.txtOwnerCity)
        Me.GroupBox2.Controls.Add(Me.ddlOwnerState)
        Me.GroupBox2.Controls.Add(Me.txtOwnerZip)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(456, 225)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(117, 38)
        Me.GroupBox2.TabIndex = 144
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contract/Owner Contact:"
        Me.GroupBox2.Visible = False
        '
        'ddlOwnerPhone3
        '
        Me.ddlOwnerPhone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlOwnerPhone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlOwnerPhone3.FormattingEnabled = True
        Me.ddlOwnerPhone3.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlOwnerPhone3.Location = New System.Drawing.Point(193, 123)
        Me.ddlOwnerPhone3.Name = "ddlOwnerPhone3"
        Me.ddlOwnerPhone3.Size = New System.Drawing.Size(121, 21)
        Me.ddlOwnerPhone3.Strict = True
        Me.ddlOwnerPhone3.TabIndex = 41
        '
        'ddlOwnerPhone2
        '
        Me.ddlOwnerPhone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlOwnerPhone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlOwnerPhone2.FormattingEnabled = True
        Me.ddlOwnerPhone2.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlOwnerPhone2.Location = New System.Drawing.Point(193, 97)
        Me.ddlOwnerPhone2.Name = "ddlOwnerPhone2"
        Me.ddlOwnerPhone2.Size = New System.Drawing.Size(121, 21)
        Me.ddlOwnerPhone2.Strict = True
        Me.ddlOwnerPhone2.TabIndex = 39
        '
        'ddlOwnerPhone1
        '
        Me.ddlOwnerPhone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlOwnerPhone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlOwnerPhone1.FormattingEnabled = True
        Me.ddlOwnerPhone1.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlOwnerPhone1.Location = New System.Drawing.Point(193, 71)
        Me.ddlOwnerPhone1.Name = "ddlOwnerPhone1"
        Me.ddlOwnerPhone1.Size = New System.Drawing.Size(121, 21)
        Me.ddlOwnerPhone1.Strict = True
        Me.ddlOwnerPhone1.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Crimson
        Me.Label19.Location = New System.Drawing.Point(31, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 82
        Me.Label19.Text = "Title:"
        '
        'txtOwnerTitle
        '
        Me.txtOwnerTitle.Location = New System.Drawing.Point(67, 45)
        Me.txtOwnerTitle.Name = "txtOwnerTitle"
        Me.txtOwnerTitle.Size = New System.Drawing.Size(248, 20)
        Me.txtOwnerTitle.TabIndex = 35
        '
        'txtOwnerPhone1
        '
        Me.txtOwnerPhone1.Location = New System.Drawing.Point(67, 71)
        Me.txtOwnerPhone1.Mask = "(999) 000-0000"
        Me.txtOwnerPhone1.Masked = True
        Me.txtOwnerPhone1.Name = "txtOwnerPhone1"
        Me.txtOwnerPhone1.ReadOnly = False
        Me.txtOwnerPhone1.Size = New System.Drawing.Size(120, 20)
        Me.txtOwnerPhone1.TabIndex = 36
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Crimson
        Me.Label24.Location = New System.Drawing.Point(26, 153)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "Email:"
        '
        'txtOwnerPhone2
        '
        Me.txtOwnerPhone2.Location = New System.Drawing.Point(67, 97)
        Me.txtOwnerPhone2.Mask = "(999) 000-0000"
        Me.txtOwnerPhone2.Masked = True
        Me.txtOwnerPhone2.Name = "txtOwnerPhone2"
        Me.txtOwnerPhone2.ReadOnly = False
        Me.txtOwnerPhone2.Size = New System.Drawing.Size(120, 20)
        Me.txtOwnerPhone2.TabIndex = 38
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 125)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 13)
        Me.Label25.TabIndex = 74
        Me.Label25.Text = "Phone 3:"
        '
        'txtOwnerFax
        '
        Me.txtOwnerFax.Location = New System.Drawing.Point(67, 123)
        Me.txtOwnerFax.Mask = "(999) 000-0000"
        Me.txtOwnerFax.Masked = True
        Me.txtOwnerFax.Name = "txtOwnerFax"
        Me.txtOwnerFax.ReadOnly = False
        Me.txtOwnerFax.Size = New System.Drawing.Size(120, 20)
        Me.txtOwnerFax.TabIndex = 40
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 100)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "Phone 2:"
        '
        'txtOwnerEmail
        '
        Me.txtOwnerEmail.Location = New System.Drawing.Point(67, 150)
        Me.txtOwnerEmail.MaxLength = 150
        Me.txtOwnerEmail.Name = "txtOwnerEmail"
        Me.txtOwnerEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtOwnerEmail.TabIndex = 42
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Crimson
        Me.Label28.Location = New System.Drawing.Point(11, 74)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 13)
        Me.Label28.TabIndex = 72
        Me.Label28.Text = "Phone 1:"
        '
        'txtOwnerCity
        '
        Me.txtOwnerCity.Location = New System.Drawing.Point(67, 202)
        Me.txtOwnerCity.Name = "txtOwnerCity"
        Me.txtOwnerCity.Size = New System.Drawing.Size(248, 20)
        Me.txtOwnerCity.TabIndex = 44
        '
        'ddlOwnerState
        '
        Me.ddlOwnerState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlOwnerState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlOwnerState.FormattingEnabled = True
        Me.ddlOwnerState.Location = New System.Drawing.Point(67, 229)
        Me.ddlOwnerState.Name = "ddlOwnerState"
        Me.ddlOwnerState.Size = New System.Drawing.Size(121, 21)
        Me.ddlOwnerState.Strict = True
        Me.ddlOwnerState.TabIndex = 45
        '
        'txtOwnerZip
        '
        Me.txtOwnerZip.Location = New System.Drawing.Point(215, 228)
        Me.txtOwnerZip.Mask = "00000-9999"
        Me.txtOwnerZip.Name = "txtOwnerZip"
        Me.txtOwnerZip.Size = New System.Drawing.Size(100, 20)
        Me.txtOwnerZip.TabIndex = 46
        '
        'txtComplianceName
        '
        Me.txtComplianceName.Location = New System.Drawing.Point(508, 377)
        Me.txtComplianceName.Name = "txtComplianceName"
        Me.txtComplianceName.Size = New System.Drawing.Size(248, 20)
        Me.txtComplianceName.TabIndex = 34
        Me.txtComplianceName.Visible = False
        '
        'txtComplianceCity
        '
        Me.txtComplianceCity.Location = New System.Drawing.Point(67, 45)
        Me.txtComplianceCity.Name = "txtComplianceCity"
        Me.txtComplianceCity.Size = New System.Drawing.Size(248, 20)
        Me.txtComplianceCity.TabIndex = 44
        '
        'txtComplianceZip
        '
        Me.txtComplianceZip.Location = New System.Drawing.Point(215, 71)
        Me.txtComplianceZip.Name = "txtComplianceZip"
        Me.txtComplianceZip.Size = New System.Drawing.Size(100, 20)
        Me.txtComplianceZip.TabIndex = 46
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtComplianceAddress)
        Me.GroupBox1.Controls.Add(Me.ddlCompliancePhone3)
        Me.GroupBox1.Controls.Add(Me.lblComplianceStateZip)
        Me.GroupBox1.Controls.Add(Me.lblComplianceCity)
        Me.GroupBox1.Controls.Add(Me.ddlCompliancePhone2)
        Me.GroupBox1.Controls.Add(Me.txtComplianceCity)
        Me.GroupBox1.Controls.Add(Me.ddlComplianceState)
        Me.GroupBox1.Controls.Add(Me.ddlCompliancePhone1)
        Me.GroupBox1.Controls.Add(Me.txtComplianceZip)
        Me.GroupBox1.Controls.Add(Me.lblCompliancePhone1)
        Me.GroupBox1.Controls.Add(Me.txtCompliancePhone1)
        Me.GroupBox1.Controls.Add(Me.txtCompliancePhone2)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtComplianceFax)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Location = New System.Drawing.Point(434, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 184)
        Me.GroupBox1.TabIndex = 143
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Physical Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Address:"
        '
        'txtComplianceAddress
        '
        Me.txtComplianceAddress.Location = New System.Drawing.Point(67, 19)
        Me.txtComplianceAddress.Name = "txtComplianceAddress"
        Me.txtComplianceAddress.Size = New System.Drawing.Size(248, 20)
        Me.txtComplianceAddress.TabIndex = 43
        '
        'ddlCompliancePhone3
        '
        Me.ddlCompliancePhone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCompliancePhone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCompliancePhone3.FormattingEnabled = True
        Me.ddlCompliancePhone3.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlCompliancePhone3.Location = New System.Drawing.Point(194, 149)
        Me.ddlCompliancePhone3.Name = "ddlCompliancePhone3"
        Me.ddlCompliancePhone3.Size = New System.Drawing.Size(121, 21)
        Me.ddlCompliancePhone3.Strict = True
        Me.ddlCompliancePhone3.TabIndex = 41
        '
        'lblComplianceStateZip
        '
        Me.lblComplianceStateZip.AutoSize = True
        Me.lblComplianceStateZip.ForeColor = System.Drawing.Color.Crimson
        Me.lblComplianceStateZip.Location = New System.Drawing.Point(6, 75)
        Me.lblComplianceStateZip.Name = "lblComplianceStateZip"
        Me.lblComplianceStateZip.Size = New System.Drawing.Size(55, 13)
        Me.lblComplianceStateZip.TabIndex = 77
        Me.lblComplianceStateZip.Text = "State/Zip:"
        '
        'lblComplianceCity
        '
        Me.lblComplianceCity.AutoSize = True
        Me.lblComplianceCity.ForeColor = System.Drawing.Color.Crimson
        Me.lblComplianceCity.Location = New System.Drawing.Point(34, 48)
        Me.lblComplianceCity.Name = "lblComplianceCity"
        Me.lblComplianceCity.Size = New System.Drawing.Size(27, 13)
        Me.lblComplianceCity.TabIndex = 76
        Me.lblComplianceCity.Text = "City:"
        '
        'ddlCompliancePhone2
        '
        Me.ddlCompliancePhone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCompliancePhone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCompliancePhone2.FormattingEnabled = True
        Me.ddlCompliancePhone2.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlCompliancePhone2.Location = New System.Drawing.Point(194, 123)
        Me.ddlCompliancePhone2.Name = "ddlCompliancePhone2"
        Me.ddlCompliancePhone2.Size = New System.Drawing.Size(121, 21)
        Me.ddlCompliancePhone2.Strict = True
        Me.ddlCompliancePhone2.TabIndex = 39
        '
        'ddlComplianceState
        '
        Me.ddlComplianceState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlComplianceState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlComplianceState.FormattingEnabled = True
        Me.ddlComplianceState.Location = New System.Drawing.Point(67, 72)
        Me.ddlComplianceState.Name = "ddlComplianceState"
        Me.ddlComplianceState.Size = New System.Drawing.Size(121, 21)
        Me.ddlComplianceState.Strict = True
        Me.ddlComplianceState.TabIndex = 45
        '
        'ddlCompliancePhone1
        '
        Me.ddlCompliancePhone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCompliancePhone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCompliancePhone1.FormattingEnabled = True
        Me.ddlCompliancePhone1.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlCompliancePhone1.Location = New System.Drawing.Point(194, 97)
        Me.ddlCompliancePhone1.Name = "ddlCompliancePhone1"
        Me.ddlCompliancePhone1.Size = New System.Drawing.Size(121, 21)
        Me.ddlCompliancePhone1.Strict = True
        Me.ddlCompliancePhone1.TabIndex = 37
        '
        'lblCompliancePhone1
        '
        Me.lblCompliancePhone1.AutoSize = True
        Me.lblCompliancePhone1.ForeColor = System.Drawing.Color.Crimson
        Me.lblCompliancePhone1.Location = New System.Drawing.Point(11, 100)
        Me.lblCompliancePhone1.Name = "lblCompliancePhone1"
        Me.lblCompliancePhone1.Size = New System.Drawing.Size(50, 13)
        Me.lblCompliancePhone1.TabIndex = 72
        Me.lblCompliancePhone1.Text = "Phone 1:"
        '
        'txtCompliancePhone1
        '
        Me.txtCompliancePhone1.Location = New System.Drawing.Point(67, 97)
        Me.txtCompliancePhone1.Mask = "(999) 000-0000"
        Me.txtCompliancePhone1.Masked = True
        Me.txtCompliancePhone1.Name = "txtCompliancePhone1"
        Me.txtCompliancePhone1.ReadOnly = False
        Me.txtCompliancePhone1.Size = New System.Drawing.Size(120, 20)
        Me.txtCompliancePhone1.TabIndex = 36
        '
        'txtCompliancePhone2
        '
        Me.txtCompliancePhone2.Location = New System.Drawing.Point(67, 123)
        Me.txtCompliancePhone2.Mask = "(999) 000-0000"
        Me.txtCompliancePhone2.Masked = True
        Me.txtCompliancePhone2.Name = "txtCompliancePhone2"
        Me.txtCompliancePhone2.ReadOnly = False
        Me.txtCompliancePhone2.Size = New System.Drawing.Size(120, 20)
        Me.txtCompliancePhone2.TabIndex = 38
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 126)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 13)
        Me.Label32.TabIndex = 73
        Me.Label32.Text = "Phone 2:"
        '
        'txtComplianceFax
        '
        Me.txtComplianceFax.Location = New System.Drawing.Point(67, 149)
        Me.txtComplianceFax.Mask = "(999) 000-0000"
        Me.txtComplianceFax.Masked = True
        Me.txtComplianceFax.Name = "txtComplianceFax"
        Me.txtComplianceFax.ReadOnly = False
        Me.txtComplianceFax.Size = New System.Drawing.Size(120, 20)
        Me.txtComplianceFax.TabIndex = 40
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(11, 152)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 13)
        Me.Label31.TabIndex = 74
        Me.Label31.Text = "Phone 3:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(472, 406)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 13)
        Me.Label26.TabIndex = 83
        Me.Label26.Text = "Title:"
        Me.Label26.Visible = False
        '
        'txtComplianceTitle
        '
        Me.txtComplianceTitle.Location = New System.Drawing.Point(508, 403)
        Me.txtComplianceTitle.Name = "txtComplianceTitle"
        Me.txtComplianceTitle.Size = New System.Drawing.Size(248, 20)
        Me.txtComplianceTitle.TabIndex = 35
        Me.txtComplianceTitle.Visible = False
        '
        'lblComplianceName
        '
        Me.lblComplianceName.AutoSize = True
        Me.lblComplianceName.ForeColor = System.Drawing.Color.Crimson
        Me.lblComplianceName.Location = New System.Drawing.Point(464, 380)
        Me.lblComplianceName.Name = "lblComplianceName"
        Me.lblComplianceName.Size = New System.Drawing.Size(38, 13)
        Me.lblComplianceName.TabIndex = 78
        Me.lblComplianceName.Text = "Name:"
        Me.lblComplianceName.Visible = False
        '
        'lblComplianceEmail
        '
        Me.lblComplianceEmail.AutoSize = True
        Me.lblComplianceEmail.ForeColor = System.Drawing.Color.Crimson
        Me.lblComplianceEmail.Location = New System.Drawing.Point(467, 432)
        Me.lblComplianceEmail.Name = "lblComplianceEmail"
        Me.lblComplianceEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblComplianceEmail.TabIndex = 75
        Me.lblComplianceEmail.Text = "Email:"
        Me.lblComplianceEmail.Visible = False
        '
        'lblTrailers
        '
        Me.lblTrailers.AutoSize = True
        Me.lblTrailers.ForeColor = System.Drawing.Color.Crimson
        Me.lblTrailers.Location = New System.Drawing.Point(113, 536)
        Me.lblTrailers.Name = "lblTrailers"
        Me.lblTrailers.Size = New System.Drawing.Size(73, 13)
        Me.lblTrailers.TabIndex = 142
        Me.lblTrailers.Text = "No of Trailers:"
        '
        'lblNonCdlPowerUnits
        '
        Me.lblNonCdlPowerUnits.AutoSize = True
        Me.lblNonCdlPowerUnits.ForeColor = System.Drawing.Color.Crimson
        Me.lblNonCdlPowerUnits.Location = New System.Drawing.Point(43, 510)
        Me.lblNonCdlPowerUnits.Name = "lblNonCdlPowerUnits"
        Me.lblNonCdlPowerUnits.Size = New System.Drawing.Size(143, 13)
        Me.lblNonCdlPowerUnits.TabIndex = 141
        Me.lblNonCdlPowerUnits.Text = "No of Non CDL Power Units:"
        '
        'lblCdlPowerUnits
        '
        Me.lblCdlPowerUnits.AutoSize = True
        Me.lblCdlPowerUnits.ForeColor = System.Drawing.Color.Crimson
        Me.lblCdlPowerUnits.Location = New System.Drawing.Point(66, 484)
        Me.lblCdlPowerUnits.Name = "lblCdlPowerUnits"
        Me.lblCdlPowerUnits.Size = New System.Drawing.Size(120, 13)
        Me.lblCdlPowerUnits.TabIndex = 140
        Me.lblCdlPowerUnits.Text = "No of CDL Power Units:"
        '
        'lblNonCdlDrivers
        '
        Me.lblNonCdlDrivers.AutoSize = True
        Me.lblNonCdlDrivers.ForeColor = System.Drawing.Color.Crimson
        Me.lblNonCdlDrivers.Location = New System.Drawing.Point(67, 458)
        Me.lblNonCdlDrivers.Name = "lblNonCdlDrivers"
        Me.lblNonCdlDrivers.Size = New System.Drawing.Size(119, 13)
        Me.lblNonCdlDrivers.TabIndex = 139
        Me.lblNonCdlDrivers.Text = "No of Non CDL Drivers:"
        '
        'lblCdlDrivers
        '
        Me.lblCdlDrivers.AutoSize = True
        Me.lblCdlDrivers.ForeColor = System.Drawing.Color.Crimson
        Me.lblCdlDrivers.Location = New System.Drawing.Point(90, 432)
        Me.lblCdlDrivers.Name = "lblCdlDrivers"
        Me.lblCdlDrivers.Size = New System.Drawing.Size(96, 13)
        Me.lblCdlDrivers.TabIndex = 138
        Me.lblCdlDrivers.Text = "No of CDL Drivers:"
        '
        'lblClientType
        '
        Me.lblClientType.AutoSize = True
        Me.lblClientType.ForeColor = System.Drawing.Color.Crimson
        Me.lblClientType.Location = New System.Drawing.Point(67, 405)
        Me.lblClientType.Name = "lblClientType"
        Me.lblClientType.Size = New System.Drawing.Size(63, 13)
        Me.lblClientType.TabIndex = 137
        Me.lblClientType.Text = "Client Type:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Crimson
        Me.Label14.Location = New System.Drawing.Point(500, 629)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 136
        Me.Label14.Text = "Carrier Type:"
        Me.Label14.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(64, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "MC Number:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Crimson
        Me.Label12.Location = New System.Drawing.Point(57, 246)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "DOT Number:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(81, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = "Website:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Crimson
        Me.Label10.Location = New System.Drawing.Point(467, 354)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "Email:"
        Me.Label10.Visible = False
        '
        'lblPhone3
        '
        Me.lblPhone3.AutoSize = True
        Me.lblPhone3.Location = New System.Drawing.Point(452, 327)
        Me.lblPhone3.Name = "lblPhone3"
        Me.lblPhone3.Size = New System.Drawing.Size(50, 13)
        Me.lblPhone3.TabIndex = 131
        Me.lblPhone3.Text = "Phone 3:"
        Me.lblPhone3.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(452, 302)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 130
        Me.Label8.Text = "Phone 2:"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Crimson
        Me.Label7.Location = New System.Drawing.Point(452, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "Phone 1:"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Crimson
        Me.Label6.Location = New System.Drawing.Point(75, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "State/Zip:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Crimson
        Me.Label5.Location = New System.Drawing.Point(103, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "City:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(37, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Mailing Address 2:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Crimson
        Me.Label3.Location = New System.Drawing.Point(37, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Mailing Address 1:"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblCompanyName.Location = New System.Drawing.Point(45, 32)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(85, 13)
        Me.lblCompanyName.TabIndex = 124
        Me.lblCompanyName.Text = "Company Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(109, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "ID:"
        '
        'chkTimeSheetsRequired
        '
        Me.chkTimeSheetsRequired.AutoSize = True
        Me.chkTimeSheetsRequired.Location = New System.Drawing.Point(321, 569)
        Me.chkTimeSheetsRequired.Name = "chkTimeSheetsRequired"
        Me.chkTimeSheetsRequired.Size = New System.Drawing.Size(131, 17)
        Me.chkTimeSheetsRequired.TabIndex = 122
        Me.chkTimeSheetsRequired.Text = "Time Sheets Required"
        Me.chkTimeSheetsRequired.UseVisualStyleBackColor = True
        '
        'chkLogsRequired
        '
        Me.chkLogsRequired.AutoSize = True
        Me.chkLogsRequired.Location = New System.Drawing.Point(321, 546)
        Me.chkLogsRequired.Name = "chkLogsRequired"
        Me.chkLogsRequired.Size = New System.Drawing.Size(95, 17)
        Me.chkLogsRequired.TabIndex = 121
        Me.chkLogsRequired.Text = "Logs Required"
        Me.chkLogsRequired.UseVisualStyleBackColor = True
        '
        'chkTanker
        '
        Me.chkTanker.AutoSize = True
        Me.chkTanker.Location = New System.Drawing.Point(321, 500)
        Me.chkTanker.Name = "chkTanker"
        Me.chkTanker.Size = New System.Drawing.Size(82, 17)
        Me.chkTanker.TabIndex = 120
        Me.chkTanker.Text = "Cargo Tank"
        Me.chkTanker.UseVisualStyleBackColor = True
        '
        'chkPassengerCarrier
        '
        Me.chkPassengerCarrier.AutoSize = True
        Me.chkPassengerCarrier.Location = New System.Drawing.Point(321, 477)
        Me.chkPassengerCarrier.Name = "chkPassengerCarrier"
        Me.chkPassengerCarrier.Size = New System.Drawing.Size(109, 17)
        Me.chkPassengerCarrier.TabIndex = 119
        Me.chkPassengerCarrier.Text = "Passenger Carrier"
        Me.chkPassengerCarrier.UseVisualStyleBackColor = True
        '
        'chkHazmat
        '
        Me.chkHazmat.AutoSize = True
        Me.chkHazmat.Location = New System.Drawing.Point(321, 454)
        Me.chkHazmat.Name = "chkHazmat"
        Me.chkHazmat.Size = New System.Drawing.Size(71, 17)
        Me.chkHazmat.TabIndex = 118
        Me.chkHazmat.Text = "HAZMAT"
        Me.chkHazmat.UseVisualStyleBackColor = True
        '
        'chkIftaApplicable
        '
        Me.chkIftaApplicable.AutoSize = True
        Me.chkIftaApplicable.Location = New System.Drawing.Point(321, 431)
        Me.chkIftaApplicable.Name = "chkIftaApplicable"
        Me.chkIftaApplicable.Size = New System.Drawing.Size(101, 17)
        Me.chkIftaApplicable.TabIndex = 117
        Me.chkIftaApplicable.Text = "IFTA Applicable"
        Me.chkIftaApplicable.UseVisualStyleBackColor = True
        '
        'txtMcNumber
        '
        Me.txtMcNumber.Location = New System.Drawing.Point(136, 269)
        Me.txtMcNumber.Name = "txtMcNumber"
        Me.txtMcNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtMcNumber.TabIndex = 109
        '
        'txtDotNumber
        '
        Me.txtDotNumber.Location = New System.Drawing.Point(136, 243)
        Me.txtDotNumber.Name = "txtDotNumber"
        Me.txtDotNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtDotNumber.TabIndex = 108
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(136, 217)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(248, 20)
        Me.txtWebsite.TabIndex = 107
        '
        'txtEmail
        '
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(508, 351)
        Me.txtEmail.MaxLength = 150
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtEmail.TabIndex = 106
        Me.txtEmail.Visible = False
        '
        'txtBillingZip
        '
        Me.txtBillingZip.Location = New System.Drawing.Point(284, 174)
        Me.txtBillingZip.Name = "txtBillingZip"
        Me.txtBillingZip.Size = New System.Drawing.Size(100, 20)
        Me.txtBillingZip.TabIndex = 102
        '
        'txtBillingCity
        '
        Me.txtBillingCity.Location = New System.Drawing.Point(136, 148)
        Me.txtBillingCity.Name = "txtBillingCity"
        Me.txtBillingCity.Size = New System.Drawing.Size(248, 20)
        Me.txtBillingCity.TabIndex = 100
        '
        'txtBillingAddress2
        '
        Me.txtBillingAddress2.Location = New System.Drawing.Point(136, 122)
        Me.txtBillingAddress2.Name = "txtBillingAddress2"
        Me.txtBillingAddress2.Size = New System.Drawing.Size(248, 20)
        Me.txtBillingAddress2.TabIndex = 99
        '
        'txtBillingAddress1
        '
        Me.txtBillingAddress1.Location = New System.Drawing.Point(136, 96)
        Me.txtBillingAddress1.Name = "txtBillingAddress1"
        Me.txtBillingAddress1.Size = New System.Drawing.Size(248, 20)
        Me.txtBillingAddress1.TabIndex = 98
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(136, 29)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(248, 20)
        Me.txtCompanyName.TabIndex = 96
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(136, 3)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 95
        '
        'txtDbaName
        '
        Me.txtDbaName.Location = New System.Drawing.Point(136, 55)
        Me.txtDbaName.MaxLength = 128
        Me.txtDbaName.Name = "txtDbaName"
        Me.txtDbaName.Size = New System.Drawing.Size(248, 20)
        Me.txtDbaName.TabIndex = 97
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(67, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 162
        Me.Label18.Text = "DBA Name:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(24, 602)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 13)
        Me.Label20.TabIndex = 209
        Me.Label20.Text = "Commodities Hauled:"
        '
        'lblDefaults
        '
        Me.lblDefaults.AutoSize = True
        Me.lblDefaults.Location = New System.Drawing.Point(242, 3)
        Me.lblDefaults.Name = "lblDefaults"
        Me.lblDefaults.Size = New System.Drawing.Size(70, 13)
        Me.lblDefaults.TabIndex = 210
        Me.lblDefaults.Text = "(default label)"
        Me.lblDefaults.Visible = False
        '
        'lblConvertDefaults
        '
        Me.lblConvertDefaults.AutoSize = True
        Me.lblConvertDefaults.ForeColor = System.Drawing.Color.Crimson
        Me.lblConvertDefaults.Location = New System.Drawing.Point(318, 3)
        Me.lblConvertDefaults.Name = "lblConvertDefaults"
        Me.lblConvertDefaults.Size = New System.Drawing.Size(109, 13)
        Me.lblConvertDefaults.TabIndex = 211
        Me.lblConvertDefaults.Text = "(default convert label)"
        Me.lblConvertDefaults.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(102, 298)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 13)
        Me.Label29.TabIndex = 213
        Me.Label29.Text = "EIN:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(56, 324)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 215
        Me.Label30.Text = "Safety Rating:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Crimson
        Me.Label33.Location = New System.Drawing.Point(41, 378)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(89, 13)
        Me.Label33.TabIndex = 218
        Me.Label33.Text = "Carrier Operation:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 352)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 13)
        Me.Label34.TabIndex = 220
        Me.Label34.Text = "Operation Classification:"
        '
        'ctlOperationClassification
        '
        Me.ctlOperationClassification.Location = New System.Drawing.Point(136, 349)
        Me.ctlOperationClassification.Name = "ctlOperationClassification"
        Me.ctlOperationClassification.SelectedId = 0
        Me.ctlOperationClassification.SelectedIds = CType(resources.GetObject("ctlOperationClassification.SelectedIds"), System.Collections.Generic.List(Of Integer))
        Me.ctlOperationClassification.SelectedOthers = CType(resources.GetObject("ctlOperationClassification.SelectedOthers"), System.Collections.Generic.List(Of String))
        Me.ctlOperationClassification.Size = New System.Drawing.Size(248, 20)
        Me.ctlOperationClassification.TabIndex = 219
        '
        'ddlCarrierOperation
        '
        Me.ddlCarrierOperation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCarrierOperation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCarrierOperation.FormattingEnabled = True
        Me.ddlCarrierOperation.Items.AddRange(New Object() {"Interstate", "Intrastate", "N/A"})
        Me.ddlCarrierOperation.Location = New System.Drawing.Point(136, 375)
        Me.ddlCarrierOperation.Name = "ddlCarrierOperation"
        Me.ddlCarrierOperation.Size = New System.Drawing.Size(121, 21)
        Me.ddlCarrierOperation.Strict = True
        Me.ddlCarrierOperation.TabIndex = 217
        '
        'txtEin
        '
        Me.txtEin.allowDecimals = False
        Me.txtEin.Location = New System.Drawing.Point(136, 295)
        Me.txtEin.MaxLength = 50
        Me.txtEin.Name = "txtEin"
        Me.txtEin.paddedLength = 0
        Me.txtEin.Size = New System.Drawing.Size(121, 20)
        Me.txtEin.TabIndex = 216
        '
        'ddlSafetyRating
        '
        Me.ddlSafetyRating.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSafetyRating.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSafetyRating.FormattingEnabled = True
        Me.ddlSafetyRating.Items.AddRange(New Object() {"Not Rated", "Satisfactory", "Conditional", "Unsatisfactory"})
        Me.ddlSafetyRating.Location = New System.Drawing.Point(136, 321)
        Me.ddlSafetyRating.Name = "ddlSafetyRating"
        Me.ddlSafetyRating.Size = New System.Drawing.Size(121, 21)
        Me.ddlSafetyRating.Strict = True
        Me.ddlSafetyRating.TabIndex = 214
        '
        'btnGenerate
        '
        Me.btnGenerate.HasPermission = True
        Me.btnGenerate.Location = New System.Drawing.Point(501, 509)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(121, 23)
        Me.btnGenerate.TabIndex = 160
        Me.btnGenerate.Text = "Generate Agreement"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'ctlCommodityHauled
        '
        Me.ctlCommodityHauled.Location = New System.Drawing.Point(136, 599)
        Me.ctlCommodityHauled.Name = "ctlCommodityHauled"
        Me.ctlCommodityHauled.SelectedId = 0
        Me.ctlCommodityHauled.SelectedIds = CType(resources.GetObject("ctlCommodityHauled.SelectedIds"), System.Collections.Generic.List(Of Integer))
        Me.ctlCommodityHauled.SelectedOthers = CType(resources.GetObject("ctlCommodityHauled.SelectedOthers"), System.Collections.Generic.List(Of String))
        Me.ctlCommodityHauled.Size = New System.Drawing.Size(248, 20)
        Me.ctlCommodityHauled.TabIndex = 208
        '
        'ddlPhone3
        '
        Me.ddlPhone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlPhone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlPhone3.FormattingEnabled = True
        Me.ddlPhone3.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlPhone3.Location = New System.Drawing.Point(634, 325)
        Me.ddlPhone3.Name = "ddlPhone3"
        Me.ddlPhone3.Size = New System.Drawing.Size(121, 21)
        Me.ddlPhone3.Strict = True
        Me.ddlPhone3.TabIndex = 207
        Me.ddlPhone3.Visible = False
        '
        'ddlPhone2
        '
        Me.ddlPhone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlPhone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlPhone2.FormattingEnabled = True
        Me.ddlPhone2.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlPhone2.Location = New System.Drawing.Point(634, 299)
        Me.ddlPhone2.Name = "ddlPhone2"
        Me.ddlPhone2.Size = New System.Drawing.Size(121, 21)
        Me.ddlPhone2.Strict = True
        Me.ddlPhone2.TabIndex = 206
        Me.ddlPhone2.Visible = False
        '
        'ddlPhone1
        '
        Me.ddlPhone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlPhone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlPhone1.FormattingEnabled = True
        Me.ddlPhone1.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlPhone1.Location = New System.Drawing.Point(634, 273)
        Me.ddlPhone1.Name = "ddlPhone1"
        Me.ddlPhone1.Size = New System.Drawing.Size(121, 21)
        Me.ddlPhone1.Strict = True
        Me.ddlPhone1.TabIndex = 205
        Me.ddlPhone1.Visible = False
        '
        'btnConvert
        '
        Me.btnConvert.HasPermission = True
        Me.btnConvert.Location = New System.Drawing.Point(649, 509)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(121, 23)
        Me.btnConvert.TabIndex = 161
        Me.btnConvert.Text = "Convert to Contract"
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'ddlNextAction
        '
        Me.ddlNextAction.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlNextAction.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlNextAction.FormattingEnabled = True
        Me.ddlNextAction.Location = New System.Drawing.Point(890, 27)
        Me.ddlNextAction.Name = "ddlNextAction"
        Me.ddlNextAction.Size = New System.Drawing.Size(248, 21)
        Me.ddlNextAction.Strict = True
        Me.ddlNextAction.TabIndex = 146
        '
        'ddlStatus
        '
        Me.ddlStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlStatus.FormattingEnabled = True
        Me.ddlStatus.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.ddlStatus.Location = New System.Drawing.Point(890, 0)
        Me.ddlStatus.Name = "ddlStatus"
        Me.ddlStatus.Size = New System.Drawing.Size(248, 21)
        Me.ddlStatus.Strict = True
        Me.ddlStatus.TabIndex = 145
        '
        'txtTrailers
        '
        Me.txtTrailers.allowDecimals = True
        Me.txtTrailers.Location = New System.Drawing.Point(192, 533)
        Me.txtTrailers.Name = "txtTrailers"
        Me.txtTrailers.paddedLength = 0
        Me.txtTrailers.Size = New System.Drawing.Size(100, 20)
        Me.txtTrailers.TabIndex = 116
        '
        'txtNonCdlPowerUnits
        '
        Me.txtNonCdlPowerUnits.allowDecimals = True
        Me.txtNonCdlPowerUnits.Location = New System.Drawing.Point(192, 507)
        Me.txtNonCdlPowerUnits.Name = "txtNonCdlPowerUnits"
        Me.txtNonCdlPowerUnits.paddedLength = 0
        Me.txtNonCdlPowerUnits.Size = New System.Drawing.Size(100, 20)
        Me.txtNonCdlPowerUnits.TabIndex = 115
        '
        'txtCdlPowerUnits
        '
        Me.txtCdlPowerUnits.allowDecimals = True
        Me.txtCdlPowerUnits.Location = New System.Drawing.Point(192, 481)
        Me.txtCdlPowerUnits.Name = "txtCdlPowerUnits"
        Me.txtCdlPowerUnits.paddedLength = 0
        Me.txtCdlPowerUnits.Size = New System.Drawing.Size(100, 20)
        Me.txtCdlPowerUnits.TabIndex = 114
        '
        'txtNonCdlDrivers
        '
        Me.txtNonCdlDrivers.allowDecimals = True
        Me.txtNonCdlDrivers.Location = New System.Drawing.Point(192, 455)
        Me.txtNonCdlDrivers.Name = "txtNonCdlDrivers"
        Me.txtNonCdlDrivers.paddedLength = 0
        Me.txtNonCdlDrivers.Size = New System.Drawing.Size(100, 20)
        Me.txtNonCdlDrivers.TabIndex = 113
        '
        'txtCdlDrivers
        '
        Me.txtCdlDrivers.allowDecimals = True
        Me.txtCdlDrivers.Location = New System.Drawing.Point(192, 429)
        Me.txtCdlDrivers.Name = "txtCdlDrivers"
        Me.txtCdlDrivers.paddedLength = 0
        Me.txtCdlDrivers.Size = New System.Drawing.Size(100, 20)
        Me.txtCdlDrivers.TabIndex = 112
        '
        'ddlClientType
        '
        Me.ddlClientType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlClientType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlClientType.FormattingEnabled = True
        Me.ddlClientType.Location = New System.Drawing.Point(136, 402)
        Me.ddlClientType.Name = "ddlClientType"
        Me.ddlClientType.Size = New System.Drawing.Size(248, 21)
        Me.ddlClientType.Strict = True
        Me.ddlClientType.TabIndex = 111
        '
        'ddlCarrierType
        '
        Me.ddlCarrierType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCarrierType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCarrierType.FormattingEnabled = True
        Me.ddlCarrierType.Location = New System.Drawing.Point(573, 626)
        Me.ddlCarrierType.Name = "ddlCarrierType"
        Me.ddlCarrierType.Size = New System.Drawing.Size(121, 21)
        Me.ddlCarrierType.Strict = True
        Me.ddlCarrierType.TabIndex = 110
        Me.ddlCarrierType.Visible = False
        '
        'ddlBillingState
        '
        Me.ddlBillingState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlBillingState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlBillingState.FormattingEnabled = True
        Me.ddlBillingState.Location = New System.Drawing.Point(136, 174)
        Me.ddlBillingState.Name = "ddlBillingState"
        Me.ddlBillingState.Size = New System.Drawing.Size(121, 21)
        Me.ddlBillingState.Strict = True
        Me.ddlBillingState.TabIndex = 101
        '
        'ddlAssignedTo
        '
        Me.ddlAssignedTo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlAssignedTo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlAssignedTo.FormattingEnabled = True
        Me.ddlAssignedTo.Location = New System.Drawing.Point(890, 80)
        Me.ddlAssignedTo.Name = "ddlAssignedTo"
        Me.ddlAssignedTo.Size = New System.Drawing.Size(248, 21)
        Me.ddlAssignedTo.Strict = True
        Me.ddlAssignedTo.TabIndex = 148
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(508, 325)
        Me.txtFax.Mask = "(999) 000-0000"
        Me.txtFax.Masked = True
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = False
        Me.txtFax.Size = New System.Drawing.Size(120, 20)
        Me.txtFax.TabIndex = 105
        Me.txtFax.Visible = False
        '
        'txtPhone2
        '
        Me.txtPhone2.Location = New System.Drawing.Point(508, 299)
        Me.txtPhone2.Mask = "(999) 000-0000"
        Me.txtPhone2.Masked = True
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.ReadOnly = False
        Me.txtPhone2.Size = New System.Drawing.Size(120, 20)
        Me.txtPhone2.TabIndex = 104
        Me.txtPhone2.Visible = False
        '
        'txtPhone1
        '
        Me.txtPhone1.Location = New System.Drawing.Point(508, 273)
        Me.txtPhone1.Mask = "(999) 000-0000"
        Me.txtPhone1.Masked = True
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.ReadOnly = False
        Me.txtPhone1.Size = New System.Drawing.Size(120, 20)
        Me.txtPhone1.TabIndex = 103
        Me.txtPhone1.Visible = False
        '
        'valLoad
        '
        Me.valLoad.ContainerControl = Me
        Me.valLoad.Enabled = True
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'btnScheduleNextAction
        '
        Me.btnScheduleNextAction.Location = New System.Drawing.Point(890, 53)
        Me.btnScheduleNextAction.Name = "btnScheduleNextAction"
        Me.btnScheduleNextAction.Size = New System.Drawing.Size(147, 23)
        Me.btnScheduleNextAction.TabIndex = 221
        Me.btnScheduleNextAction.Text = "Schedule Next Action"
        Me.btnScheduleNextAction.UseVisualStyleBackColor = True
        '
        'chkHouseholdGoods
        '
        Me.chkHouseholdGoods.AutoSize = True
        Me.chkHouseholdGoods.Location = New System.Drawing.Point(321, 523)
        Me.chkHouseholdGoods.Name = "chkHouseholdGoods"
        Me.chkHouseholdGoods.Size = New System.Drawing.Size(111, 17)
        Me.chkHouseholdGoods.TabIndex = 222
        Me.chkHouseholdGoods.Text = "Household Goods"
        Me.chkHouseholdGoods.UseVisualStyleBackColor = True
        '
        'btnServiceItems
        '
        Me.btnServiceItems.Location = New System.Drawing.Point(501, 474)
        Me.btnServiceItems.Name = "btnServiceItems"
        Me.btnServiceItems.Size = New System.Drawing.Size(121, 23)
        Me.btnServiceItems.TabIndex = 223
        Me.btnServiceItems.Text = "Sales Order Form"
        Me.btnServiceItems.UseVisualStyleBackColor = True
        '
        'ProspectEntry_ProspectInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnServiceItems)
        Me.Controls.Add(Me.chkHouseholdGoods)
        Me.Controls.Add(Me.btnScheduleNextAction)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.ctlOperationClassification)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.ddlCarrierOperation)
        Me.Controls.Add(Me.txtEin)
        Me.Controls.Add(Me.ddlSafetyRating)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.lblConvertDefaults)
        Me.Controls.Add(Me.lblDefaults)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtComplianceTitle)
        Me.Controls.Add(Me.ctlCommodityHauled)
        Me.Controls.Add(Me.ddlPhone3)
        Me.Controls.Add(Me.ddlPhone2)
        Me.Controls.Add(Me.lblComplianceName)
        Me.Controls.Add(Me.ddlPhone1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtComplianceName)
        Me.Controls.Add(Me.txtDbaName)
        Me.Controls.Add(Me.grpLoad)
        Me.Controls.Add(Me.lblComplianceEmail)
        Me.Controls.Add(Me.dtAction)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtEdited)
        Me.Controls.Add(Me.txtComplianceEmail)
        Me.Controls.Add(Me.txtEntered)
        Me.Controls.Add(Me.lblAssignedTo)
        Me.Controls.Add(Me.lblActionDate)
        Me.Controls.Add(Me.lblNextAction)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.ddlNextAction)
        Me.Controls.Add(Me.ddlStatus)
        Me.Controls.Add(Me.txtTrailers)
        Me.Controls.Add(Me.txtNonCdlPowerUnits)
        Me.Controls.Add(Me.txtCdlPowerUnits)
        Me.Controls.Add(Me.txtNonCdlDrivers)
        Me.Controls.Add(Me.txtCdlDrivers)
        Me.Controls.Add(Me.ddlClientType)
        Me.Controls.Add(Me.ddlCarrierType)
        Me.Controls.Add(Me.ddlBillingState)
        Me.Controls.Add(Me.ddlAssignedTo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTrailers)
        Me.Controls.Add(Me.lblNonCdlPowerUnits)
        Me.Controls.Add(Me.lblCdlPowerUnits)
        Me.Controls.Add(Me.lblNonCdlDrivers)
        Me.Controls.Add(Me.lblCdlDrivers)
        Me.Controls.Add(Me.lblClientType)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblPhone3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkTimeSheetsRequired)
        Me.Controls.Add(Me.chkLogsRequired)
        Me.Controls.Add(Me.chkTanker)
        Me.Controls.Add(Me.chkPassengerCarrier)
        Me.Controls.Add(Me.chkHazmat)
        Me.Controls.Add(Me.chkIftaApplicable)
        Me.Controls.Add(Me.txtMcNumber)
        Me.Controls.Add(Me.txtDotNumber)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtPhone2)
        Me.Controls.Add(Me.txtPhone1)
        Me.Controls.Add(Me.txtBillingZip)
        Me.Controls.Add(Me.txtBillingCity)
        Me.Controls.Add(Me.txtBillingAddress2)
        Me.Controls.Add(Me.txtBillingAddress1)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.txtId)
        Me.Name = "ProspectEntry_ProspectInfo"
        Me.Size = New System.Drawing.Size(1145, 650)
        Me.grpLoad.ResumeLayout(False)
        Me.grpLoad.PerformLayout()
        CType(Me.gvLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.valLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
