Partial Class VendorEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label12 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim NameLabel As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Address1Label As System.Windows.Forms.Label
        Dim Address2Label As System.Windows.Forms.Label
        Dim CityLabel As System.Windows.Forms.Label
        Dim PhoneLabel As System.Windows.Forms.Label
        Dim EmailLabel As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim FaxLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VendorEntry))
        Me.cmbVendorType = New System.Windows.Forms.ComboBox()
        Me.btnDocuments = New System.Windows.Forms.Button()
        Me.txtEditedBy = New System.Windows.Forms.TextBox()
        Me.txtEnteredBy = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.chkInActive = New System.Windows.Forms.CheckBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnNewCustomer = New System.Windows.Forms.Button()
        Me.btnSaveCustomer = New System.Windows.Forms.Button()
        Me.btnDeleteCustomer = New System.Windows.Forms.Button()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.MaskedTextBox()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.txtContactFax = New System.Windows.Forms.TextBox()
        Me.txtContactPhone2 = New System.Windows.Forms.TextBox()
        Me.txtContactPhone1 = New System.Windows.Forms.TextBox()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.cmbContactState = New System.Windows.Forms.ComboBox()
        Me.txtContactAddress = New System.Windows.Forms.TextBox()
        Me.txtContactCity = New System.Windows.Forms.TextBox()
        Me.txtContactZip = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtObviVioCollectionSiteLinkId = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chkExcludeFromSearch = New System.Windows.Forms.CheckBox()
        Me.txtObviVioId = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gvTests = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ddlEBATSystem = New System.Windows.Forms.ComboBox()
        Me.ddlEBAT = New System.Windows.Forms.ComboBox()
        Me.ddlECCFSystem = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ddlDirectObservationNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlAfterHoursTestingNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlDOTPhysicalExamsNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlDOTBreathAlcohol = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ddlOnSiteTesting = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ddlTruckTrailerParkingAvailable = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ddlECCF = New System.Windows.Forms.ComboBox()
        Me.ddlDirectObservation = New System.Windows.Forms.ComboBox()
        Me.ddlNonBreathAlcoholNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlNonBreathAlcohol = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ddlAfterHoursTesting = New System.Windows.Forms.ComboBox()
        Me.ddlNonDrugInstantNetwork = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ddlNonDrugInstant = New System.Windows.Forms.ComboBox()
        Me.ddlDOTPhysicalExams = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ddlNonDrugOralNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlNonDrugOral = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ddlNonDrugHairNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlNonDrugHair = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ddlNonDrug10PanelNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlNonDrug10Panel = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ddlNonDrug5PanelNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlNonDrug5Panel = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ddlDOTBreathAlcoholNetwork = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ddlDOTDrugNetwork = New System.Windows.Forms.ComboBox()
        Me.ddlDOTDrug = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtDirectObservationOverageFee = New NumericTextbox()
        Me.txtDirectObservationFee = New NumericTextbox()
        Me.txtAfterHoursTestingOverageFee = New NumericTextbox()
        Me.txtAfterHoursTestingFee = New NumericTextbox()
        Me.txtDOTPhysicalExamOverageFee = New NumericTextbox()
        Me.txtDOTPhysicalExamFee = New NumericTextbox()
        Me.txtNonAlcoholOverageFee = New NumericTextbox()
        Me.txtNonAlcoholFee = New NumericTextbox()
        Me.txtNonDrugInstantOverageFee = New NumericTextbox()
        Me.txtNonDrugInstantFee = New NumericTextbox()
        Me.txtNonDrugOralOverageFee = New NumericTextbox()
        Me.txtNonDrugOralFee = New NumericTextbox()
        Me.txtNonDrugHairOverageFee = New NumericTextbox()
        Me.txtNonDrugHairFee = New NumericTextbox()
        Me.txtNonDrug10PanelOverageFee = New NumericTextbox()
        Me.txtNonDrug10PanelFee = New NumericTextbox()
        Me.txtNonDrug5PanelOverageFee = New NumericTextbox()
        Me.txtNonDrug5PanelFee = New NumericTextbox()
        Me.txtDOTAlcoholOverageFee = New NumericTextbox()
        Me.txtDOTAlcoholFee = New NumericTextbox()
        Me.txtDOTDrugOverageFee = New NumericTextbox()
        Me.txtDOTDrugFee = New NumericTextbox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.chkClosedLunchSunday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenSunday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseSunday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseSunday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenSunday = New System.Windows.Forms.DateTimePicker()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.chkClosedLunchSaturday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenSaturday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseSaturday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseSaturday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenSaturday = New System.Windows.Forms.DateTimePicker()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.chkClosedLunchFriday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenFriday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseFriday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseFriday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenFriday = New System.Windows.Forms.DateTimePicker()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.chkClosedLunchThursday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenThursday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseThursday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseThursday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenThursday = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkClosedLunchWednesday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenWednesday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseWednesday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseWednesday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenWednesday = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkClosedLunchTuesday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenTuesday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseTuesday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseTuesday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenTuesday = New System.Windows.Forms.DateTimePicker()
        Me.chkSunday = New System.Windows.Forms.CheckBox()
        Me.chkSaturday = New System.Windows.Forms.CheckBox()
        Me.chkFriday = New System.Windows.Forms.CheckBox()
        Me.chkThursday = New System.Windows.Forms.CheckBox()
        Me.chkWednesday = New System.Windows.Forms.CheckBox()
        Me.chkTuesday = New System.Windows.Forms.CheckBox()
        Me.chkMonday = New System.Windows.Forms.CheckBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkClosedLunchMonday = New System.Windows.Forms.CheckBox()
        Me.dtLunchOpenMonday = New System.Windows.Forms.DateTimePicker()
        Me.dtLunchCloseMonday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeCloseMonday = New System.Windows.Forms.DateTimePicker()
        Me.dtTimeOpenMonday = New System.Windows.Forms.DateTimePicker()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnCADelete = New System.Windows.Forms.Button()
        Me.btnCANew = New System.Windows.Forms.Button()
        Me.btnCASave = New System.Windows.Forms.Button()
        Me.txtCAID = New System.Windows.Forms.TextBox()
        Me.cmbCAContract = New System.Windows.Forms.ComboBox()
        Me.txtCAAcctNumber = New System.Windows.Forms.TextBox()
        Me.txtCAOverageFee = New System.Windows.Forms.TextBox()
        Me.txtCANotes = New System.Windows.Forms.TextBox()
        Me.dgCA = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.gvHistory = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOldValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNewValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEditBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ddlVendor = New GUI.HintedComboBox()
        Label12 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        NameLabel = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Address1Label = New System.Windows.Forms.Label()
        Address2Label = New System.Windows.Forms.Label()
        CityLabel = New System.Windows.Forms.Label()
        PhoneLabel = New System.Windows.Forms.Label()
        EmailLabel = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        FaxLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label30 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gvTests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgCA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.gvHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(361, 61)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(34, 13)
        Label12.TabIndex = 445
        Label12.Text = "Type:"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(700, 6)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(38, 13)
        Label14.TabIndex = 441
        Label14.Text = "Notes:"
        '
        'NameLabel
        '
        NameLabel.AutoSize = True
        NameLabel.Location = New System.Drawing.Point(15, 35)
        NameLabel.Name = "NameLabel"
        NameLabel.Size = New System.Drawing.Size(38, 13)
        NameLabel.TabIndex = 437
        NameLabel.Text = "Name:"
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(15, 273)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(62, 13)
        Label27.TabIndex = 443
        Label27.Text = "Entered By:"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(15, 299)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(78, 13)
        Label28.TabIndex = 444
        Label28.Text = "Last Edited By:"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(15, 244)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(49, 13)
        Label16.TabIndex = 464
        Label16.Text = "Website:"
        '
        'Address1Label
        '
        Address1Label.AutoSize = True
        Address1Label.Location = New System.Drawing.Point(15, 61)
        Address1Label.Name = "Address1Label"
        Address1Label.Size = New System.Drawing.Size(54, 13)
        Address1Label.TabIndex = 459
        Address1Label.Text = "Address1:"
        '
        'Address2Label
        '
        Address2Label.AutoSize = True
        Address2Label.Location = New System.Drawing.Point(15, 87)
        Address2Label.Name = "Address2Label"
        Address2Label.Size = New System.Drawing.Size(54, 13)
        Address2Label.TabIndex = 460
        Address2Label.Text = "Address2:"
        '
        'CityLabel
        '
        CityLabel.AutoSize = True
        CityLabel.Location = New System.Drawing.Point(15, 113)
        CityLabel.Name = "CityLabel"
        CityLabel.Size = New System.Drawing.Size(77, 13)
        CityLabel.TabIndex = 461
        CityLabel.Text = "City/State/Zip:"
        '
        'PhoneLabel
        '
        PhoneLabel.AutoSize = True
        PhoneLabel.Location = New System.Drawing.Point(15, 140)
        PhoneLabel.Name = "PhoneLabel"
        PhoneLabel.Size = New System.Drawing.Size(50, 13)
        PhoneLabel.TabIndex = 462
        PhoneLabel.Text = "Phone 1:"
        '
        'EmailLabel
        '
        EmailLabel.AutoSize = True
        EmailLabel.Location = New System.Drawing.Point(15, 218)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(35, 13)
        EmailLabel.TabIndex = 463
        EmailLabel.Text = "Email:"
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(15, 166)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(50, 13)
        Label15.TabIndex = 466
        Label15.Text = "Phone 2:"
        '
        'FaxLabel
        '
        FaxLabel.AutoSize = True
        FaxLabel.Location = New System.Drawing.Point(15, 192)
        FaxLabel.Name = "FaxLabel"
        FaxLabel.Size = New System.Drawing.Size(27, 13)
        FaxLabel.TabIndex = 465
        FaxLabel.Text = "Fax:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(359, 140)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 13)
        Label1.TabIndex = 468
        Label1.Text = "Contact:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(359, 192)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(50, 13)
        Label3.TabIndex = 476
        Label3.Text = "Phone 2:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(359, 218)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(27, 13)
        Label4.TabIndex = 475
        Label4.Text = "Fax:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(359, 166)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(50, 13)
        Label5.TabIndex = 473
        Label5.Text = "Phone 1:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(359, 244)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(35, 13)
        Label6.TabIndex = 474
        Label6.Text = "Email:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(359, 271)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(48, 13)
        Label7.TabIndex = 481
        Label7.Text = "Address:"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(359, 297)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(77, 13)
        Label8.TabIndex = 482
        Label8.Text = "City/State/Zip:"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(10, 9)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(50, 13)
        Label9.TabIndex = 307
        Label9.Text = "Contract:"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Location = New System.Drawing.Point(457, 9)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(52, 13)
        Label29.TabIndex = 306
        Label29.Text = "Acct Nbr:"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Location = New System.Drawing.Point(648, 9)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(72, 13)
        Label30.TabIndex = 304
        Label30.Text = "Overage Fee:"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(10, 36)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(38, 13)
        Label31.TabIndex = 305
        Label31.Text = "Notes:"
        '
        'cmbVendorType
        '
        Me.cmbVendorType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVendorType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVendorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVendorType.FormattingEnabled = True
        Me.cmbVendorType.Location = New System.Drawing.Point(442, 58)
        Me.cmbVendorType.Name = "cmbVendorType"
        Me.cmbVendorType.Size = New System.Drawing.Size(248, 21)
        Me.cmbVendorType.TabIndex = 31
        '
        'btnDocuments
        '
        Me.btnDocuments.Location = New System.Drawing.Point(630, 12)
        Me.btnDocuments.Name = "btnDocuments"
        Me.btnDocuments.Size = New System.Drawing.Size(103, 29)
        Me.btnDocuments.TabIndex = 432
        Me.btnDocuments.Text = "Documents"
        Me.btnDocuments.UseVisualStyleBackColor = True
        '
        'txtEditedBy
        '
        Me.txtEditedBy.Enabled = False
        Me.txtEditedBy.Location = New System.Drawing.Point(98, 296)
        Me.txtEditedBy.Name = "txtEditedBy"
        Me.txtEditedBy.Size = New System.Drawing.Size(239, 20)
        Me.txtEditedBy.TabIndex = 425
        '
        'txtEnteredBy
        '
        Me.txtEnteredBy.Enabled = False
        Me.txtEnteredBy.Location = New System.Drawing.Point(98, 270)
        Me.txtEnteredBy.Name = "txtEnteredBy"
        Me.txtEnteredBy.Size = New System.Drawing.Size(239, 20)
        Me.txtEnteredBy.TabIndex = 424
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(742, 6)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(430, 255)
        Me.txtNotes.TabIndex = 65
        '
        'chkInActive
        '
        Me.chkInActive.AutoSize = True
        Me.chkInActive.Location = New System.Drawing.Point(281, 8)
        Me.chkInActive.Name = "chkInActive"
        Me.chkInActive.Size = New System.Drawing.Size(65, 17)
        Me.chkInActive.TabIndex = 1
        Me.chkInActive.Text = "InActive"
        Me.chkInActive.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(98, 6)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(106, 20)
        Me.txtID.TabIndex = 417
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 438
        Me.Label2.Text = "ID:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(98, 32)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(248, 20)
        Me.txtName.TabIndex = 2
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(13, 17)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(77, 13)
        Me.Label60.TabIndex = 436
        Me.Label60.Text = "Select Vendor:"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(1066, 12)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(103, 29)
        Me.btnExit.TabIndex = 435
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNewCustomer
        '
        Me.btnNewCustomer.Location = New System.Drawing.Point(848, 12)
        Me.btnNewCustomer.Name = "btnNewCustomer"
        Me.btnNewCustomer.Size = New System.Drawing.Size(103, 29)
        Me.btnNewCustomer.TabIndex = 433
        Me.btnNewCustomer.Text = "New"
        Me.btnNewCustomer.UseVisualStyleBackColor = True
        '
        'btnSaveCustomer
        '
        Me.btnSaveCustomer.Location = New System.Drawing.Point(957, 12)
        Me.btnSaveCustomer.Name = "btnSaveCustomer"
        Me.btnSaveCustomer.Size = New System.Drawing.Size(103, 29)
        Me.btnSaveCustomer.TabIndex = 434
        Me.btnSaveCustomer.Text = "Save"
        Me.btnSaveCustomer.UseVisualStyleBackColor = True
        '
        'btnDeleteCustomer
        '
        Me.btnDeleteCustomer.Location = New System.Drawing.Point(739, 12)
        Me.btnDeleteCustomer.Name = "btnDeleteCustomer"
        Me.btnDeleteCustomer.Size = New System.Drawing.Size(103, 29)
        Me.btnDeleteCustomer.TabIndex = 431
        Me.btnDeleteCustomer.Text = "Delete"
        Me.btnDeleteCustomer.UseVisualStyleBackColor = True
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(98, 189)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(248, 20)
        Me.txtFax.TabIndex = 10
        '
        'txtPhone2
        '
        Me.txtPhone2.Location = New System.Drawing.Point(98, 163)
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Size = New System.Drawing.Size(248, 20)
        Me.txtPhone2.TabIndex = 9
        '
        'txtPhone1
        '
        Me.txtPhone1.Location = New System.Drawing.Point(98, 137)
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.Size = New System.Drawing.Size(248, 20)
        Me.txtPhone1.TabIndex = 8
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(98, 241)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(248, 20)
        Me.txtWebsite.TabIndex = 12
        '
        'cmbState
        '
        Me.cmbState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(206, 110)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(65, 21)
        Me.cmbState.TabIndex = 6
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(98, 58)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress1.TabIndex = 3
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(98, 84)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress2.TabIndex = 4
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(98, 110)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(102, 20)
        Me.txtCity.TabIndex = 5
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(277, 111)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(69, 20)
        Me.txtZip.TabIndex = 7
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(98, 215)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtEmail.TabIndex = 11
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(442, 137)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(248, 20)
        Me.txtContact.TabIndex = 33
        '
        'txtContactFax
        '
        Me.txtContactFax.Location = New System.Drawing.Point(442, 215)
        Me.txtContactFax.Name = "txtContactFax"
        Me.txtContactFax.Size = New System.Drawing.Size(248, 20)
        Me.txtContactFax.TabIndex = 36
        '
        'txtContactPhone2
        '
        Me.txtContactPhone2.Location = New System.Drawing.Point(442, 189)
        Me.txtContactPhone2.Name = "txtContactPhone2"
        Me.txtContactPhone2.Size = New System.Drawing.Size(248, 20)
        Me.txtContactPhone2.TabIndex = 35
        '
        'txtContactPhone1
        '
        Me.txtContactPhone1.Location = New System.Drawing.Point(442, 163)
        Me.txtContactPhone1.Name = "txtContactPhone1"
        Me.txtContactPhone1.Size = New System.Drawing.Size(248, 20)
        Me.txtContactPhone1.TabIndex = 34
        '
        'txtContactEmail
        '
        Me.txtContactEmail.Location = New System.Drawing.Point(442, 241)
        Me.txtContactEmail.Name = "txtContactEmail"
        Me.txtContactEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtContactEmail.TabIndex = 37
        '
        'cmbContactState
        '
        Me.cmbContactState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbContactState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbContactState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContactState.FormattingEnabled = True
        Me.cmbContactState.Location = New System.Drawing.Point(550, 294)
        Me.cmbContactState.Name = "cmbContactState"
        Me.cmbContactState.Size = New System.Drawing.Size(65, 21)
        Me.cmbContactState.TabIndex = 40
        '
        'txtContactAddress
        '
        Me.txtContactAddress.Location = New System.Drawing.Point(442, 268)
        Me.txtContactAddress.Name = "txtContactAddress"
        Me.txtContactAddress.Size = New System.Drawing.Size(248, 20)
        Me.txtContactAddress.TabIndex = 38
        '
        'txtContactCity
        '
        Me.txtContactCity.Location = New System.Drawing.Point(442, 294)
        Me.txtContactCity.Name = "txtContactCity"
        Me.txtContactCity.Size = New System.Drawing.Size(102, 20)
        Me.txtContactCity.TabIndex = 39
        '
        'txtContactZip
        '
        Me.txtContactZip.Location = New System.Drawing.Point(621, 295)
        Me.txtContactZip.Name = "txtContactZip"
        Me.txtContactZip.Size = New System.Drawing.Size(69, 20)
        Me.txtContactZip.TabIndex = 41
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(11, 47)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1195, 638)
        Me.TabControl1.TabIndex = 483
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtObviVioCollectionSiteLinkId)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.chkExcludeFromSearch)
        Me.TabPage1.Controls.Add(Me.txtObviVioId)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.txtID)
        Me.TabPage1.Controls.Add(Me.cmbContactState)
        Me.TabPage1.Controls.Add(Label28)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Me.txtContactAddress)
        Me.TabPage1.Controls.Add(Label27)
        Me.TabPage1.Controls.Add(Label8)
        Me.TabPage1.Controls.Add(NameLabel)
        Me.TabPage1.Controls.Add(Me.txtContactCity)
        Me.TabPage1.Controls.Add(Label14)
        Me.TabPage1.Controls.Add(Me.txtContactZip)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Controls.Add(Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Label4)
        Me.TabPage1.Controls.Add(Me.chkInActive)
        Me.TabPage1.Controls.Add(Me.txtContactFax)
        Me.TabPage1.Controls.Add(Me.txtNotes)
        Me.TabPage1.Controls.Add(Me.txtContactPhone2)
        Me.TabPage1.Controls.Add(Me.txtEnteredBy)
        Me.TabPage1.Controls.Add(Me.txtContactPhone1)
        Me.TabPage1.Controls.Add(Me.txtEditedBy)
        Me.TabPage1.Controls.Add(Label5)
        Me.TabPage1.Controls.Add(Label6)
        Me.TabPage1.Controls.Add(Me.cmbVendorType)
        Me.TabPage1.Controls.Add(Me.txtContactEmail)
        Me.TabPage1.Controls.Add(Label12)
        Me.TabPage1.Controls.Add(Me.txtContact)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Label1)
        Me.TabPage1.Controls.Add(EmailLabel)
        Me.TabPage1.Controls.Add(Label15)
        Me.TabPage1.Controls.Add(PhoneLabel)
        Me.TabPage1.Controls.Add(FaxLabel)
        Me.TabPage1.Controls.Add(Me.txtZip)
        Me.TabPage1.Controls.Add(Me.txtFax)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(Me.txtPhone2)
        Me.TabPage1.Controls.Add(CityLabel)
        Me.TabPage1.Controls.Add(Me.txtPhone1)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Label16)
        Me.TabPage1.Controls.Add(Address2Label)
        Me.TabPage1.Controls.Add(Me.txtWebsite)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.cmbState)
        Me.TabPage1.Controls.Add(Address1Label)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1187, 612)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Vendor Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtObviVioCollectionSiteLinkId
        '
        Me.txtObviVioCollectionSiteLinkId.Location = New System.Drawing.Point(526, 32)
        Me.txtObviVioCollectionSiteLinkId.MaxLength = 500
        Me.txtObviVioCollectionSiteLinkId.Name = "txtObviVioCollectionSiteLinkId"
        Me.txtObviVioCollectionSiteLinkId.Size = New System.Drawing.Size(164, 20)
        Me.txtObviVioCollectionSiteLinkId.TabIndex = 496
        Me.txtObviVioCollectionSiteLinkId.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(361, 35)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(159, 13)
        Me.Label33.TabIndex = 497
        Me.Label33.Text = "obviVio Collection Site Link ID:"
        Me.Label33.Visible = False
        '
        'chkExcludeFromSearch
        '
        Me.chkExcludeFromSearch.AutoSize = True
        Me.chkExcludeFromSearch.Location = New System.Drawing.Point(724, 297)
        Me.chkExcludeFromSearch.Name = "chkExcludeFromSearch"
        Me.chkExcludeFromSearch.Size = New System.Drawing.Size(194, 17)
        Me.chkExcludeFromSearch.TabIndex = 495
        Me.chkExcludeFromSearch.Text = "Exclude from Collection Site Search"
        Me.chkExcludeFromSearch.UseVisualStyleBackColor = True
        '
        'txtObviVioId
        '
        Me.txtObviVioId.Location = New System.Drawing.Point(442, 6)
        Me.txtObviVioId.MaxLength = 500
        Me.txtObviVioId.Name = "txtObviVioId"
        Me.txtObviVioId.Size = New System.Drawing.Size(248, 20)
        Me.txtObviVioId.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(361, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 493
        Me.Label20.Text = "obviVio ID:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.gvTests)
        Me.GroupBox1.Controls.Add(Me.dtEnd)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.dtStart)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 325)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1175, 284)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Drug && Alcohol Tests"
        '
        'gvTests
        '
        Me.gvTests.AllowUserToAddRows = False
        Me.gvTests.AllowUserToDeleteRows = False
        Me.gvTests.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvTests.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvTests.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column17, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16})
        Me.gvTests.Location = New System.Drawing.Point(6, 45)
        Me.gvTests.Name = "gvTests"
        Me.gvTests.Size = New System.Drawing.Size(1163, 233)
        Me.gvTests.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.HeaderText = "Contract Id"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Contract Name"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Test Id"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        DataGridViewCellStyle30.Format = "d"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle30
        Me.Column4.HeaderText = "Collection Date"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Driver"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Test Type"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Billable"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Status"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Completed"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "CCF"
        Me.Column10.Name = "Column10"
        '
        'Column17
        '
        Me.Column17.HeaderText = "DPQ"
        Me.Column17.Name = "Column17"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Test Results"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        DataGridViewCellStyle31.Format = "d"
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle31
        Me.Column12.HeaderText = "Due Date"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Invoice"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "Notes"
        Me.Column14.Name = "Column14"
        '
        'Column15
        '
        Me.Column15.HeaderText = "Entered"
        Me.Column15.Name = "Column15"
        '
        'Column16
        '
        Me.Column16.HeaderText = "Edited"
        Me.Column16.Name = "Column16"
        '
        'dtEnd
        '
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEnd.Location = New System.Drawing.Point(211, 19)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(100, 20)
        Me.dtEnd.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(186, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "to:"
        '
        'dtStart
        '
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStart.Location = New System.Drawing.Point(80, 19)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(100, 20)
        Me.dtStart.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Date Range:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.ddlEBATSystem)
        Me.TabPage4.Controls.Add(Me.ddlEBAT)
        Me.TabPage4.Controls.Add(Me.ddlECCFSystem)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.Label52)
        Me.TabPage4.Controls.Add(Me.ddlDirectObservationNetwork)
        Me.TabPage4.Controls.Add(Me.ddlAfterHoursTestingNetwork)
        Me.TabPage4.Controls.Add(Me.ddlDOTPhysicalExamsNetwork)
        Me.TabPage4.Controls.Add(Me.ddlDOTBreathAlcohol)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.ddlOnSiteTesting)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.ddlTruckTrailerParkingAvailable)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.ddlECCF)
        Me.TabPage4.Controls.Add(Me.ddlDirectObservation)
        Me.TabPage4.Controls.Add(Me.ddlNonBreathAlcoholNetwork)
        Me.TabPage4.Controls.Add(Me.ddlNonBreathAlcohol)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.ddlAfterHoursTesting)
        Me.TabPage4.Controls.Add(Me.ddlNonDrugInstantNetwork)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.ddlNonDrugInstant)
        Me.TabPage4.Controls.Add(Me.ddlDOTPhysicalExams)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.ddlNonDrugOralNetwork)
        Me.TabPage4.Controls.Add(Me.ddlNonDrugOral)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.ddlNonDrugHairNetwork)
        Me.TabPage4.Controls.Add(Me.ddlNonDrugHair)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.ddlNonDrug10PanelNetwork)
        Me.TabPage4.Controls.Add(Me.ddlNonDrug10Panel)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.ddlNonDrug5PanelNetwork)
        Me.TabPage4.Controls.Add(Me.ddlNonDrug5Panel)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.ddlDOTBreathAlcoholNetwork)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.ddlDOTDrugNetwork)
        Me.TabPage4.Controls.Add(Me.ddlDOTDrug)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.txtDirectObservationOverageFee)
        Me.TabPage4.Controls.Add(Me.txtDirectObservationFee)
        Me.TabPage4.Controls.Add(Me.txtAfterHoursTestingOverageFee)
        Me.TabPage4.Controls.Add(Me.txtAfterHoursTestingFee)
        Me.TabPage4.Controls.Add(Me.txtDOTPhysicalExamOverageFee)
        Me.TabPage4.Controls.Add(Me.txtDOTPhysicalExamFee)
        Me.TabPage4.Controls.Add(Me.txtNonAlcoholOverageFee)
        Me.TabPage4.Controls.Add(Me.txtNonAlcoholFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrugInstantOverageFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrugInstantFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrugOralOverageFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrugOralFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrugHairOverageFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrugHairFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrug10PanelOverageFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrug10PanelFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrug5PanelOverageFee)
        Me.TabPage4.Controls.Add(Me.txtNonDrug5PanelFee)
        Me.TabPage4.Controls.Add(Me.txtDOTAlcoholOverageFee)
        Me.TabPage4.Controls.Add(Me.txtDOTAlcoholFee)
        Me.TabPage4.Controls.Add(Me.txtDOTDrugOverageFee)
        Me.TabPage4.Controls.Add(Me.txtDOTDrugFee)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1187, 612)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Pricing"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(231, 484)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 13)
        Me.Label21.TabIndex = 567
        Me.Label21.Text = "Clinic Offers?"
        '
        'ddlEBATSystem
        '
        Me.ddlEBATSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlEBATSystem.FormattingEnabled = True
        Me.ddlEBATSystem.Items.AddRange(New Object() {"", "FormFox", "Obvivio"})
        Me.ddlEBATSystem.Location = New System.Drawing.Point(323, 443)
        Me.ddlEBATSystem.Name = "ddlEBATSystem"
        Me.ddlEBATSystem.Size = New System.Drawing.Size(96, 21)
        Me.ddlEBATSystem.TabIndex = 566
        '
        'ddlEBAT
        '
        Me.ddlEBAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlEBAT.FormattingEnabled = True
        Me.ddlEBAT.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlEBAT.Location = New System.Drawing.Point(234, 443)
        Me.ddlEBAT.Name = "ddlEBAT"
        Me.ddlEBAT.Size = New System.Drawing.Size(66, 21)
        Me.ddlEBAT.TabIndex = 565
        '
        'ddlECCFSystem
        '
        Me.ddlECCFSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlECCFSystem.FormattingEnabled = True
        Me.ddlECCFSystem.Items.AddRange(New Object() {"", "FormFox", "Obvivio"})
        Me.ddlECCFSystem.Location = New System.Drawing.Point(323, 415)
        Me.ddlECCFSystem.Name = "ddlECCFSystem"
        Me.ddlECCFSystem.Size = New System.Drawing.Size(96, 21)
        Me.ddlECCFSystem.TabIndex = 564
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(340, 394)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(69, 13)
        Me.Label55.TabIndex = 563
        Me.Label55.Text = "System Used"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(231, 394)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(69, 13)
        Me.Label56.TabIndex = 562
        Me.Label56.Text = "Clinic Offers?"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(344, 269)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(65, 13)
        Me.Label53.TabIndex = 561
        Me.Label53.Text = "In Network?"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(231, 269)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(69, 13)
        Me.Label54.TabIndex = 560
        Me.Label54.Text = "Clinic Offers?"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(543, 269)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(69, 13)
        Me.Label51.TabIndex = 555
        Me.Label51.Text = "Overage Fee"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(447, 269)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 13)
        Me.Label52.TabIndex = 554
        Me.Label52.Text = "Service Fee"
        '
        'ddlDirectObservationNetwork
        '
        Me.ddlDirectObservationNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDirectObservationNetwork.FormattingEnabled = True
        Me.ddlDirectObservationNetwork.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlDirectObservationNetwork.Location = New System.Drawing.Point(323, 344)
        Me.ddlDirectObservationNetwork.Name = "ddlDirectObservationNetwork"
        Me.ddlDirectObservationNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlDirectObservationNetwork.TabIndex = 551
        '
        'ddlAfterHoursTestingNetwork
        '
        Me.ddlAfterHoursTestingNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlAfterHoursTestingNetwork.FormattingEnabled = True
        Me.ddlAfterHoursTestingNetwork.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlAfterHoursTestingNetwork.Location = New System.Drawing.Point(323, 317)
        Me.ddlAfterHoursTestingNetwork.Name = "ddlAfterHoursTestingNetwork"
        Me.ddlAfterHoursTestingNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlAfterHoursTestingNetwork.TabIndex = 550
        '
        'ddlDOTPhysicalExamsNetwork
        '
        Me.ddlDOTPhysicalExamsNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDOTPhysicalExamsNetwork.FormattingEnabled = True
        Me.ddlDOTPhysicalExamsNetwork.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlDOTPhysicalExamsNetwork.Location = New System.Drawing.Point(323, 289)
        Me.ddlDOTPhysicalExamsNetwork.Name = "ddlDOTPhysicalExamsNetwork"
        Me.ddlDOTPhysicalExamsNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlDOTPhysicalExamsNetwork.TabIndex = 549
        '
        'ddlDOTBreathAlcohol
        '
        Me.ddlDOTBreathAlcohol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDOTBreathAlcohol.FormattingEnabled = True
        Me.ddlDOTBreathAlcohol.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlDOTBreathAlcohol.Location = New System.Drawing.Point(234, 63)
        Me.ddlDOTBreathAlcohol.Name = "ddlDOTBreathAlcohol"
        Me.ddlDOTBreathAlcohol.Size = New System.Drawing.Size(66, 21)
        Me.ddlDOTBreathAlcohol.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(194, 446)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(34, 13)
        Me.Label50.TabIndex = 548
        Me.Label50.Text = "eBAT"
        '
        'ddlOnSiteTesting
        '
        Me.ddlOnSiteTesting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlOnSiteTesting.FormattingEnabled = True
        Me.ddlOnSiteTesting.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlOnSiteTesting.Location = New System.Drawing.Point(234, 536)
        Me.ddlOnSiteTesting.Name = "ddlOnSiteTesting"
        Me.ddlOnSiteTesting.Size = New System.Drawing.Size(66, 21)
        Me.ddlOnSiteTesting.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(148, 539)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 13)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "On-Site Testing"
        '
        'ddlTruckTrailerParkingAvailable
        '
        Me.ddlTruckTrailerParkingAvailable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlTruckTrailerParkingAvailable.FormattingEnabled = True
        Me.ddlTruckTrailerParkingAvailable.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlTruckTrailerParkingAvailable.Location = New System.Drawing.Point(234, 505)
        Me.ddlTruckTrailerParkingAvailable.Name = "ddlTruckTrailerParkingAvailable"
        Me.ddlTruckTrailerParkingAvailable.Size = New System.Drawing.Size(66, 21)
        Me.ddlTruckTrailerParkingAvailable.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(74, 508)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(154, 13)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Truck/Trailer Parking Available"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(195, 418)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 13)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "eCCF"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(133, 347)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "Direct Observation"
        '
        'ddlECCF
        '
        Me.ddlECCF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlECCF.FormattingEnabled = True
        Me.ddlECCF.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlECCF.Location = New System.Drawing.Point(234, 415)
        Me.ddlECCF.Name = "ddlECCF"
        Me.ddlECCF.Size = New System.Drawing.Size(66, 21)
        Me.ddlECCF.TabIndex = 8
        '
        'ddlDirectObservation
        '
        Me.ddlDirectObservation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDirectObservation.FormattingEnabled = True
        Me.ddlDirectObservation.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlDirectObservation.Location = New System.Drawing.Point(234, 344)
        Me.ddlDirectObservation.Name = "ddlDirectObservation"
        Me.ddlDirectObservation.Size = New System.Drawing.Size(66, 21)
        Me.ddlDirectObservation.TabIndex = 11
        '
        'ddlNonBreathAlcoholNetwork
        '
        Me.ddlNonBreathAlcoholNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonBreathAlcoholNetwork.FormattingEnabled = True
        Me.ddlNonBreathAlcoholNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN"})
        Me.ddlNonBreathAlcoholNetwork.Location = New System.Drawing.Point(323, 219)
        Me.ddlNonBreathAlcoholNetwork.Name = "ddlNonBreathAlcoholNetwork"
        Me.ddlNonBreathAlcoholNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlNonBreathAlcoholNetwork.TabIndex = 545
        '
        'ddlNonBreathAlcohol
        '
        Me.ddlNonBreathAlcohol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonBreathAlcohol.FormattingEnabled = True
        Me.ddlNonBreathAlcohol.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlNonBreathAlcohol.Location = New System.Drawing.Point(234, 219)
        Me.ddlNonBreathAlcohol.Name = "ddlNonBreathAlcohol"
        Me.ddlNonBreathAlcohol.Size = New System.Drawing.Size(66, 21)
        Me.ddlNonBreathAlcohol.TabIndex = 544
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(65, 222)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(163, 13)
        Me.Label49.TabIndex = 543
        Me.Label49.Text = "Non-DOT Breath Alcohol Testing"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(130, 320)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(98, 13)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "After-Hours Testing"
        '
        'ddlAfterHoursTesting
        '
        Me.ddlAfterHoursTesting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlAfterHoursTesting.FormattingEnabled = True
        Me.ddlAfterHoursTesting.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlAfterHoursTesting.Location = New System.Drawing.Point(234, 317)
        Me.ddlAfterHoursTesting.Name = "ddlAfterHoursTesting"
        Me.ddlAfterHoursTesting.Size = New System.Drawing.Size(66, 21)
        Me.ddlAfterHoursTesting.TabIndex = 3
        '
        'ddlNonDrugInstantNetwork
        '
        Me.ddlNonDrugInstantNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrugInstantNetwork.FormattingEnabled = True
        Me.ddlNonDrugInstantNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network"})
        Me.ddlNonDrugInstantNetwork.Location = New System.Drawing.Point(323, 193)
        Me.ddlNonDrugInstantNetwork.Name = "ddlNonDrugInstantNetwork"
        Me.ddlNonDrugInstantNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlNonDrugInstantNetwork.TabIndex = 540
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(122, 292)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(106, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "DOT Physical Exams"
        '
        'ddlNonDrugInstant
        '
        Me.ddlNonDrugInstant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrugInstant.FormattingEnabled = True
        Me.ddlNonDrugInstant.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlNonDrugInstant.Location = New System.Drawing.Point(234, 193)
        Me.ddlNonDrugInstant.Name = "ddlNonDrugInstant"
        Me.ddlNonDrugInstant.Size = New System.Drawing.Size(66, 21)
        Me.ddlNonDrugInstant.TabIndex = 539
        '
        'ddlDOTPhysicalExams
        '
        Me.ddlDOTPhysicalExams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDOTPhysicalExams.FormattingEnabled = True
        Me.ddlDOTPhysicalExams.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlDOTPhysicalExams.Location = New System.Drawing.Point(234, 289)
        Me.ddlDOTPhysicalExams.Name = "ddlDOTPhysicalExams"
        Me.ddlDOTPhysicalExams.Size = New System.Drawing.Size(66, 21)
        Me.ddlDOTPhysicalExams.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(25, 196)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(203, 13)
        Me.Label48.TabIndex = 538
        Me.Label48.Text = "Non-DOT Instant Drug Testing (10 Panel)"
        '
        'ddlNonDrugOralNetwork
        '
        Me.ddlNonDrugOralNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrugOralNetwork.FormattingEnabled = True
        Me.ddlNonDrugOralNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN", "PSC"})
        Me.ddlNonDrugOralNetwork.Location = New System.Drawing.Point(323, 167)
        Me.ddlNonDrugOralNetwork.Name = "ddlNonDrugOralNetwork"
        Me.ddlNonDrugOralNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlNonDrugOralNetwork.TabIndex = 535
        '
        'ddlNonDrugOral
        '
        Me.ddlNonDrugOral.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrugOral.FormattingEnabled = True
        Me.ddlNonDrugOral.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlNonDrugOral.Location = New System.Drawing.Point(234, 167)
        Me.ddlNonDrugOral.Name = "ddlNonDrugOral"
        Me.ddlNonDrugOral.Size = New System.Drawing.Size(66, 21)
        Me.ddlNonDrugOral.TabIndex = 534
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(59, 170)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(169, 13)
        Me.Label47.TabIndex = 533
        Me.Label47.Text = "Non-DOT Oral Fluids Drug Testing"
        '
        'ddlNonDrugHairNetwork
        '
        Me.ddlNonDrugHairNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrugHairNetwork.FormattingEnabled = True
        Me.ddlNonDrugHairNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN"})
        Me.ddlNonDrugHairNetwork.Location = New System.Drawing.Point(323, 141)
        Me.ddlNonDrugHairNetwork.Name = "ddlNonDrugHairNetwork"
        Me.ddlNonDrugHairNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlNonDrugHairNetwork.TabIndex = 530
        '
        'ddlNonDrugHair
        '
        Me.ddlNonDrugHair.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrugHair.FormattingEnabled = True
        Me.ddlNonDrugHair.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlNonDrugHair.Location = New System.Drawing.Point(234, 141)
        Me.ddlNonDrugHair.Name = "ddlNonDrugHair"
        Me.ddlNonDrugHair.Size = New System.Drawing.Size(66, 21)
        Me.ddlNonDrugHair.TabIndex = 529
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(89, 144)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(139, 13)
        Me.Label46.TabIndex = 528
        Me.Label46.Text = "Non-DOT Hair Drug Testing"
        '
        'ddlNonDrug10PanelNetwork
        '
        Me.ddlNonDrug10PanelNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrug10PanelNetwork.FormattingEnabled = True
        Me.ddlNonDrug10PanelNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN"})
        Me.ddlNonDrug10PanelNetwork.Location = New System.Drawing.Point(323, 115)
        Me.ddlNonDrug10PanelNetwork.Name = "ddlNonDrug10PanelNetwork"
        Me.ddlNonDrug10PanelNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlNonDrug10PanelNetwork.TabIndex = 525
        '
        'ddlNonDrug10Panel
        '
        Me.ddlNonDrug10Panel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrug10Panel.FormattingEnabled = True
        Me.ddlNonDrug10Panel.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlNonDrug10Panel.Location = New System.Drawing.Point(234, 115)
        Me.ddlNonDrug10Panel.Name = "ddlNonDrug10Panel"
        Me.ddlNonDrug10Panel.Size = New System.Drawing.Size(66, 21)
        Me.ddlNonDrug10Panel.TabIndex = 524
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(32, 118)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(196, 13)
        Me.Label45.TabIndex = 523
        Me.Label45.Text = "Non-DOT Urine Drug Testing (10 Panel)"
        '
        'ddlNonDrug5PanelNetwork
        '
        Me.ddlNonDrug5PanelNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrug5PanelNetwork.FormattingEnabled = True
        Me.ddlNonDrug5PanelNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN"})
        Me.ddlNonDrug5PanelNetwork.Location = New System.Drawing.Point(323, 89)
        Me.ddlNonDrug5PanelNetwork.Name = "ddlNonDrug5PanelNetwork"
        Me.ddlNonDrug5PanelNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlNonDrug5PanelNetwork.TabIndex = 520
        '
        'ddlNonDrug5Panel
        '
        Me.ddlNonDrug5Panel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlNonDrug5Panel.FormattingEnabled = True
        Me.ddlNonDrug5Panel.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlNonDrug5Panel.Location = New System.Drawing.Point(234, 89)
        Me.ddlNonDrug5Panel.Name = "ddlNonDrug5Panel"
        Me.ddlNonDrug5Panel.Size = New System.Drawing.Size(66, 21)
        Me.ddlNonDrug5Panel.TabIndex = 519
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(38, 92)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(190, 13)
        Me.Label44.TabIndex = 518
        Me.Label44.Text = "Non-DOT Urine Drug Testing (5 Panel)"
        '
        'ddlDOTBreathAlcoholNetwork
        '
        Me.ddlDOTBreathAlcoholNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDOTBreathAlcoholNetwork.FormattingEnabled = True
        Me.ddlDOTBreathAlcoholNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN", "PSC"})
        Me.ddlDOTBreathAlcoholNetwork.Location = New System.Drawing.Point(323, 63)
        Me.ddlDOTBreathAlcoholNetwork.Name = "ddlDOTBreathAlcoholNetwork"
        Me.ddlDOTBreathAlcoholNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlDOTBreathAlcoholNetwork.TabIndex = 515
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(88, 66)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(140, 13)
        Me.Label43.TabIndex = 513
        Me.Label43.Text = "DOT Breath Alcohol Testing"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(543, 12)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(69, 13)
        Me.Label42.TabIndex = 512
        Me.Label42.Text = "Overage Fee"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(447, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(74, 13)
        Me.Label41.TabIndex = 511
        Me.Label41.Text = "Collection Fee"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(344, 12)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 13)
        Me.Label40.TabIndex = 510
        Me.Label40.Text = "In Network?"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(231, 12)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 13)
        Me.Label39.TabIndex = 509
        Me.Label39.Text = "Clinic Offers?"
        '
        'ddlDOTDrugNetwork
        '
        Me.ddlDOTDrugNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDOTDrugNetwork.FormattingEnabled = True
        Me.ddlDOTDrugNetwork.Items.AddRange(New Object() {"", "In Network", "Out of Network", "PPN", "PSC"})
        Me.ddlDOTDrugNetwork.Location = New System.Drawing.Point(323, 37)
        Me.ddlDOTDrugNetwork.Name = "ddlDOTDrugNetwork"
        Me.ddlDOTDrugNetwork.Size = New System.Drawing.Size(96, 21)
        Me.ddlDOTDrugNetwork.TabIndex = 506
        '
        'ddlDOTDrug
        '
        Me.ddlDOTDrug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDOTDrug.FormattingEnabled = True
        Me.ddlDOTDrug.Items.AddRange(New Object() {"", "No", "Yes"})
        Me.ddlDOTDrug.Location = New System.Drawing.Point(234, 37)
        Me.ddlDOTDrug.Name = "ddlDOTDrug"
        Me.ddlDOTDrug.Size = New System.Drawing.Size(66, 21)
        Me.ddlDOTDrug.TabIndex = 505
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(61, 40)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(167, 13)
        Me.Label38.TabIndex = 504
        Me.Label38.Text = "DOT Urine Drug Testing (5 Panel)"
        '
        'txtDirectObservationOverageFee
        '
        Me.txtDirectObservationOverageFee.allowDecimals = True
        Me.txtDirectObservationOverageFee.Location = New System.Drawing.Point(536, 344)
        Me.txtDirectObservationOverageFee.Name = "txtDirectObservationOverageFee"
        Me.txtDirectObservationOverageFee.paddedLength = 0
        Me.txtDirectObservationOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtDirectObservationOverageFee.TabIndex = 559
        '
        'txtDirectObservationFee
        '
        Me.txtDirectObservationFee.allowDecimals = True
        Me.txtDirectObservationFee.Location = New System.Drawing.Point(441, 344)
        Me.txtDirectObservationFee.Name = "txtDirectObservationFee"
        Me.txtDirectObservationFee.paddedLength = 0
        Me.txtDirectObservationFee.Size = New System.Drawing.Size(80, 20)
        Me.txtDirectObservationFee.TabIndex = 558
        '
        'txtAfterHoursTestingOverageFee
        '
        Me.txtAfterHoursTestingOverageFee.allowDecimals = True
        Me.txtAfterHoursTestingOverageFee.Location = New System.Drawing.Point(536, 317)
        Me.txtAfterHoursTestingOverageFee.Name = "txtAfterHoursTestingOverageFee"
        Me.txtAfterHoursTestingOverageFee.paddedLength = 0
        Me.txtAfterHoursTestingOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtAfterHoursTestingOverageFee.TabIndex = 557
        '
        'txtAfterHoursTestingFee
        '
        Me.txtAfterHoursTestingFee.allowDecimals = True
        Me.txtAfterHoursTestingFee.Location = New System.Drawing.Point(441, 317)
        Me.txtAfterHoursTestingFee.Name = "txtAfterHoursTestingFee"
        Me.txtAfterHoursTestingFee.paddedLength = 0
        Me.txtAfterHoursTestingFee.Size = New System.Drawing.Size(80, 20)
        Me.txtAfterHoursTestingFee.TabIndex = 556
        '
        'txtDOTPhysicalExamOverageFee
        '
        Me.txtDOTPhysicalExamOverageFee.allowDecimals = True
        Me.txtDOTPhysicalExamOverageFee.Location = New System.Drawing.Point(536, 289)
        Me.txtDOTPhysicalExamOverageFee.Name = "txtDOTPhysicalExamOverageFee"
        Me.txtDOTPhysicalExamOverageFee.paddedLength = 0
        Me.txtDOTPhysicalExamOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtDOTPhysicalExamOverageFee.TabIndex = 553
        '
        'txtDOTPhysicalExamFee
        '
        Me.txtDOTPhysicalExamFee.allowDecimals = True
        Me.txtDOTPhysicalExamFee.Location = New System.Drawing.Point(441, 289)
        Me.txtDOTPhysicalExamFee.Name = "txtDOTPhysicalExamFee"
        Me.txtDOTPhysicalExamFee.paddedLength = 0
        Me.txtDOTPhysicalExamFee.Size = New System.Drawing.Size(80, 20)
        Me.txtDOTPhysicalExamFee.TabIndex = 552
        '
        'txtNonAlcoholOverageFee
        '
        Me.txtNonAlcoholOverageFee.allowDecimals = True
        Me.txtNonAlcoholOverageFee.Location = New System.Drawing.Point(536, 219)
        Me.txtNonAlcoholOverageFee.Name = "txtNonAlcoholOverageFee"
        Me.txtNonAlcoholOverageFee.paddedLength = 0
        Me.txtNonAlcoholOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtNonAlcoholOverageFee.TabIndex = 547
        '
        'txtNonAlcoholFee
        '
        Me.txtNonAlcoholFee.allowDecimals = True
        Me.txtNonAlcoholFee.Location = New System.Drawing.Point(441, 219)
        Me.txtNonAlcoholFee.Name = "txtNonAlcoholFee"
        Me.txtNonAlcoholFee.paddedLength = 0
        Me.txtNonAlcoholFee.Size = New System.Drawing.Size(80, 20)
        Me.txtNonAlcoholFee.TabIndex = 546
        '
        'txtNonDrugInstantOverageFee
        '
        Me.txtNonDrugInstantOverageFee.allowDecimals = True
        Me.txtNonDrugInstantOverageFee.Location = New System.Drawing.Point(536, 193)
        Me.txtNonDrugInstantOverageFee.Name = "txtNonDrugInstantOverageFee"
        Me.txtNonDrugInstantOverageFee.paddedLength = 0
        Me.txtNonDrugInstantOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtNonDrugInstantOverageFee.TabIndex = 542
        '
        'txtNonDrugInstantFee
        '
        Me.txtNonDrugInstantFee.allowDecimals = True
        Me.txtNonDrugInstantFee.Location = New System.Drawing.Point(441, 193)
        Me.txtNonDrugInstantFee.Name = "txtNonDrugInstantFee"
        Me.txtNonDrugInstantFee.paddedLength = 0
        Me.txtNonDrugInstantFee.Size = New System.Drawing.Size(80, 20)
        Me.txtNonDrugInstantFee.TabIndex = 541
        '
        'txtNonDrugOralOverageFee
        '
        Me.txtNonDrugOralOverageFee.allowDecimals = True
        Me.txtNonDrugOralOverageFee.Location = New System.Drawing.Point(536, 167)
        Me.txtNonDrugOralOverageFee.Name = "txtNonDrugOralOverageFee"
        Me.txtNonDrugOralOverageFee.paddedLength = 0
        Me.txtNonDrugOralOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtNonDrugOralOverageFee.TabIndex = 537
        '
        'txtNonDrugOralFee
        '
        Me.txtNonDrugOralFee.allowDecimals = True
        Me.txtNonDrugOralFee.Location = New System.Drawing.Point(441, 167)
        Me.txtNonDrugOralFee.Name = "txtNonDrugOralFee"
        Me.txtNonDrugOralFee.paddedLength = 0
        Me.txtNonDrugOralFee.Size = New System.Drawing.Size(80, 20)
        Me.txtNonDrugOralFee.TabIndex = 536
        '
        'txtNonDrugHairOverageFee
        '
        Me.txtNonDrugHairOverageFee.allowDecimals = True
        Me.txtNonDrugHairOverageFee.Location = New System.Drawing.Point(536, 141)
        Me.txtNonDrugHairOverageFee.Name = "txtNonDrugHairOverageFee"
        Me.txtNonDrugHairOverageFee.paddedLength = 0
        Me.txtNonDrugHairOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtNonDrugHairOverageFee.TabIndex = 532
        '
        'txtNonDrugHairFee
        '
        Me.txtNonDrugHairFee.allowDecimals = True
        Me.txtNonDrugHairFee.Location = New System.Drawing.Point(441, 141)
        Me.txtNonDrugHairFee.Name = "txtNonDrugHairFee"
        Me.txtNonDrugHairFee.paddedLength = 0
        Me.txtNonDrugHairFee.Size = New System.Drawing.Size(80, 20)
        Me.txtNonDrugHairFee.TabIndex = 531
        '
        'txtNonDrug10PanelOverageFee
        '
        Me.txtNonDrug10PanelOverageFee.allowDecimals = True
        Me.txtNonDrug10PanelOverageFee.Location = New System.Drawing.Point(536, 115)
        Me.txtNonDrug10PanelOverageFee.Name = "txtNonDrug10PanelOverageFee"
        Me.txtNonDrug10PanelOverageFee.paddedLength = 0
        Me.txtNonDrug10PanelOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtNonDrug10PanelOverageFee.TabIndex = 527
        '
        'txtNonDrug10PanelFee
        '
        Me.txtNonDrug10PanelFee.allowDecimals = True
        Me.txtNonDrug10PanelFee.Location = New System.Drawing.Point(441, 115)
        Me.txtNonDrug10PanelFee.Name = "txtNonDrug10PanelFee"
        Me.txtNonDrug10PanelFee.paddedLength = 0
        Me.txtNonDrug10PanelFee.Size = New System.Drawing.Size(80, 20)
        Me.txtNonDrug10PanelFee.TabIndex = 526
        '
        'txtNonDrug5PanelOverageFee
        '
        Me.txtNonDrug5PanelOverageFee.allowDecimals = True
        Me.txtNonDrug5PanelOverageFee.Location = New System.Drawing.Point(536, 89)
        Me.txtNonDrug5PanelOverageFee.Name = "txtNonDrug5PanelOverageFee"
        Me.txtNonDrug5PanelOverageFee.paddedLength = 0
        Me.txtNonDrug5PanelOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtNonDrug5PanelOverageFee.TabIndex = 522
        '
        'txtNonDrug5PanelFee
        '
        Me.txtNonDrug5PanelFee.allowDecimals = True
        Me.txtNonDrug5PanelFee.Location = New System.Drawing.Point(441, 89)
        Me.txtNonDrug5PanelFee.Name = "txtNonDrug5PanelFee"
        Me.txtNonDrug5PanelFee.paddedLength = 0
        Me.txtNonDrug5PanelFee.Size = New System.Drawing.Size(80, 20)
        Me.txtNonDrug5PanelFee.TabIndex = 521
        '
        'txtDOTAlcoholOverageFee
        '
        Me.txtDOTAlcoholOverageFee.allowDecimals = True
        Me.txtDOTAlcoholOverageFee.Location = New System.Drawing.Point(536, 63)
        Me.txtDOTAlcoholOverageFee.Name = "txtDOTAlcoholOverageFee"
        Me.txtDOTAlcoholOverageFee.paddedLength = 0
        Me.txtDOTAlcoholOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtDOTAlcoholOverageFee.TabIndex = 498
        '
        'txtDOTAlcoholFee
        '
        Me.txtDOTAlcoholFee.allowDecimals = True
        Me.txtDOTAlcoholFee.Location = New System.Drawing.Point(441, 63)
        Me.txtDOTAlcoholFee.Name = "txtDOTAlcoholFee"
        Me.txtDOTAlcoholFee.paddedLength = 0
        Me.txtDOTAlcoholFee.Size = New System.Drawing.Size(80, 20)
        Me.txtDOTAlcoholFee.TabIndex = 497
        '
        'txtDOTDrugOverageFee
        '
        Me.txtDOTDrugOverageFee.allowDecimals = True
        Me.txtDOTDrugOverageFee.Location = New System.Drawing.Point(536, 37)
        Me.txtDOTDrugOverageFee.Name = "txtDOTDrugOverageFee"
        Me.txtDOTDrugOverageFee.paddedLength = 0
        Me.txtDOTDrugOverageFee.Size = New System.Drawing.Size(76, 20)
        Me.txtDOTDrugOverageFee.TabIndex = 496
        '
        'txtDOTDrugFee
        '
        Me.txtDOTDrugFee.allowDecimals = True
        Me.txtDOTDrugFee.Location = New System.Drawing.Point(441, 37)
        Me.txtDOTDrugFee.Name = "txtDOTDrugFee"
        Me.txtDOTDrugFee.paddedLength = 0
        Me.txtDOTDrugFee.Size = New System.Drawing.Size(80, 20)
        Me.txtDOTDrugFee.TabIndex = 495
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label64)
        Me.TabPage5.Controls.Add(Me.Label65)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchSunday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenSunday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseSunday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseSunday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenSunday)
        Me.TabPage5.Controls.Add(Me.Label62)
        Me.TabPage5.Controls.Add(Me.Label63)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchSaturday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenSaturday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseSaturday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseSaturday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenSaturday)
        Me.TabPage5.Controls.Add(Me.Label59)
        Me.TabPage5.Controls.Add(Me.Label61)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchFriday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenFriday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseFriday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseFriday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenFriday)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchThursday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenThursday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseThursday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseThursday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenThursday)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchWednesday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenWednesday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseWednesday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseWednesday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenWednesday)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchTuesday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenTuesday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseTuesday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseTuesday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenTuesday)
        Me.TabPage5.Controls.Add(Me.chkSunday)
        Me.TabPage5.Controls.Add(Me.chkSaturday)
        Me.TabPage5.Controls.Add(Me.chkFriday)
        Me.TabPage5.Controls.Add(Me.chkThursday)
        Me.TabPage5.Controls.Add(Me.chkWednesday)
        Me.TabPage5.Controls.Add(Me.chkTuesday)
        Me.TabPage5.Controls.Add(Me.chkMonday)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.chkClosedLunchMonday)
        Me.TabPage5.Controls.Add(Me.dtLunchOpenMonday)
        Me.TabPage5.Controls.Add(Me.dtLunchCloseMonday)
        Me.TabPage5.Controls.Add(Me.dtTimeCloseMonday)
        Me.TabPage5.Controls.Add(Me.dtTimeOpenMonday)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1187, 612)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Hours"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(242, 257)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(16, 13)
        Me.Label64.TabIndex = 574
        Me.Label64.Text = "to"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(597, 256)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(16, 13)
        Me.Label65.TabIndex = 573
        Me.Label65.Text = "to"
        '
        'chkClosedLunchSunday
        '
        Me.chkClosedLunchSunday.AutoSize = True
        Me.chkClosedLunchSunday.Location = New System.Drawing.Point(394, 255)
        Me.chkClosedLunchSunday.Name = "chkClosedLunchSunday"
        Me.chkClosedLunchSunday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchSunday.TabIndex = 572
        Me.chkClosedLunchSunday.Text = "Closed Lunch"
        Me.chkClosedLunchSunday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenSunday
        '
        Me.dtLunchOpenSunday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenSunday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenSunday.Location = New System.Drawing.Point(615, 252)
        Me.dtLunchOpenSunday.Name = "dtLunchOpenSunday"
        Me.dtLunchOpenSunday.ShowUpDown = True
        Me.dtLunchOpenSunday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenSunday.TabIndex = 571
        '
        'dtLunchCloseSunday
        '
        Me.dtLunchCloseSunday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseSunday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseSunday.Location = New System.Drawing.Point(491, 252)
        Me.dtLunchCloseSunday.Name = "dtLunchCloseSunday"
        Me.dtLunchCloseSunday.ShowUpDown = True
        Me.dtLunchCloseSunday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseSunday.TabIndex = 570
        '
        'dtTimeCloseSunday
        '
        Me.dtTimeCloseSunday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseSunday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseSunday.Location = New System.Drawing.Point(260, 254)
        Me.dtTimeCloseSunday.Name = "dtTimeCloseSunday"
        Me.dtTimeCloseSunday.ShowUpDown = True
        Me.dtTimeCloseSunday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseSunday.TabIndex = 569
        '
        'dtTimeOpenSunday
        '
        Me.dtTimeOpenSunday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenSunday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenSunday.Location = New System.Drawing.Point(136, 254)
        Me.dtTimeOpenSunday.Name = "dtTimeOpenSunday"
        Me.dtTimeOpenSunday.ShowUpDown = True
        Me.dtTimeOpenSunday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenSunday.TabIndex = 568
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(242, 221)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(16, 13)
        Me.Label62.TabIndex = 567
        Me.Label62.Text = "to"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(597, 220)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(16, 13)
        Me.Label63.TabIndex = 566
        Me.Label63.Text = "to"
        '
        'chkClosedLunchSaturday
        '
        Me.chkClosedLunchSaturday.AutoSize = True
        Me.chkClosedLunchSaturday.Location = New System.Drawing.Point(394, 219)
        Me.chkClosedLunchSaturday.Name = "chkClosedLunchSaturday"
        Me.chkClosedLunchSaturday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchSaturday.TabIndex = 565
        Me.chkClosedLunchSaturday.Text = "Closed Lunch"
        Me.chkClosedLunchSaturday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenSaturday
        '
        Me.dtLunchOpenSaturday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenSaturday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenSaturday.Location = New System.Drawing.Point(615, 216)
        Me.dtLunchOpenSaturday.Name = "dtLunchOpenSaturday"
        Me.dtLunchOpenSaturday.ShowUpDown = True
        Me.dtLunchOpenSaturday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenSaturday.TabIndex = 564
        '
        'dtLunchCloseSaturday
        '
        Me.dtLunchCloseSaturday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseSaturday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseSaturday.Location = New System.Drawing.Point(491, 216)
        Me.dtLunchCloseSaturday.Name = "dtLunchCloseSaturday"
        Me.dtLunchCloseSaturday.ShowUpDown = True
        Me.dtLunchCloseSaturday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseSaturday.TabIndex = 563
        '
        'dtTimeCloseSaturday
        '
        Me.dtTimeCloseSaturday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseSaturday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseSaturday.Location = New System.Drawing.Point(260, 218)
        Me.dtTimeCloseSaturday.Name = "dtTimeCloseSaturday"
        Me.dtTimeCloseSaturday.ShowUpDown = True
        Me.dtTimeCloseSaturday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseSaturday.TabIndex = 562
        '
        'dtTimeOpenSaturday
        '
        Me.dtTimeOpenSaturday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenSaturday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenSaturday.Location = New System.Drawing.Point(136, 218)
        Me.dtTimeOpenSaturday.Name = "dtTimeOpenSaturday"
        Me.dtTimeOpenSaturday.ShowUpDown = True
        Me.dtTimeOpenSaturday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenSaturday.TabIndex = 561
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(242, 183)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 13)
        Me.Label59.TabIndex = 560
        Me.Label59.Text = "to"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(597, 182)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(16, 13)
        Me.Label61.TabIndex = 559
        Me.Label61.Text = "to"
        '
        'chkClosedLunchFriday
        '
        Me.chkClosedLunchFriday.AutoSize = True
        Me.chkClosedLunchFriday.Location = New System.Drawing.Point(394, 181)
        Me.chkClosedLunchFriday.Name = "chkClosedLunchFriday"
        Me.chkClosedLunchFriday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchFriday.TabIndex = 558
        Me.chkClosedLunchFriday.Text = "Closed Lunch"
        Me.chkClosedLunchFriday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenFriday
        '
        Me.dtLunchOpenFriday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenFriday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenFriday.Location = New System.Drawing.Point(615, 178)
        Me.dtLunchOpenFriday.Name = "dtLunchOpenFriday"
        Me.dtLunchOpenFriday.ShowUpDown = True
        Me.dtLunchOpenFriday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenFriday.TabIndex = 557
        '
        'dtLunchCloseFriday
        '
        Me.dtLunchCloseFriday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseFriday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseFriday.Location = New System.Drawing.Point(491, 178)
        Me.dtLunchCloseFriday.Name = "dtLunchCloseFriday"
        Me.dtLunchCloseFriday.ShowUpDown = True
        Me.dtLunchCloseFriday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseFriday.TabIndex = 556
        '
        'dtTimeCloseFriday
        '
        Me.dtTimeCloseFriday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseFriday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseFriday.Location = New System.Drawing.Point(260, 180)
        Me.dtTimeCloseFriday.Name = "dtTimeCloseFriday"
        Me.dtTimeCloseFriday.ShowUpDown = True
        Me.dtTimeCloseFriday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseFriday.TabIndex = 555
        '
        'dtTimeOpenFriday
        '
        Me.dtTimeOpenFriday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenFriday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenFriday.Location = New System.Drawing.Point(136, 180)
        Me.dtTimeOpenFriday.Name = "dtTimeOpenFriday"
        Me.dtTimeOpenFriday.ShowUpDown = True
        Me.dtTimeOpenFriday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenFriday.TabIndex = 554
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(242, 146)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(16, 13)
        Me.Label34.TabIndex = 553
        Me.Label34.Text = "to"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(597, 145)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(16, 13)
        Me.Label58.TabIndex = 552
        Me.Label58.Text = "to"
        '
        'chkClosedLunchThursday
        '
        Me.chkClosedLunchThursday.AutoSize = True
        Me.chkClosedLunchThursday.Location = New System.Drawing.Point(394, 144)
        Me.chkClosedLunchThursday.Name = "chkClosedLunchThursday"
        Me.chkClosedLunchThursday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchThursday.TabIndex = 551
        Me.chkClosedLunchThursday.Text = "Closed Lunch"
        Me.chkClosedLunchThursday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenThursday
        '
        Me.dtLunchOpenThursday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenThursday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenThursday.Location = New System.Drawing.Point(615, 141)
        Me.dtLunchOpenThursday.Name = "dtLunchOpenThursday"
        Me.dtLunchOpenThursday.ShowUpDown = True
        Me.dtLunchOpenThursday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenThursday.TabIndex = 550
        '
        'dtLunchCloseThursday
        '
        Me.dtLunchCloseThursday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseThursday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseThursday.Location = New System.Drawing.Point(491, 141)
        Me.dtLunchCloseThursday.Name = "dtLunchCloseThursday"
        Me.dtLunchCloseThursday.ShowUpDown = True
        Me.dtLunchCloseThursday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseThursday.TabIndex = 549
        '
        'dtTimeCloseThursday
        '
        Me.dtTimeCloseThursday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseThursday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseThursday.Location = New System.Drawing.Point(260, 143)
        Me.dtTimeCloseThursday.Name = "dtTimeCloseThursday"
        Me.dtTimeCloseThursday.ShowUpDown = True
        Me.dtTimeCloseThursday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseThursday.TabIndex = 548
        '
        'dtTimeOpenThursday
        '
        Me.dtTimeOpenThursday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenThursday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenThursday.Location = New System.Drawing.Point(136, 143)
        Me.dtTimeOpenThursday.Name = "dtTimeOpenThursday"
        Me.dtTimeOpenThursday.ShowUpDown = True
        Me.dtTimeOpenThursday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenThursday.TabIndex = 547
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(242, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 546
        Me.Label13.Text = "to"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(597, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 13)
        Me.Label17.TabIndex = 545
        Me.Label17.Text = "to"
        '
        'chkClosedLunchWednesday
        '
        Me.chkClosedLunchWednesday.AutoSize = True
        Me.chkClosedLunchWednesday.Location = New System.Drawing.Point(394, 105)
        Me.chkClosedLunchWednesday.Name = "chkClosedLunchWednesday"
        Me.chkClosedLunchWednesday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchWednesday.TabIndex = 544
        Me.chkClosedLunchWednesday.Text = "Closed Lunch"
        Me.chkClosedLunchWednesday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenWednesday
        '
        Me.dtLunchOpenWednesday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenWednesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenWednesday.Location = New System.Drawing.Point(615, 102)
        Me.dtLunchOpenWednesday.Name = "dtLunchOpenWednesday"
        Me.dtLunchOpenWednesday.ShowUpDown = True
        Me.dtLunchOpenWednesday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenWednesday.TabIndex = 543
        '
        'dtLunchCloseWednesday
        '
        Me.dtLunchCloseWednesday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseWednesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseWednesday.Location = New System.Drawing.Point(491, 102)
        Me.dtLunchCloseWednesday.Name = "dtLunchCloseWednesday"
        Me.dtLunchCloseWednesday.ShowUpDown = True
        Me.dtLunchCloseWednesday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseWednesday.TabIndex = 542
        '
        'dtTimeCloseWednesday
        '
        Me.dtTimeCloseWednesday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseWednesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseWednesday.Location = New System.Drawing.Point(260, 104)
        Me.dtTimeCloseWednesday.Name = "dtTimeCloseWednesday"
        Me.dtTimeCloseWednesday.ShowUpDown = True
        Me.dtTimeCloseWednesday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseWednesday.TabIndex = 541
        '
        'dtTimeOpenWednesday
        '
        Me.dtTimeOpenWednesday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenWednesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenWednesday.Location = New System.Drawing.Point(136, 104)
        Me.dtTimeOpenWednesday.Name = "dtTimeOpenWednesday"
        Me.dtTimeOpenWednesday.ShowUpDown = True
        Me.dtTimeOpenWednesday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenWednesday.TabIndex = 540
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(242, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 539
        Me.Label10.Text = "to"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(597, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 538
        Me.Label11.Text = "to"
        '
        'chkClosedLunchTuesday
        '
        Me.chkClosedLunchTuesday.AutoSize = True
        Me.chkClosedLunchTuesday.Location = New System.Drawing.Point(394, 70)
        Me.chkClosedLunchTuesday.Name = "chkClosedLunchTuesday"
        Me.chkClosedLunchTuesday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchTuesday.TabIndex = 537
        Me.chkClosedLunchTuesday.Text = "Closed Lunch"
        Me.chkClosedLunchTuesday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenTuesday
        '
        Me.dtLunchOpenTuesday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenTuesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenTuesday.Location = New System.Drawing.Point(615, 67)
        Me.dtLunchOpenTuesday.Name = "dtLunchOpenTuesday"
        Me.dtLunchOpenTuesday.ShowUpDown = True
        Me.dtLunchOpenTuesday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenTuesday.TabIndex = 536
        '
        'dtLunchCloseTuesday
        '
        Me.dtLunchCloseTuesday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseTuesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseTuesday.Location = New System.Drawing.Point(491, 67)
        Me.dtLunchCloseTuesday.Name = "dtLunchCloseTuesday"
        Me.dtLunchCloseTuesday.ShowUpDown = True
        Me.dtLunchCloseTuesday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseTuesday.TabIndex = 535
        '
        'dtTimeCloseTuesday
        '
        Me.dtTimeCloseTuesday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseTuesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseTuesday.Location = New System.Drawing.Point(260, 69)
        Me.dtTimeCloseTuesday.Name = "dtTimeCloseTuesday"
        Me.dtTimeCloseTuesday.ShowUpDown = True
        Me.dtTimeCloseTuesday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseTuesday.TabIndex = 534
        '
        'dtTimeOpenTuesday
        '
        Me.dtTimeOpenTuesday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenTuesday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenTuesday.Location = New System.Drawing.Point(136, 69)
        Me.dtTimeOpenTuesday.Name = "dtTimeOpenTuesday"
        Me.dtTimeOpenTuesday.ShowUpDown = True
        Me.dtTimeOpenTuesday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenTuesday.TabIndex = 533
        '
        'chkSunday
        '
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Location = New System.Drawing.Point(19, 257)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(91, 17)
        Me.chkSunday.TabIndex = 532
        Me.chkSunday.Text = "Sunday Open"
        Me.chkSunday.UseVisualStyleBackColor = True
        '
        'chkSaturday
        '
        Me.chkSaturday.AutoSize = True
        Me.chkSaturday.Location = New System.Drawing.Point(19, 221)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(97, 17)
        Me.chkSaturday.TabIndex = 531
        Me.chkSaturday.Text = "Saturday Open"
        Me.chkSaturday.UseVisualStyleBackColor = True
        '
        'chkFriday
        '
        Me.chkFriday.AutoSize = True
        Me.chkFriday.Location = New System.Drawing.Point(19, 183)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(83, 17)
        Me.chkFriday.TabIndex = 530
        Me.chkFriday.Text = "Friday Open"
        Me.chkFriday.UseVisualStyleBackColor = True
        '
        'chkThursday
        '
        Me.chkThursday.AutoSize = True
        Me.chkThursday.Location = New System.Drawing.Point(19, 146)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(99, 17)
        Me.chkThursday.TabIndex = 529
        Me.chkThursday.Text = "Thursday Open"
        Me.chkThursday.UseVisualStyleBackColor = True
        '
        'chkWednesday
        '
        Me.chkWednesday.AutoSize = True
        Me.chkWednesday.Location = New System.Drawing.Point(19, 107)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(112, 17)
        Me.chkWednesday.TabIndex = 528
        Me.chkWednesday.Text = "Wednesday Open"
        Me.chkWednesday.UseVisualStyleBackColor = True
        '
        'chkTuesday
        '
        Me.chkTuesday.AutoSize = True
        Me.chkTuesday.Location = New System.Drawing.Point(19, 72)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(96, 17)
        Me.chkTuesday.TabIndex = 527
        Me.chkTuesday.Text = "Tuesday Open"
        Me.chkTuesday.UseVisualStyleBackColor = True
        '
        'chkMonday
        '
        Me.chkMonday.AutoSize = True
        Me.chkMonday.Location = New System.Drawing.Point(19, 34)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(93, 17)
        Me.chkMonday.TabIndex = 526
        Me.chkMonday.Text = "Monday Open"
        Me.chkMonday.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(242, 34)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(16, 13)
        Me.Label57.TabIndex = 525
        Me.Label57.Text = "to"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(597, 33)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(16, 13)
        Me.Label35.TabIndex = 524
        Me.Label35.Text = "to"
        '
        'chkClosedLunchMonday
        '
        Me.chkClosedLunchMonday.AutoSize = True
        Me.chkClosedLunchMonday.Location = New System.Drawing.Point(394, 32)
        Me.chkClosedLunchMonday.Name = "chkClosedLunchMonday"
        Me.chkClosedLunchMonday.Size = New System.Drawing.Size(91, 17)
        Me.chkClosedLunchMonday.TabIndex = 523
        Me.chkClosedLunchMonday.Text = "Closed Lunch"
        Me.chkClosedLunchMonday.UseVisualStyleBackColor = True
        '
        'dtLunchOpenMonday
        '
        Me.dtLunchOpenMonday.CustomFormat = "HH:mm tt"
        Me.dtLunchOpenMonday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchOpenMonday.Location = New System.Drawing.Point(615, 29)
        Me.dtLunchOpenMonday.Name = "dtLunchOpenMonday"
        Me.dtLunchOpenMonday.ShowUpDown = True
        Me.dtLunchOpenMonday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchOpenMonday.TabIndex = 522
        '
        'dtLunchCloseMonday
        '
        Me.dtLunchCloseMonday.CustomFormat = "HH:mm tt"
        Me.dtLunchCloseMonday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtLunchCloseMonday.Location = New System.Drawing.Point(491, 29)
        Me.dtLunchCloseMonday.Name = "dtLunchCloseMonday"
        Me.dtLunchCloseMonday.ShowUpDown = True
        Me.dtLunchCloseMonday.Size = New System.Drawing.Size(100, 20)
        Me.dtLunchCloseMonday.TabIndex = 521
        '
        'dtTimeCloseMonday
        '
        Me.dtTimeCloseMonday.CustomFormat = "HH:mm tt"
        Me.dtTimeCloseMonday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeCloseMonday.Location = New System.Drawing.Point(260, 31)
        Me.dtTimeCloseMonday.Name = "dtTimeCloseMonday"
        Me.dtTimeCloseMonday.ShowUpDown = True
        Me.dtTimeCloseMonday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeCloseMonday.TabIndex = 520
        '
        'dtTimeOpenMonday
        '
        Me.dtTimeOpenMonday.CustomFormat = "HH:mm tt"
        Me.dtTimeOpenMonday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTimeOpenMonday.Location = New System.Drawing.Point(136, 31)
        Me.dtTimeOpenMonday.Name = "dtTimeOpenMonday"
        Me.dtTimeOpenMonday.ShowUpDown = True
        Me.dtTimeOpenMonday.Size = New System.Drawing.Size(100, 20)
        Me.dtTimeOpenMonday.TabIndex = 518
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnCADelete)
        Me.TabPage2.Controls.Add(Me.btnCANew)
        Me.TabPage2.Controls.Add(Me.btnCASave)
        Me.TabPage2.Controls.Add(Me.txtCAID)
        Me.TabPage2.Controls.Add(Label9)
        Me.TabPage2.Controls.Add(Me.cmbCAContract)
        Me.TabPage2.Controls.Add(Label29)
        Me.TabPage2.Controls.Add(Me.txtCAAcctNumber)
        Me.TabPage2.Controls.Add(Label30)
        Me.TabPage2.Controls.Add(Me.txtCAOverageFee)
        Me.TabPage2.Controls.Add(Label31)
        Me.TabPage2.Controls.Add(Me.txtCANotes)
        Me.TabPage2.Controls.Add(Me.dgCA)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1187, 612)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Client Association"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCADelete
        '
        Me.btnCADelete.Location = New System.Drawing.Point(823, 9)
        Me.btnCADelete.Name = "btnCADelete"
        Me.btnCADelete.Size = New System.Drawing.Size(103, 29)
        Me.btnCADelete.TabIndex = 300
        Me.btnCADelete.Text = "Delete"
        Me.btnCADelete.UseVisualStyleBackColor = True
        '
        'btnCANew
        '
        Me.btnCANew.Location = New System.Drawing.Point(932, 9)
        Me.btnCANew.Name = "btnCANew"
        Me.btnCANew.Size = New System.Drawing.Size(103, 29)
        Me.btnCANew.TabIndex = 301
        Me.btnCANew.Text = "New"
        Me.btnCANew.UseVisualStyleBackColor = True
        '
        'btnCASave
        '
        Me.btnCASave.Location = New System.Drawing.Point(1041, 9)
        Me.btnCASave.Name = "btnCASave"
        Me.btnCASave.Size = New System.Drawing.Size(103, 29)
        Me.btnCASave.TabIndex = 302
        Me.btnCASave.Text = "Save"
        Me.btnCASave.UseVisualStyleBackColor = True
        '
        'txtCAID
        '
        Me.txtCAID.Enabled = False
        Me.txtCAID.Location = New System.Drawing.Point(680, 33)
        Me.txtCAID.Name = "txtCAID"
        Me.txtCAID.Size = New System.Drawing.Size(89, 20)
        Me.txtCAID.TabIndex = 308
        '
        'cmbCAContract
        '
        Me.cmbCAContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCAContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCAContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCAContract.FormattingEnabled = True
        Me.cmbCAContract.Location = New System.Drawing.Point(66, 6)
        Me.cmbCAContract.Name = "cmbCAContract"
        Me.cmbCAContract.Size = New System.Drawing.Size(388, 21)
        Me.cmbCAContract.TabIndex = 299
        '
        'txtCAAcctNumber
        '
        Me.txtCAAcctNumber.Location = New System.Drawing.Point(515, 6)
        Me.txtCAAcctNumber.Name = "txtCAAcctNumber"
        Me.txtCAAcctNumber.Size = New System.Drawing.Size(117, 20)
        Me.txtCAAcctNumber.TabIndex = 296
        '
        'txtCAOverageFee
        '
        Me.txtCAOverageFee.Location = New System.Drawing.Point(724, 6)
        Me.txtCAOverageFee.Name = "txtCAOverageFee"
        Me.txtCAOverageFee.Size = New System.Drawing.Size(79, 20)
        Me.txtCAOverageFee.TabIndex = 297
        '
        'txtCANotes
        '
        Me.txtCANotes.Location = New System.Drawing.Point(66, 33)
        Me.txtCANotes.Name = "txtCANotes"
        Me.txtCANotes.Size = New System.Drawing.Size(566, 20)
        Me.txtCANotes.TabIndex = 298
        '
        'dgCA
        '
        Me.dgCA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCA.Location = New System.Drawing.Point(11, 59)
        Me.dgCA.Name = "dgCA"
        Me.dgCA.Size = New System.Drawing.Size(1170, 544)
        Me.dgCA.TabIndex = 303
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.gvHistory)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1187, 612)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Edit History"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'gvHistory
        '
        Me.gvHistory.AllowUserToAddRows = False
        Me.gvHistory.AllowUserToDeleteRows = False
        Me.gvHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colFieldName, Me.colOldValue, Me.colNewValue, Me.colEditBy})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvHistory.DefaultCellStyle = DataGridViewCellStyle36
        Me.gvHistory.Location = New System.Drawing.Point(3, 0)
        Me.gvHistory.Name = "gvHistory"
        Me.gvHistory.Size = New System.Drawing.Size(1181, 609)
        Me.gvHistory.TabIndex = 2
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        '
        'colFieldName
        '
        Me.colFieldName.HeaderText = "Field Name"
        Me.colFieldName.Name = "colFieldName"
        Me.colFieldName.ReadOnly = True
        '
        'colOldValue
        '
        Me.colOldValue.HeaderText = "Old Value"
        Me.colOldValue.Name = "colOldValue"
        Me.colOldValue.ReadOnly = True
        '
        'colNewValue
        '
        Me.colNewValue.HeaderText = "New Value"
        Me.colNewValue.Name = "colNewValue"
        Me.colNewValue.ReadOnly = True
        '
        'colEditBy
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colEditBy.DefaultCellStyle = DataGridViewCellStyle35
        Me.colEditBy.HeaderText = "Edit Date/By"
        Me.colEditBy.Name = "colEditBy"
        Me.colEditBy.ReadOnly = True
        '
        'ddlVendor
        '
        Me.ddlVendor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlVendor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlVendor.FormattingEnabled = True
        Me.ddlVendor.Location = New System.Drawing.Point(96, 14)
        Me.ddlVendor.Name = "ddlVendor"
        Me.ddlVendor.Size = New System.Drawing.Size(498, 21)
        Me.ddlVendor.Strict = True
        Me.ddlVendor.TabIndex = 484
        '
        'VendorEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1218, 691)
        Me.Controls.Add(Me.ddlVendor)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnDocuments)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNewCustomer)
        Me.Controls.Add(Me.btnSaveCustomer)
        Me.Controls.Add(Me.btnDeleteCustomer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1225, 730)
        Me.Name = "VendorEntry"
        Me.Text = "Vendor Entry/Edit"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gvTests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgCA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.gvHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
