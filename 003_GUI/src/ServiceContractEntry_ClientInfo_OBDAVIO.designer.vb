Partial Class ServiceContractEntry_ClientInfo_OBDAVIO
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServiceContractEntry_ClientInfo_OBDAVIO))
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.gvLoad = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpecialistId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpecialist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLoad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOvernight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTravel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPortalDefault = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEntered = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEdited = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpLoad = New System.Windows.Forms.GroupBox()
        Me.chkLoadPortalDefault = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtLoadMinutes = New GUI.NumericTextbox()
        Me.txtLoadHours = New GUI.NumericTextbox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtTravelMinutes = New GUI.NumericTextbox()
        Me.txtTravelHours = New GUI.NumericTextbox()
        Me.txtTravelTotal = New GUI.NumericTextbox()
        Me.txtOvernightTotal = New GUI.NumericTextbox()
        Me.txtLoadtotal = New GUI.NumericTextbox()
        Me.btnDeleteLoad = New System.Windows.Forms.Button()
        Me.btnNewLoad = New System.Windows.Forms.Button()
        Me.btnUpdateLoad = New System.Windows.Forms.Button()
        Me.txtOvernight = New GUI.NumericTextbox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ddlLoadSpecialist = New GUI.HintedComboBox()
        Me.lblActiveDrivers = New System.Windows.Forms.Label()
        Me.lblActiveVehicles = New System.Windows.Forms.Label()
        Me.txtActiveDrivers = New System.Windows.Forms.TextBox()
        Me.txtActiveVehicles_Trucks = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtMcNumber = New System.Windows.Forms.TextBox()
        Me.txtDot = New System.Windows.Forms.TextBox()
        Me.txtClientType = New System.Windows.Forms.TextBox()
        Me.chkHazmat = New System.Windows.Forms.CheckBox()
        Me.chkTanker = New System.Windows.Forms.CheckBox()
        Me.chkPassenger = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEdited = New System.Windows.Forms.TextBox()
        Me.txtEntered = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dtAnnualMileage = New System.Windows.Forms.DateTimePicker()
        Me.dtGrossRevenue = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.txtContact2Zip = New System.Windows.Forms.TextBox()
        Me.txtContact2City = New System.Windows.Forms.TextBox()
        Me.txtContact2Address = New System.Windows.Forms.TextBox()
        Me.txtContact2Email = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtContact2 = New System.Windows.Forms.TextBox()
        Me.txtContact1Zip = New System.Windows.Forms.TextBox()
        Me.txtContact1City = New System.Windows.Forms.TextBox()
        Me.txtContact1Address = New System.Windows.Forms.TextBox()
        Me.txtContact1Email = New System.Windows.Forms.TextBox()
        Me.txtContact1 = New System.Windows.Forms.TextBox()
        Me.btnEnable = New System.Windows.Forms.Button()
        Me.txtUSDOTPIN = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFMCSAUsername = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtFMCSAPassword = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtMileageBillFrom = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSplitMileageWith = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtActiveVehicles_Trailers = New System.Windows.Forms.TextBox()
        Me.txtDbaName = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtContact1Title = New System.Windows.Forms.TextBox()
        Me.txtContact2Title = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkIsAgency = New System.Windows.Forms.CheckBox()
        Me.lblDocsToBeSorted = New System.Windows.Forms.Label()
        Me.chkReviewPortalDocs = New System.Windows.Forms.CheckBox()
        Me.btnMarkAllDocsReviewed = New System.Windows.Forms.Button()
        Me.chkFMCSAAutoEnabled = New System.Windows.Forms.CheckBox()
        Me.txtFMCSALastRun = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.dtFMCSAStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtBillTo = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtTCSFMCSAPassword = New System.Windows.Forms.TextBox()
        Me.txtTCSFMCSAUserName = New System.Windows.Forms.TextBox()
        Me.txtEin = New System.Windows.Forms.TextBox()
        Me.ctlOperationClassification = New GUI.OperationClassificationControl()
        Me.ddlCarrierOperation = New GUI.HintedComboBox()
        Me.ddlState = New GUI.HintedComboBox()
        Me.btnSave = New GUI.PermissionButton()
        Me.ctlCommodityHauled = New GUI.CommodityHauledControl()
        Me.ddlContact2Phone3 = New GUI.HintedComboBox()
        Me.ddlContact2Phone2 = New GUI.HintedComboBox()
        Me.ddlContact2Phone1 = New GUI.HintedComboBox()
        Me.ddlContact1Phone3 = New GUI.HintedComboBox()
        Me.ddlContact1Phone2 = New GUI.HintedComboBox()
        Me.ddlContact1Phone1 = New GUI.HintedComboBox()
        Me.txtProjectedMiles = New GUI.NumericTextbox()
        Me.ddlSafetyRating = New GUI.HintedComboBox()
        Me.ddlContractManager = New GUI.HintedComboBox()
        Me.btnDelete = New GUI.PermissionButton()
        Me.ddlClient = New GUI.HintedComboBox()
        Me.txtAnnualMileage = New GUI.NumericTextbox()
        Me.txtGrossRevenue = New GUI.NumericTextbox()
        Me.ddlStatus = New GUI.HintedComboBox()
        Me.ddlContact2State = New GUI.HintedComboBox()
        Me.txtContact2Phone3 = New GUI.OptionallyMaskedTextBox()
        Me.txtContact2Phone2 = New GUI.OptionallyMaskedTextBox()
        Me.txtContact2Phone1 = New GUI.OptionallyMaskedTextBox()
        Me.ddlContact1State = New GUI.HintedComboBox()
        Me.txtContact1Phone3 = New GUI.OptionallyMaskedTextBox()
        Me.txtContact1Phone2 = New GUI.OptionallyMaskedTextBox()
        Me.txtContact1Phone1 = New GUI.OptionallyMaskedTextBox()
        Me.chkHouseholdGoods = New System.Windows.Forms.CheckBox()
        Me.pbTier1 = New System.Windows.Forms.PictureBox()
        Me.valLoad = New GUI.Validator()
        Me.validator = New GUI.Validator()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddlRegion = New GUI.HintedComboBox()
        CType(Me.gvLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLoad.SuspendLayout()
        CType(Me.pbTier1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.valLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(487, 303)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 171
        Me.Label34.Text = "Entered:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(188, 1096)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Travel Time Total:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Travel Time:"
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(201, 1070)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 13)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "Overnight Total:"
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(57, 1070)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(61, 13)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Load Total:"
        '
        'gvLoad
        '
        Me.gvLoad.AllowUserToAddRows = False
        Me.gvLoad.AllowUserToDeleteRows = False
        Me.gvLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.gvLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colSpecialistId, Me.colSpecialist, Me.colLoad, Me.colOvernight, Me.colTravel, Me.colPortalDefault, Me.colEntered, Me.colEdited})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvLoad.DefaultCellStyle = DataGridViewCellStyle4
        Me.gvLoad.Location = New System.Drawing.Point(6, 131)
        Me.gvLoad.Name = "gvLoad"
        Me.gvLoad.ReadOnly = True
        Me.gvLoad.Size = New System.Drawing.Size(361, 103)
        Me.gvLoad.TabIndex = 10
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Visible = False
        '
        'colSpecialistId
        '
        Me.colSpecialistId.HeaderText = "Specialist ID"
        Me.colSpecialistId.Name = "colSpecialistId"
        Me.colSpecialistId.ReadOnly = True
        Me.colSpecialistId.Visible = False
        '
        'colSpecialist
        '
        Me.colSpecialist.HeaderText = "Specialist"
        Me.colSpecialist.Name = "colSpecialist"
        Me.colSpecialist.ReadOnly = True
        '
        'colLoad
        '
        Me.colLoad.HeaderText = "Load"
        Me.colLoad.Name = "colLoad"
        Me.colLoad.ReadOnly = True
        '
        'colOvernight
        '
        Me.colOvernight.HeaderText = "Overnight"
        Me.colOvernight.Name = "colOvernight"
        Me.colOvernight.ReadOnly = True
        '
        'colTravel
        '
        Me.colTravel.HeaderText = "Travel Time"
        Me.colTravel.Name = "colTravel"
        Me.colTravel.ReadOnly = True
        '
        'colPortalDefault
        '
        Me.colPortalDefault.HeaderText = "Portal Default"
        Me.colPortalDefault.Name = "colPortalDefault"
        Me.colPortalDefault.ReadOnly = True
        '
        'colEntered
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colEntered.DefaultCellStyle = DataGridViewCellStyle5
        Me.colEntered.HeaderText = "Entered"
        Me.colEntered.Name = "colEntered"
        Me.colEntered.ReadOnly = True
        '
        'colEdited
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colEdited.DefaultCellStyle = DataGridViewCellStyle6
        Me.colEdited.HeaderText = "Edited"
        Me.colEdited.Name = "colEdited"
        Me.colEdited.ReadOnly = True
        '
        'grpLoad
        '
        Me.grpLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLoad.Controls.Add(Me.chkLoadPortalDefault)
        Me.grpLoad.Controls.Add(Me.Label49)
        Me.grpLoad.Controls.Add(Me.txtLoadMinutes)
        Me.grpLoad.Controls.Add(Me.txtLoadHours)
        Me.grpLoad.Controls.Add(Me.Label39)
        Me.grpLoad.Controls.Add(Me.txtTravelMinutes)
        Me.grpLoad.Controls.Add(Me.txtTravelHours)
        Me.grpLoad.Controls.Add(Me.Label5)
        Me.grpLoad.Controls.Add(Me.txtTravelTotal)
        Me.grpLoad.Controls.Add(Me.Label4)
        Me.grpLoad.Controls.Add(Me.Label44)
        Me.grpLoad.Controls.Add(Me.Label43)
        Me.grpLoad.Controls.Add(Me.txtOvernightTotal)
        Me.grpLoad.Controls.Add(Me.txtLoadtotal)
        Me.grpLoad.Controls.Add(Me.gvLoad)
        Me.grpLoad.Controls.Add(Me.btnDeleteLoad)
        Me.grpLoad.Controls.Add(Me.btnNewLoad)
        Me.grpLoad.Controls.Add(Me.btnUpdateLoad)
        Me.grpLoad.Controls.Add(Me.txtOvernight)
        Me.grpLoad.Controls.Add(Me.Label42)
        Me.grpLoad.Controls.Add(Me.Label41)
        Me.grpLoad.Controls.Add(Me.Label40)
        Me.grpLoad.Controls.Add(Me.ddlLoadSpecialist)
        Me.grpLoad.Location = New System.Drawing.Point(800, 37)
        Me.grpLoad.Name = "grpLoad"
        Me.grpLoad.Size = New System.Drawing.Size(373, 240)
        Me.grpLoad.TabIndex = 46
        Me.grpLoad.TabStop = False
        Me.grpLoad.Text = "OBDAVIO Assigned Specialist(s)"
        '
        'chkLoadPortalDefault
        '
        Me.chkLoadPortalDefault.AutoSize = True
        Me.chkLoadPortalDefault.Location = New System.Drawing.Point(182, 72)
        Me.chkLoadPortalDefault.Name = "chkLoadPortalDefault"
        Me.chkLoadPortalDefault.Size = New System.Drawing.Size(90, 17)
        Me.chkLoadPortalDefault.TabIndex = 407
        Me.chkLoadPortalDefault.Text = "Portal Default"
        Me.chkLoadPortalDefault.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(108, 50)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(10, 13)
        Me.Label49.TabIndex = 406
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
        Me.txtLoadMinutes.TabIndex = 2
        '
        'txtLoadHours
        '
        Me.txtLoadHours.allowDecimals = False
        Me.txtLoadHours.Location = New System.Drawing.Point(78, 46)
        Me.txtLoadHours.MaxLength = 3
        Me.txtLoadHours.Name = "txtLoadHours"
        Me.txtLoadHours.paddedLength = 0
        Me.txtLoadHours.Size = New System.Drawing.Size(30, 20)
        Me.txtLoadHours.TabIndex = 1
        Me.txtLoadHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(108, 76)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(10, 13)
        Me.Label39.TabIndex = 403
        Me.Label39.Text = ":"
        '
        'txtTravelMinutes
        '
        Me.txtTravelMinutes.allowDecimals = False
        Me.txtTravelMinutes.Location = New System.Drawing.Point(118, 72)
        Me.txtTravelMinutes.MaxLength = 2
        Me.txtTravelMinutes.Name = "txtTravelMinutes"
        Me.txtTravelMinutes.paddedLength = 2
        Me.txtTravelMinutes.Size = New System.Drawing.Size(20, 20)
        Me.txtTravelMinutes.TabIndex = 4
        '
        'txtTravelHours
        '
        Me.txtTravelHours.allowDecimals = False
        Me.txtTravelHours.Location = New System.Drawing.Point(78, 72)
        Me.txtTravelHours.MaxLength = 3
        Me.txtTravelHours.Name = "txtTravelHours"
        Me.txtTravelHours.paddedLength = 0
        Me.txtTravelHours.Size = New System.Drawing.Size(30, 20)
        Me.txtTravelHours.TabIndex = 3
        Me.txtTravelHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTravelTotal
        '
        Me.txtTravelTotal.allowDecimals = False
        Me.txtTravelTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTravelTotal.Enabled = False
        Me.txtTravelTotal.Location = New System.Drawing.Point(287, 1093)
        Me.txtTravelTotal.Name = "txtTravelTotal"
        Me.txtTravelTotal.paddedLength = 0
        Me.txtTravelTotal.Size = New System.Drawing.Size(80, 20)
        Me.txtTravelTotal.TabIndex = 15
        Me.txtTravelTotal.Text = "0"
        '
        'txtOvernightTotal
        '
        Me.txtOvernightTotal.allowDecimals = False
        Me.txtOvernightTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOvernightTotal.Enabled = False
        Me.txtOvernightTotal.Location = New System.Drawing.Point(287, 1067)
        Me.txtOvernightTotal.Name = "txtOvernightTotal"
        Me.txtOvernightTotal.paddedLength = 0
        Me.txtOvernightTotal.Size = New System.Drawing.Size(80, 20)
        Me.txtOvernightTotal.TabIndex = 12
        '
        'txtLoadtotal
        '
        Me.txtLoadtotal.allowDecimals = False
        Me.txtLoadtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLoadtotal.Enabled = False
        Me.txtLoadtotal.Location = New System.Drawing.Point(121, 1067)
        Me.txtLoadtotal.Name = "txtLoadtotal"
        Me.txtLoadtotal.paddedLength = 0
        Me.txtLoadtotal.Size = New System.Drawing.Size(80, 20)
        Me.txtLoadtotal.TabIndex = 11
        '
        'btnDeleteLoad
        '
        Me.btnDeleteLoad.Location = New System.Drawing.Point(266, 98)
        Me.btnDeleteLoad.Name = "btnDeleteLoad"
        Me.btnDeleteLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnDeleteLoad.TabIndex = 9
        Me.btnDeleteLoad.Text = "Delete"
        Me.btnDeleteLoad.UseVisualStyleBackColor = True
        '
        'btnNewLoad
        '
        Me.btnNewLoad.Location = New System.Drawing.Point(210, 98)
        Me.btnNewLoad.Name = "btnNewLoad"
        Me.btnNewLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnNewLoad.TabIndex = 8
        Me.btnNewLoad.Text = "New"
        Me.btnNewLoad.UseVisualStyleBackColor = True
        '
        'btnUpdateLoad
        '
        Me.btnUpdateLoad.Location = New System.Drawing.Point(154, 99)
        Me.btnUpdateLoad.Name = "btnUpdateLoad"
        Me.btnUpdateLoad.Size = New System.Drawing.Size(50, 23)
        Me.btnUpdateLoad.TabIndex = 7
        Me.btnUpdateLoad.Text = "Update"
        Me.btnUpdateLoad.UseVisualStyleBackColor = True
        '
        'txtOvernight
        '
        Me.txtOvernight.allowDecimals = True
        Me.txtOvernight.Location = New System.Drawing.Point(236, 46)
        Me.txtOvernight.Name = "txtOvernight"
        Me.txtOvernight.paddedLength = 0
        Me.txtOvernight.Size = New System.Drawing.Size(80, 20)
        Me.txtOvernight.TabIndex = 5
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(174, 49)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 13)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "Overnight:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(12, 49)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(60, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Load Time:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(7, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(55, 13)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "Specialist:"
        '
        'ddlLoadSpecialist
        '
        Me.ddlLoadSpecialist.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlLoadSpecialist.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlLoadSpecialist.FormattingEnabled = True
        Me.ddlLoadSpecialist.Location = New System.Drawing.Point(68, 19)
        Me.ddlLoadSpecialist.Name = "ddlLoadSpecialist"
        Me.ddlLoadSpecialist.Size = New System.Drawing.Size(248, 21)
        Me.ddlLoadSpecialist.Strict = True
        Me.ddlLoadSpecialist.TabIndex = 0
        '
        'lblActiveDrivers
        '
        Me.lblActiveDrivers.AutoSize = True
        Me.lblActiveDrivers.Location = New System.Drawing.Point(872, 7)
        Me.lblActiveDrivers.Name = "lblActiveDrivers"
        Me.lblActiveDrivers.Size = New System.Drawing.Size(76, 13)
        Me.lblActiveDrivers.TabIndex = 178
        Me.lblActiveDrivers.Text = "Active Drivers:"
        '
        'lblActiveVehicles
        '
        Me.lblActiveVehicles.AutoSize = True
        Me.lblActiveVehicles.Location = New System.Drawing.Point(601, 7)
        Me.lblActiveVehicles.Name = "lblActiveVehicles"
        Me.lblActiveVehicles.Size = New System.Drawing.Size(115, 13)
        Me.lblActiveVehicles.TabIndex = 177
        Me.lblActiveVehicles.Text = "Active Trucks/Trailers:"
        '
        'txtActiveDrivers
        '
        Me.txtActiveDrivers.Enabled = False
        Me.txtActiveDrivers.Location = New System.Drawing.Point(954, 4)
        Me.txtActiveDrivers.Name = "txtActiveDrivers"
        Me.txtActiveDrivers.Size = New System.Drawing.Size(85, 20)
        Me.txtActiveDrivers.TabIndex = 44
        '
        'txtActiveVehicles_Trucks
        '
        Me.txtActiveVehicles_Trucks.Enabled = False
        Me.txtActiveVehicles_Trucks.Location = New System.Drawing.Point(719, 4)
        Me.txtActiveVehicles_Trucks.Name = "txtActiveVehicles_Trucks"
        Me.txtActiveVehicles_Trucks.Size = New System.Drawing.Size(59, 20)
        Me.txtActiveVehicles_Trucks.TabIndex = 42
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(494, 329)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 172
        Me.Label35.Text = "Edited:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(46, 171)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(74, 13)
        Me.Label36.TabIndex = 184
        Me.Label36.Text = "Safety Rating:"
        '
        'txtMcNumber
        '
        Me.txtMcNumber.Location = New System.Drawing.Point(667, 64)
        Me.txtMcNumber.MaxLength = 50
        Me.txtMcNumber.Name = "txtMcNumber"
        Me.txtMcNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtMcNumber.TabIndex = 45
        '
        'txtDot
        '
        Me.txtDot.Location = New System.Drawing.Point(508, 64)
        Me.txtDot.MaxLength = 50
        Me.txtDot.Name = "txtDot"
        Me.txtDot.Size = New System.Drawing.Size(121, 20)
        Me.txtDot.TabIndex = 28
        '
        'txtClientType
        '
        Me.txtClientType.Enabled = False
        Me.txtClientType.Location = New System.Drawing.Point(127, 58)
        Me.txtClientType.Name = "txtClientType"
        Me.txtClientType.Size = New System.Drawing.Size(262, 20)
        Me.txtClientType.TabIndex = 2
        '
        'chkHazmat
        '
        Me.chkHazmat.AutoSize = True
        Me.chkHazmat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmat.Enabled = False
        Me.chkHazmat.Location = New System.Drawing.Point(14, 112)
        Me.chkHazmat.Name = "chkHazmat"
        Me.chkHazmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHazmat.Size = New System.Drawing.Size(71, 17)
        Me.chkHazmat.TabIndex = 5
        Me.chkHazmat.Text = "HAZMAT"
        Me.chkHazmat.UseVisualStyleBackColor = True
        '
        'chkTanker
        '
        Me.chkTanker.AutoSize = True
        Me.chkTanker.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTanker.Enabled = False
        Me.chkTanker.Location = New System.Drawing.Point(91, 112)
        Me.chkTanker.Name = "chkTanker"
        Me.chkTanker.Size = New System.Drawing.Size(82, 17)
        Me.chkTanker.TabIndex = 6
        Me.chkTanker.Text = "Cargo Tank"
        Me.chkTanker.UseVisualStyleBackColor = True
        '
        'chkPassenger
        '
        Me.chkPassenger.AutoSize = True
        Me.chkPassenger.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPassenger.Enabled = False
        Me.chkPassenger.Location = New System.Drawing.Point(179, 112)
        Me.chkPassenger.Name = "chkPassenger"
        Me.chkPassenger.Size = New System.Drawing.Size(109, 17)
        Me.chkPassenger.TabIndex = 7
        Me.chkPassenger.Text = "Passenger Carrier"
        Me.chkPassenger.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(454, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "USDOT:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(58, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Client Type:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Legal Name:"
        '
        'txtEdited
        '
        Me.txtEdited.Enabled = False
        Me.txtEdited.Location = New System.Drawing.Point(540, 326)
        Me.txtEdited.Name = "txtEdited"
        Me.txtEdited.Size = New System.Drawing.Size(248, 20)
        Me.txtEdited.TabIndex = 40
        '
        'txtEntered
        '
        Me.txtEntered.Enabled = False
        Me.txtEntered.Location = New System.Drawing.Point(540, 300)
        Me.txtEntered.Name = "txtEntered"
        Me.txtEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtEntered.TabIndex = 39
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(428, 197)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(106, 13)
        Me.Label33.TabIndex = 168
        Me.Label33.Text = "Commodities Hauled:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(474, 119)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(28, 13)
        Me.Label32.TabIndex = 163
        Me.Label32.Text = "EIN:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(422, 145)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 13)
        Me.Label31.TabIndex = 162
        Me.Label31.Text = "Annual Mileage"
        '
        'dtAnnualMileage
        '
        Me.dtAnnualMileage.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAnnualMileage.Location = New System.Drawing.Point(635, 142)
        Me.dtAnnualMileage.Name = "dtAnnualMileage"
        Me.dtAnnualMileage.Size = New System.Drawing.Size(100, 20)
        Me.dtAnnualMileage.TabIndex = 32
        '
        'dtGrossRevenue
        '
        Me.dtGrossRevenue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtGrossRevenue.Location = New System.Drawing.Point(635, 168)
        Me.dtGrossRevenue.Name = "dtGrossRevenue"
        Me.dtGrossRevenue.Size = New System.Drawing.Size(100, 20)
        Me.dtGrossRevenue.TabIndex = 34
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(418, 171)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 13)
        Me.Label30.TabIndex = 159
        Me.Label30.Text = "Gross Revenue:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(404, 346)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 13)
        Me.Label29.TabIndex = 158
        Me.Label29.Text = "Notes:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(462, 41)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 152
        Me.Label23.Text = "Status:"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(448, 349)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(340, 183)
        Me.txtNotes.TabIndex = 41
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(481, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 144
        Me.Label22.Text = "ID:"
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(508, 4)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(73, 20)
        Me.txtId.TabIndex = 26
        '
        'txtContact2Zip
        '
        Me.txtContact2Zip.Location = New System.Drawing.Point(983, 474)
        Me.txtContact2Zip.MaxLength = 50
        Me.txtContact2Zip.Name = "txtContact2Zip"
        Me.txtContact2Zip.Size = New System.Drawing.Size(121, 20)
        Me.txtContact2Zip.TabIndex = 140
        Me.txtContact2Zip.Visible = False
        '
        'txtContact2City
        '
        Me.txtContact2City.Location = New System.Drawing.Point(866, 476)
        Me.txtContact2City.MaxLength = 100
        Me.txtContact2City.Name = "txtContact2City"
        Me.txtContact2City.Size = New System.Drawing.Size(248, 20)
        Me.txtContact2City.TabIndex = 138
        Me.txtContact2City.Visible = False
        '
        'txtContact2Address
        '
        Me.txtContact2Address.Location = New System.Drawing.Point(896, 485)
        Me.txtContact2Address.MaxLength = 100
        Me.txtContact2Address.Name = "txtContact2Address"
        Me.txtContact2Address.Size = New System.Drawing.Size(248, 20)
        Me.txtContact2Address.TabIndex = 137
        Me.txtContact2Address.Visible = False
        '
        'txtContact2Email
        '
        Me.txtContact2Email.Location = New System.Drawing.Point(885, 485)
        Me.txtContact2Email.MaxLength = 100
        Me.txtContact2Email.Name = "txtContact2Email"
        Me.txtContact2Email.Size = New System.Drawing.Size(248, 20)
        Me.txtContact2Email.TabIndex = 136
        Me.txtContact2Email.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(65, 290)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 126
        Me.Label13.Text = "State/Zip:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(93, 264)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 125
        Me.Label12.Text = "City:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(30, 238)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 124
        Me.Label11.Text = "Physical Address:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(70, 370)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "Phone 3:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(70, 344)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 121
        Me.Label8.Text = "Phone 2:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(70, 318)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "Phone 1:"
        '
        'txtContact2
        '
        Me.txtContact2.Location = New System.Drawing.Point(911, 475)
        Me.txtContact2.MaxLength = 100
        Me.txtContact2.Name = "txtContact2"
        Me.txtContact2.Size = New System.Drawing.Size(248, 20)
        Me.txtContact2.TabIndex = 124
        Me.txtContact2.Visible = False
        '
        'txtContact1Zip
        '
        Me.txtContact1Zip.Location = New System.Drawing.Point(253, 287)
        Me.txtContact1Zip.MaxLength = 50
        Me.txtContact1Zip.Name = "txtContact1Zip"
        Me.txtContact1Zip.Size = New System.Drawing.Size(121, 20)
        Me.txtContact1Zip.TabIndex = 13
        '
        'txtContact1City
        '
        Me.txtContact1City.Location = New System.Drawing.Point(126, 261)
        Me.txtContact1City.MaxLength = 100
        Me.txtContact1City.Name = "txtContact1City"
        Me.txtContact1City.Size = New System.Drawing.Size(248, 20)
        Me.txtContact1City.TabIndex = 11
        '
        'txtContact1Address
        '
        Me.txtContact1Address.Location = New System.Drawing.Point(126, 235)
        Me.txtContact1Address.MaxLength = 100
        Me.txtContact1Address.Name = "txtContact1Address"
        Me.txtContact1Address.Size = New System.Drawing.Size(248, 20)
        Me.txtContact1Address.TabIndex = 10
        '
        'txtContact1Email
        '
        Me.txtContact1Email.Location = New System.Drawing.Point(819, 474)
        Me.txtContact1Email.MaxLength = 100
        Me.txtContact1Email.Name = "txtContact1Email"
        Me.txtContact1Email.Size = New System.Drawing.Size(248, 20)
        Me.txtContact1Email.TabIndex = 119
        Me.txtContact1Email.Visible = False
        '
        'txtContact1
        '
        Me.txtContact1.Location = New System.Drawing.Point(843, 474)
        Me.txtContact1.MaxLength = 100
        Me.txtContact1.Name = "txtContact1"
        Me.txtContact1.Size = New System.Drawing.Size(248, 20)
        Me.txtContact1.TabIndex = 110
        Me.txtContact1.Visible = False
        '
        'btnEnable
        '
        Me.btnEnable.Location = New System.Drawing.Point(395, 3)
        Me.btnEnable.Name = "btnEnable"
        Me.btnEnable.Size = New System.Drawing.Size(75, 23)
        Me.btnEnable.TabIndex = 51
        Me.btnEnable.Text = "Enable"
        Me.btnEnable.UseVisualStyleBackColor = True
        '
        'txtUSDOTPIN
        '
        Me.txtUSDOTPIN.Location = New System.Drawing.Point(508, 90)
        Me.txtUSDOTPIN.MaxLength = 50
        Me.txtUSDOTPIN.Name = "txtUSDOTPIN"
        Me.txtUSDOTPIN.Size = New System.Drawing.Size(121, 20)
        Me.txtUSDOTPIN.TabIndex = 29
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(433, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 186
        Me.Label24.Text = "USDOT PIN:"
        '
        'txtFMCSAUsername
        '
        Me.txtFMCSAUsername.Location = New System.Drawing.Point(928, 368)
        Me.txtFMCSAUsername.MaxLength = 50
        Me.txtFMCSAUsername.Name = "txtFMCSAUsername"
        Me.txtFMCSAUsername.Size = New System.Drawing.Size(121, 20)
        Me.txtFMCSAUsername.TabIndex = 206
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(800, 371)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 13)
        Me.Label25.TabIndex = 188
        Me.Label25.Text = "FMCSA User Name/PW:"
        '
        'txtFMCSAPassword
        '
        Me.txtFMCSAPassword.Location = New System.Drawing.Point(1054, 368)
        Me.txtFMCSAPassword.MaxLength = 50
        Me.txtFMCSAPassword.Name = "txtFMCSAPassword"
        Me.txtFMCSAPassword.Size = New System.Drawing.Size(121, 20)
        Me.txtFMCSAPassword.TabIndex = 207
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(863, 422)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(118, 13)
        Me.Label26.TabIndex = 190
        Me.Label26.Text = "OBDAVIO FMCSA User/PW:"
        Me.Label26.Visible = False
        '
        'txtMileageBillFrom
        '
        Me.txtMileageBillFrom.Location = New System.Drawing.Point(540, 222)
        Me.txtMileageBillFrom.MaxLength = 250
        Me.txtMileageBillFrom.Name = "txtMileageBillFrom"
        Me.txtMileageBillFrom.Size = New System.Drawing.Size(121, 20)
        Me.txtMileageBillFrom.TabIndex = 36
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(445, 225)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 13)
        Me.Label27.TabIndex = 192
        Me.Label27.Text = "Mileage Bill From:"
        '
        'txtSplitMileageWith
        '
        Me.txtSplitMileageWith.Location = New System.Drawing.Point(540, 248)
        Me.txtSplitMileageWith.MaxLength = 250
        Me.txtSplitMileageWith.Name = "txtSplitMileageWith"
        Me.txtSplitMileageWith.Size = New System.Drawing.Size(121, 20)
        Me.txtSplitMileageWith.TabIndex = 37
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(439, 251)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 13)
        Me.Label28.TabIndex = 194
        Me.Label28.Text = "Split Mileage With:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(420, 278)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(114, 13)
        Me.Label37.TabIndex = 196
        Me.Label37.Text = "Round Trip Miles/Visit:"
        '
        'txtActiveVehicles_Trailers
        '
        Me.txtActiveVehicles_Trailers.Enabled = False
        Me.txtActiveVehicles_Trailers.Location = New System.Drawing.Point(784, 4)
        Me.txtActiveVehicles_Trailers.Name = "txtActiveVehicles_Trailers"
        Me.txtActiveVehicles_Trailers.Size = New System.Drawing.Size(59, 20)
        Me.txtActiveVehicles_Trailers.TabIndex = 43
        '
        'txtDbaName
        '
        Me.txtDbaName.Location = New System.Drawing.Point(127, 32)
        Me.txtDbaName.MaxLength = 128
        Me.txtDbaName.Name = "txtDbaName"
        Me.txtDbaName.Size = New System.Drawing.Size(262, 20)
        Me.txtDbaName.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(58, 35)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(63, 13)
        Me.Label45.TabIndex = 199
        Me.Label45.Text = "DBA Name:"
        '
        'txtContact1Title
        '
        Me.txtContact1Title.Location = New System.Drawing.Point(885, 474)
        Me.txtContact1Title.MaxLength = 128
        Me.txtContact1Title.Name = "txtContact1Title"
        Me.txtContact1Title.Size = New System.Drawing.Size(248, 20)
        Me.txtContact1Title.TabIndex = 112
        Me.txtContact1Title.Visible = False
        '
        'txtContact2Title
        '
        Me.txtContact2Title.Location = New System.Drawing.Point(803, 486)
        Me.txtContact2Title.MaxLength = 128
        Me.txtContact2Title.Name = "txtContact2Title"
        Me.txtContact2Title.Size = New System.Drawing.Size(248, 20)
        Me.txtContact2Title.TabIndex = 125
        Me.txtContact2Title.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(635, 67)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(26, 13)
        Me.Label48.TabIndex = 210
        Me.Label48.Text = "MC:"
        '
        'chkIsAgency
        '
        Me.chkIsAgency.AutoSize = True
        Me.chkIsAgency.Location = New System.Drawing.Point(638, 39)
        Me.chkIsAgency.Name = "chkIsAgency"
        Me.chkIsAgency.Size = New System.Drawing.Size(122, 17)
        Me.chkIsAgency.TabIndex = 200
        Me.chkIsAgency.Text = "Employment Agency"
        Me.chkIsAgency.UseVisualStyleBackColor = True
        Me.chkIsAgency.Visible = False
        '
        'lblDocsToBeSorted
        '
        Me.lblDocsToBeSorted.BackColor = System.Drawing.Color.Yellow
        Me.lblDocsToBeSorted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocsToBeSorted.Location = New System.Drawing.Point(807, 322)
        Me.lblDocsToBeSorted.Name = "lblDocsToBeSorted"
        Me.lblDocsToBeSorted.Size = New System.Drawing.Size(145, 26)
        Me.lblDocsToBeSorted.TabIndex = 407
        Me.lblDocsToBeSorted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDocsToBeSorted.Visible = False
        '
        'chkReviewPortalDocs
        '
        Me.chkReviewPortalDocs.AutoSize = True
        Me.chkReviewPortalDocs.Location = New System.Drawing.Point(810, 299)
        Me.chkReviewPortalDocs.Name = "chkReviewPortalDocs"
        Me.chkReviewPortalDocs.Size = New System.Drawing.Size(149, 17)
        Me.chkReviewPortalDocs.TabIndex = 408
        Me.chkReviewPortalDocs.Text = "Review Portal Documents"
        Me.chkReviewPortalDocs.UseVisualStyleBackColor = True
        '
        'btnMarkAllDocsReviewed
        '
        Me.btnMarkAllDocsReviewed.Location = New System.Drawing.Point(964, 294)
        Me.btnMarkAllDocsReviewed.Name = "btnMarkAllDocsReviewed"
        Me.btnMarkAllDocsReviewed.Size = New System.Drawing.Size(166, 23)
        Me.btnMarkAllDocsReviewed.TabIndex = 409
        Me.btnMarkAllDocsReviewed.Text = "Mark All Docs as Reviewed"
        Me.btnMarkAllDocsReviewed.UseVisualStyleBackColor = True
        '
        'chkFMCSAAutoEnabled
        '
        Me.chkFMCSAAutoEnabled.AutoSize = True
        Me.chkFMCSAAutoEnabled.Location = New System.Drawing.Point(931, 408)
        Me.chkFMCSAAutoEnabled.Name = "chkFMCSAAutoEnabled"
        Me.chkFMCSAAutoEnabled.Size = New System.Drawing.Size(129, 17)
        Me.chkFMCSAAutoEnabled.TabIndex = 410
        Me.chkFMCSAAutoEnabled.Text = "FMCSA Auto Enabled"
        Me.chkFMCSAAutoEnabled.UseVisualStyleBackColor = True
        Me.chkFMCSAAutoEnabled.Visible = False
        '
        'txtFMCSALastRun
        '
        Me.txtFMCSALastRun.Enabled = False
        Me.txtFMCSALastRun.Location = New System.Drawing.Point(1055, 449)
        Me.txtFMCSALastRun.MaxLength = 50
        Me.txtFMCSALastRun.Name = "txtFMCSALastRun"
        Me.txtFMCSALastRun.Size = New System.Drawing.Size(121, 20)
        Me.txtFMCSALastRun.TabIndex = 411
        Me.txtFMCSALastRun.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(833, 449)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(119, 13)
        Me.Label50.TabIndex = 412
        Me.Label50.Text = "FMCSA Start/Last Run:"
        Me.Label50.Visible = False
        '
        'dtFMCSAStartDate
        '
        Me.dtFMCSAStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFMCSAStartDate.Location = New System.Drawing.Point(928, 449)
        Me.dtFMCSAStartDate.Name = "dtFMCSAStartDate"
        Me.dtFMCSAStartDate.Size = New System.Drawing.Size(121, 20)
        Me.dtFMCSAStartDate.TabIndex = 413
        Me.dtFMCSAStartDate.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(65, 512)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 13)
        Me.Label51.TabIndex = 424
        Me.Label51.Text = "State/Zip:"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(253, 509)
        Me.txtZip.MaxLength = 50
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(121, 20)
        Me.txtZip.TabIndex = 25
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(126, 483)
        Me.txtCity.MaxLength = 100
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(248, 20)
        Me.txtCity.TabIndex = 23
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(93, 486)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(27, 13)
        Me.Label52.TabIndex = 420
        Me.Label52.Text = "City:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(63, 460)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(57, 13)
        Me.Label53.TabIndex = 419
        Me.Label53.Text = "Address 2:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(63, 434)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(57, 13)
        Me.Label54.TabIndex = 418
        Me.Label54.Text = "Address 1:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(36, 408)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(84, 13)
        Me.Label55.TabIndex = 417
        Me.Label55.Text = "Mailing Address:"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(126, 457)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress2.TabIndex = 22
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(126, 431)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress1.TabIndex = 21
        '
        'txtBillTo
        '
        Me.txtBillTo.Location = New System.Drawing.Point(126, 405)
        Me.txtBillTo.MaxLength = 200
        Me.txtBillTo.Name = "txtBillTo"
        Me.txtBillTo.Size = New System.Drawing.Size(248, 20)
        Me.txtBillTo.TabIndex = 20
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(1, 87)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 13)
        Me.Label56.TabIndex = 425
        Me.Label56.Text = "Operation Classification:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(30, 145)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 427
        Me.Label57.Text = "Carrier Operation:"
        '
        'txtTCSFMCSAPassword
        '
        Me.txtTCSFMCSAPassword.Location = New System.Drawing.Point(1054, 419)
        Me.txtTCSFMCSAPassword.MaxLength = 50
        Me.txtTCSFMCSAPassword.Name = "txtTCSFMCSAPassword"
        Me.txtTCSFMCSAPassword.Size = New System.Drawing.Size(121, 20)
        Me.txtTCSFMCSAPassword.TabIndex = 430
        Me.txtTCSFMCSAPassword.Visible = False
        '
        'txtTCSFMCSAUserName
        '
        Me.txtTCSFMCSAUserName.Location = New System.Drawing.Point(928, 419)
        Me.txtTCSFMCSAUserName.MaxLength = 50
        Me.txtTCSFMCSAUserName.Name = "txtTCSFMCSAUserName"
        Me.txtTCSFMCSAUserName.Size = New System.Drawing.Size(121, 20)
        Me.txtTCSFMCSAUserName.TabIndex = 429
        Me.txtTCSFMCSAUserName.Visible = False
        '
        'txtEin
        '
        Me.txtEin.Location = New System.Drawing.Point(508, 116)
        Me.txtEin.Name = "txtEin"
        Me.txtEin.Size = New System.Drawing.Size(121, 20)
        Me.txtEin.TabIndex = 30
        '
        'ctlOperationClassification
        '
        Me.ctlOperationClassification.Location = New System.Drawing.Point(127, 83)
        Me.ctlOperationClassification.Name = "ctlOperationClassification"
        Me.ctlOperationClassification.SelectedId = 0
        Me.ctlOperationClassification.SelectedIds = CType(resources.GetObject("ctlOperationClassification.SelectedIds"), System.Collections.Generic.List(Of Integer))
        Me.ctlOperationClassification.SelectedOthers = CType(resources.GetObject("ctlOperationClassification.SelectedOthers"), System.Collections.Generic.List(Of String))
        Me.ctlOperationClassification.Size = New System.Drawing.Size(261, 20)
        Me.ctlOperationClassification.TabIndex = 4
        '
        'ddlCarrierOperation
        '
        Me.ddlCarrierOperation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCarrierOperation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCarrierOperation.FormattingEnabled = True
        Me.ddlCarrierOperation.Items.AddRange(New Object() {"", "Interstate", "Intrastate", "N/A"})
        Me.ddlCarrierOperation.Location = New System.Drawing.Point(126, 141)
        Me.ddlCarrierOperation.Name = "ddlCarrierOperation"
        Me.ddlCarrierOperation.Size = New System.Drawing.Size(262, 21)
        Me.ddlCarrierOperation.Strict = True
        Me.ddlCarrierOperation.TabIndex = 8
        '
        'ddlState
        '
        Me.ddlState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlState.FormattingEnabled = True
        Me.ddlState.Location = New System.Drawing.Point(126, 509)
        Me.ddlState.Name = "ddlState"
        Me.ddlState.Size = New System.Drawing.Size(121, 21)
        Me.ddlState.Strict = True
        Me.ddlState.TabIndex = 24
        '
        'btnSave
        '
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(1087, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'ctlCommodityHauled
        '
        Me.ctlCommodityHauled.Location = New System.Drawing.Point(540, 194)
        Me.ctlCommodityHauled.Name = "ctlCommodityHauled"
        Me.ctlCommodityHauled.SelectedId = 0
        Me.ctlCommodityHauled.SelectedIds = CType(resources.GetObject("ctlCommodityHauled.SelectedIds"), System.Collections.Generic.List(Of Integer))
        Me.ctlCommodityHauled.SelectedOthers = CType(resources.GetObject("ctlCommodityHauled.SelectedOthers"), System.Collections.Generic.List(Of String))
        Me.ctlCommodityHauled.Size = New System.Drawing.Size(248, 20)
        Me.ctlCommodityHauled.TabIndex = 35
        '
        'ddlContact2Phone3
        '
        Me.ddlContact2Phone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact2Phone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact2Phone3.FormattingEnabled = True
        Me.ddlContact2Phone3.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlContact2Phone3.Location = New System.Drawing.Point(970, 485)
        Me.ddlContact2Phone3.Name = "ddlContact2Phone3"
        Me.ddlContact2Phone3.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact2Phone3.Strict = True
        Me.ddlContact2Phone3.TabIndex = 135
        Me.ddlContact2Phone3.Visible = False
        '
        'ddlContact2Phone2
        '
        Me.ddlContact2Phone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact2Phone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact2Phone2.FormattingEnabled = True
        Me.ddlContact2Phone2.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlContact2Phone2.Location = New System.Drawing.Point(1037, 486)
        Me.ddlContact2Phone2.Name = "ddlContact2Phone2"
        Me.ddlContact2Phone2.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact2Phone2.Strict = True
        Me.ddlContact2Phone2.TabIndex = 133
        Me.ddlContact2Phone2.Visible = False
        '
        'ddlContact2Phone1
        '
        Me.ddlContact2Phone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact2Phone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact2Phone1.FormattingEnabled = True
        Me.ddlContact2Phone1.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlContact2Phone1.Location = New System.Drawing.Point(995, 475)
        Me.ddlContact2Phone1.Name = "ddlContact2Phone1"
        Me.ddlContact2Phone1.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact2Phone1.Strict = True
        Me.ddlContact2Phone1.TabIndex = 131
        Me.ddlContact2Phone1.Visible = False
        '
        'ddlContact1Phone3
        '
        Me.ddlContact1Phone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact1Phone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact1Phone3.FormattingEnabled = True
        Me.ddlContact1Phone3.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlContact1Phone3.Location = New System.Drawing.Point(253, 367)
        Me.ddlContact1Phone3.Name = "ddlContact1Phone3"
        Me.ddlContact1Phone3.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact1Phone3.Strict = True
        Me.ddlContact1Phone3.TabIndex = 19
        '
        'ddlContact1Phone2
        '
        Me.ddlContact1Phone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact1Phone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact1Phone2.FormattingEnabled = True
        Me.ddlContact1Phone2.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlContact1Phone2.Location = New System.Drawing.Point(253, 341)
        Me.ddlContact1Phone2.Name = "ddlContact1Phone2"
        Me.ddlContact1Phone2.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact1Phone2.Strict = True
        Me.ddlContact1Phone2.TabIndex = 17
        '
        'ddlContact1Phone1
        '
        Me.ddlContact1Phone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact1Phone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact1Phone1.FormattingEnabled = True
        Me.ddlContact1Phone1.Items.AddRange(New Object() {"", "Cell", "Main Office", "Direct Office", "Fax", "Other"})
        Me.ddlContact1Phone1.Location = New System.Drawing.Point(253, 315)
        Me.ddlContact1Phone1.Name = "ddlContact1Phone1"
        Me.ddlContact1Phone1.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact1Phone1.Strict = True
        Me.ddlContact1Phone1.TabIndex = 15
        '
        'txtProjectedMiles
        '
        Me.txtProjectedMiles.allowDecimals = False
        Me.txtProjectedMiles.Location = New System.Drawing.Point(540, 274)
        Me.txtProjectedMiles.Name = "txtProjectedMiles"
        Me.txtProjectedMiles.paddedLength = 0
        Me.txtProjectedMiles.Size = New System.Drawing.Size(100, 20)
        Me.txtProjectedMiles.TabIndex = 38
        '
        'ddlSafetyRating
        '
        Me.ddlSafetyRating.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSafetyRating.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSafetyRating.FormattingEnabled = True
        Me.ddlSafetyRating.Items.AddRange(New Object() {"Not Rated", "Satisfactory", "Conditional", "Unsatisfactory"})
        Me.ddlSafetyRating.Location = New System.Drawing.Point(126, 168)
        Me.ddlSafetyRating.Name = "ddlSafetyRating"
        Me.ddlSafetyRating.Size = New System.Drawing.Size(262, 21)
        Me.ddlSafetyRating.Strict = True
        Me.ddlSafetyRating.TabIndex = 9
        '
        'ddlContractManager
        '
        Me.ddlContractManager.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContractManager.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContractManager.FormattingEnabled = True
        Me.ddlContractManager.Location = New System.Drawing.Point(791, 474)
        Me.ddlContractManager.Name = "ddlContractManager"
        Me.ddlContractManager.Size = New System.Drawing.Size(248, 21)
        Me.ddlContractManager.Strict = True
        Me.ddlContractManager.TabIndex = 300
        Me.ddlContractManager.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.HasPermission = True
        Me.btnDelete.Location = New System.Drawing.Point(1087, 509)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 400
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ddlClient
        '
        Me.ddlClient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlClient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlClient.Enabled = False
        Me.ddlClient.FormattingEnabled = True
        Me.ddlClient.Location = New System.Drawing.Point(127, 4)
        Me.ddlClient.Name = "ddlClient"
        Me.ddlClient.Size = New System.Drawing.Size(262, 21)
        Me.ddlClient.Strict = True
        Me.ddlClient.TabIndex = 0
        '
        'txtAnnualMileage
        '
        Me.txtAnnualMileage.allowDecimals = True
        Me.txtAnnualMileage.Location = New System.Drawing.Point(508, 142)
        Me.txtAnnualMileage.Name = "txtAnnualMileage"
        Me.txtAnnualMileage.paddedLength = 0
        Me.txtAnnualMileage.Size = New System.Drawing.Size(121, 20)
        Me.txtAnnualMileage.TabIndex = 31
        '
        'txtGrossRevenue
        '
        Me.txtGrossRevenue.allowDecimals = True
        Me.txtGrossRevenue.Location = New System.Drawing.Point(508, 168)
        Me.txtGrossRevenue.Name = "txtGrossRevenue"
        Me.txtGrossRevenue.paddedLength = 0
        Me.txtGrossRevenue.Size = New System.Drawing.Size(121, 20)
        Me.txtGrossRevenue.TabIndex = 33
        '
        'ddlStatus
        '
        Me.ddlStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlStatus.FormattingEnabled = True
        Me.ddlStatus.Location = New System.Drawing.Point(508, 37)
        Me.ddlStatus.Name = "ddlStatus"
        Me.ddlStatus.Size = New System.Drawing.Size(121, 21)
        Me.ddlStatus.Strict = True
        Me.ddlStatus.TabIndex = 27
        '
        'ddlContact2State
        '
        Me.ddlContact2State.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact2State.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact2State.FormattingEnabled = True
        Me.ddlContact2State.Location = New System.Drawing.Point(885, 473)
        Me.ddlContact2State.Name = "ddlContact2State"
        Me.ddlContact2State.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact2State.Strict = True
        Me.ddlContact2State.TabIndex = 139
        Me.ddlContact2State.Visible = False
        '
        'txtContact2Phone3
        '
        Me.txtContact2Phone3.Location = New System.Drawing.Point(911, 474)
        Me.txtContact2Phone3.Mask = "(999) 000-0000"
        Me.txtContact2Phone3.Masked = True
        Me.txtContact2Phone3.Name = "txtContact2Phone3"
        Me.txtContact2Phone3.ReadOnly = False
        Me.txtContact2Phone3.Size = New System.Drawing.Size(121, 20)
        Me.txtContact2Phone3.TabIndex = 134
        Me.txtContact2Phone3.Visible = False
        '
        'txtContact2Phone2
        '
        Me.txtContact2Phone2.Location = New System.Drawing.Point(885, 475)
        Me.txtContact2Phone2.Mask = "(999) 000-0000"
        Me.txtContact2Phone2.Masked = True
        Me.txtContact2Phone2.Name = "txtContact2Phone2"
        Me.txtContact2Phone2.ReadOnly = False
        Me.txtContact2Phone2.Size = New System.Drawing.Size(121, 20)
        Me.txtContact2Phone2.TabIndex = 132
        Me.txtContact2Phone2.Visible = False
        '
        'txtContact2Phone1
        '
        Me.txtContact2Phone1.Location = New System.Drawing.Point(918, 475)
        Me.txtContact2Phone1.Mask = "(999) 000-0000"
        Me.txtContact2Phone1.Masked = True
        Me.txtContact2Phone1.Name = "txtContact2Phone1"
        Me.txtContact2Phone1.ReadOnly = False
        Me.txtContact2Phone1.Size = New System.Drawing.Size(121, 20)
        Me.txtContact2Phone1.TabIndex = 130
        Me.txtContact2Phone1.Visible = False
        '
        'ddlContact1State
        '
        Me.ddlContact1State.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContact1State.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContact1State.FormattingEnabled = True
        Me.ddlContact1State.Location = New System.Drawing.Point(126, 287)
        Me.ddlContact1State.Name = "ddlContact1State"
        Me.ddlContact1State.Size = New System.Drawing.Size(121, 21)
        Me.ddlContact1State.Strict = True
        Me.ddlContact1State.TabIndex = 12
        '
        'txtContact1Phone3
        '
        Me.txtContact1Phone3.Location = New System.Drawing.Point(126, 367)
        Me.txtContact1Phone3.Mask = "(999) 000-0000"
        Me.txtContact1Phone3.Masked = True
        Me.txtContact1Phone3.Name = "txtContact1Phone3"
        Me.txtContact1Phone3.ReadOnly = False
        Me.txtContact1Phone3.Size = New System.Drawing.Size(121, 20)
        Me.txtContact1Phone3.TabIndex = 18
        '
        'txtContact1Phone2
        '
        Me.txtContact1Phone2.Location = New System.Drawing.Point(126, 341)
        Me.txtContact1Phone2.Mask = "(999) 000-0000"
        Me.txtContact1Phone2.Masked = True
        Me.txtContact1Phone2.Name = "txtContact1Phone2"
        Me.txtContact1Phone2.ReadOnly = False
        Me.txtContact1Phone2.Size = New System.Drawing.Size(121, 20)
        Me.txtContact1Phone2.TabIndex = 16
        '
        'txtContact1Phone1
        '
        Me.txtContact1Phone1.Location = New System.Drawing.Point(126, 315)
        Me.txtContact1Phone1.Mask = "(999) 000-0000"
        Me.txtContact1Phone1.Masked = True
        Me.txtContact1Phone1.Name = "txtContact1Phone1"
        Me.txtContact1Phone1.ReadOnly = False
        Me.txtContact1Phone1.Size = New System.Drawing.Size(121, 20)
        Me.txtContact1Phone1.TabIndex = 14
        '
        'chkHouseholdGoods
        '
        Me.chkHouseholdGoods.AutoSize = True
        Me.chkHouseholdGoods.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHouseholdGoods.Enabled = False
        Me.chkHouseholdGoods.Location = New System.Drawing.Point(294, 112)
        Me.chkHouseholdGoods.Name = "chkHouseholdGoods"
        Me.chkHouseholdGoods.Size = New System.Drawing.Size(111, 17)
        Me.chkHouseholdGoods.TabIndex = 431
        Me.chkHouseholdGoods.Text = "Household Goods"
        Me.chkHouseholdGoods.UseVisualStyleBackColor = True
        '
        'pbTier1
        '
        Me.pbTier1.Image = My.Resources.Resources.Star
        Me.pbTier1.Location = New System.Drawing.Point(3, 3)
        Me.pbTier1.Name = "pbTier1"
        Me.pbTier1.Size = New System.Drawing.Size(49, 55)
        Me.pbTier1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTier1.TabIndex = 432
        Me.pbTier1.TabStop = False
        Me.pbTier1.Visible = False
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(75, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 434
        Me.Label6.Text = "Region:"
        '
        'ddlRegion
        '
        Me.ddlRegion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlRegion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlRegion.FormattingEnabled = True
        Me.ddlRegion.Location = New System.Drawing.Point(126, 195)
        Me.ddlRegion.Name = "ddlRegion"
        Me.ddlRegion.Size = New System.Drawing.Size(263, 21)
        Me.ddlRegion.Strict = True
        Me.ddlRegion.TabIndex = 433
        '
        'ServiceContractEntry_ClientInfo_OBDAVIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddlRegion)
        Me.Controls.Add(Me.pbTier1)
        Me.Controls.Add(Me.chkHouseholdGoods)
        Me.Controls.Add(Me.txtEin)
        Me.Controls.Add(Me.txtTCSFMCSAPassword)
        Me.Controls.Add(Me.txtTCSFMCSAUserName)
        Me.Controls.Add(Me.ctlOperationClassification)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.ddlCarrierOperation)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.ddlState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtBillTo)
        Me.Controls.Add(Me.dtFMCSAStartDate)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.txtFMCSALastRun)
        Me.Controls.Add(Me.chkFMCSAAutoEnabled)
        Me.Controls.Add(Me.btnMarkAllDocsReviewed)
        Me.Controls.Add(Me.chkReviewPortalDocs)
        Me.Controls.Add(Me.lblDocsToBeSorted)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkIsAgency)
        Me.Controls.Add(Me.ctlCommodityHauled)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.ddlContact2Phone3)
        Me.Controls.Add(Me.ddlContact2Phone2)
        Me.Controls.Add(Me.ddlContact2Phone1)
        Me.Controls.Add(Me.ddlContact1Phone3)
        Me.Controls.Add(Me.ddlContact1Phone2)
        Me.Controls.Add(Me.ddlContact1Phone1)
        Me.Controls.Add(Me.txtContact2Title)
        Me.Controls.Add(Me.txtContact1Title)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtDbaName)
        Me.Controls.Add(Me.txtActiveVehicles_Trailers)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtProjectedMiles)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtSplitMileageWith)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtMileageBillFrom)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtFMCSAPassword)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtFMCSAUsername)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtUSDOTPIN)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.grpLoad)
        Me.Controls.Add(Me.lblActiveDrivers)
        Me.Controls.Add(Me.lblActiveVehicles)
        Me.Controls.Add(Me.txtActiveDrivers)
        Me.Controls.Add(Me.txtActiveVehicles_Trucks)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.ddlSafetyRating)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtMcNumber)
        Me.Controls.Add(Me.txtDot)
        Me.Controls.Add(Me.txtClientType)
        Me.Controls.Add(Me.chkHazmat)
        Me.Controls.Add(Me.chkTanker)
        Me.Controls.Add(Me.chkPassenger)
        Me.Controls.Add(Me.ddlContractManager)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddlClient)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEdited)
        Me.Controls.Add(Me.txtEntered)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtAnnualMileage)
        Me.Controls.Add(Me.txtGrossRevenue)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.dtAnnualMileage)
        Me.Controls.Add(Me.dtGrossRevenue)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.ddlStatus)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.txtContact2Zip)
        Me.Controls.Add(Me.ddlContact2State)
        Me.Controls.Add(Me.txtContact2City)
        Me.Controls.Add(Me.txtContact2Address)
        Me.Controls.Add(Me.txtContact2Email)
        Me.Controls.Add(Me.txtContact2Phone3)
        Me.Controls.Add(Me.txtContact2Phone2)
        Me.Controls.Add(Me.txtContact2Phone1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtContact2)
        Me.Controls.Add(Me.txtContact1Zip)
        Me.Controls.Add(Me.ddlContact1State)
        Me.Controls.Add(Me.txtContact1City)
        Me.Controls.Add(Me.txtContact1Address)
        Me.Controls.Add(Me.txtContact1Email)
        Me.Controls.Add(Me.txtContact1Phone3)
        Me.Controls.Add(Me.txtContact1Phone2)
        Me.Controls.Add(Me.txtContact1Phone1)
        Me.Controls.Add(Me.txtContact1)
        Me.Controls.Add(Me.btnEnable)
        Me.MinimumSize = New System.Drawing.Size(1114, 500)
        Me.Name = "ServiceContractEntry_ClientInfo_OBDAVIO"
        Me.Size = New System.Drawing.Size(1176, 555)
        CType(Me.gvLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLoad.ResumeLayout(False)
        Me.grpLoad.PerformLayout()
        CType(Me.pbTier1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.valLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
