namespace GUI
{
    public partial class ServiceContractEntry_ClientInfo_OBDAVIO : System.Windows.Forms.UserControl
    {
        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle4 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle3 = new System.Windows.Forms.DataGridViewCellStyle();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ServiceContractEntry_ClientInfo_OBDAVIO));
            this.Label34 = new System.Windows.Forms.Label();
            this.colTravel = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colOvernight = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colLoad = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colSpecialist = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colSpecialistId = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colId = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colEntered = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label44 = new System.Windows.Forms.Label();
            this.Label43 = new System.Windows.Forms.Label();
            this.gvLoad = new System.Windows.Forms.DataGridView();
            this.colEdited = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.grpLoad = new System.Windows.Forms.GroupBox();
            this.Label49 = new System.Windows.Forms.Label();
            this.Label39 = new System.Windows.Forms.Label();
            this.btnDeleteLoad = new System.Windows.Forms.Button();
            this.btnNewLoad = new System.Windows.Forms.Button();
            this.btnUpdateLoad = new System.Windows.Forms.Button();
            this.Label42 = new System.Windows.Forms.Label();
            this.Label41 = new System.Windows.Forms.Label();
            this.Label40 = new System.Windows.Forms.Label();
            this.lblActiveDrivers = new System.Windows.Forms.Label();
            this.lblActiveVehicles = new System.Windows.Forms.Label();
            this.txtActiveDrivers = new System.Windows.Forms.TextBox();
            this.txtActiveVehicles_Trucks = new System.Windows.Forms.TextBox();
            this.Label35 = new System.Windows.Forms.Label();
            this.Label36 = new System.Windows.Forms.Label();
            this.txtMcNumber = new System.Windows.Forms.TextBox();
            this.txtDot = new System.Windows.Forms.TextBox();
            this.txtClientType = new System.Windows.Forms.TextBox();
            this.chkHazmat = new System.Windows.Forms.CheckBox();
            this.chkTanker = new System.Windows.Forms.CheckBox();
            this.chkPassenger = new System.Windows.Forms.CheckBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.txtEdited = new System.Windows.Forms.TextBox();
            this.txtEntered = new System.Windows.Forms.TextBox();
            this.Label33 = new System.Windows.Forms.Label();
            this.Label32 = new System.Windows.Forms.Label();
            this.Label31 = new System.Windows.Forms.Label();
            this.dtAnnualMileage = new System.Windows.Forms.DateTimePicker();
            this.dtGrossRevenue = new System.Windows.Forms.DateTimePicker();
            this.Label30 = new System.Windows.Forms.Label();
            this.Label29 = new System.Windows.Forms.Label();
            this.Label23 = new System.Windows.Forms.Label();
            this.txtNotes = new System.Windows.Forms.TextBox();
            this.Label22 = new System.Windows.Forms.Label();
            this.txtId = new System.Windows.Forms.TextBox();
            this.txtContact2Zip = new System.Windows.Forms.TextBox();
            this.txtContact2City = new System.Windows.Forms.TextBox();
            this.txtContact2Address = new System.Windows.Forms.TextBox();
            this.txtContact2Email = new System.Windows.Forms.TextBox();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.Label9 = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.Label7 = new System.Windows.Forms.Label();
            this.txtContact2 = new System.Windows.Forms.TextBox();
            this.txtContact1Zip = new System.Windows.Forms.TextBox();
            this.txtContact1City = new System.Windows.Forms.TextBox();
            this.txtContact1Address = new System.Windows.Forms.TextBox();
            this.txtContact1Email = new System.Windows.Forms.TextBox();
            this.txtContact1 = new System.Windows.Forms.TextBox();
            this.btnEnable = new System.Windows.Forms.Button();
            this.txtUSDOTPIN = new System.Windows.Forms.TextBox();
            this.Label24 = new System.Windows.Forms.Label();
            this.txtFMCSAUsername = new System.Windows.Forms.TextBox();
            this.Label25 = new System.Windows.Forms.Label();
            this.txtFMCSAPassword = new System.Windows.Forms.TextBox();
            this.Label26 = new System.Windows.Forms.Label();
            this.txtMileageBillFrom = new System.Windows.Forms.TextBox();
            this.Label27 = new System.Windows.Forms.Label();
            this.txtSplitMileageWith = new System.Windows.Forms.TextBox();
            this.Label28 = new System.Windows.Forms.Label();
            this.Label37 = new System.Windows.Forms.Label();
            this.txtActiveVehicles_Trailers = new System.Windows.Forms.TextBox();
            this.txtDbaName = new System.Windows.Forms.TextBox();
            this.Label45 = new System.Windows.Forms.Label();
            this.txtContact1Title = new System.Windows.Forms.TextBox();
            this.txtContact2Title = new System.Windows.Forms.TextBox();
            this.Label48 = new System.Windows.Forms.Label();
            this.chkIsAgency = new System.Windows.Forms.CheckBox();
            this.lblDocsToBeSorted = new System.Windows.Forms.Label();
            this.chkReviewPortalDocs = new System.Windows.Forms.CheckBox();
            this.btnMarkAllDocsReviewed = new System.Windows.Forms.Button();
            this.chkFMCSAAutoEnabled = new System.Windows.Forms.CheckBox();
            this.txtFMCSALastRun = new System.Windows.Forms.TextBox();
            this.Label50 = new System.Windows.Forms.Label();
            this.dtFMCSAStartDate = new System.Windows.Forms.DateTimePicker();
            this.Label51 = new System.Windows.Forms.Label();
            this.txtZip = new System.Windows.Forms.TextBox();
            this.txtCity = new System.Windows.Forms.TextBox();
            this.Label52 = new System.Windows.Forms.Label();
            this.Label53 = new System.Windows.Forms.Label();
            this.Label54 = new System.Windows.Forms.Label();
            this.Label55 = new System.Windows.Forms.Label();
            this.txtAddress2 = new System.Windows.Forms.TextBox();
            this.txtAddress1 = new System.Windows.Forms.TextBox();
            this.txtBillTo = new System.Windows.Forms.TextBox();
            this.Label56 = new System.Windows.Forms.Label();
            this.Label57 = new System.Windows.Forms.Label();
            this.txtTCSFMCSAPassword = new System.Windows.Forms.TextBox();
            this.txtTCSFMCSAUserName = new System.Windows.Forms.TextBox();
            this.txtEin = new System.Windows.Forms.TextBox();
            this.ctlOperationClassification = new GUI.OperationClassificationControl();
            this.ddlCarrierOperation = new HintedComboBox();
            this.ddlState = new HintedComboBox();
            this.btnSave = new PermissionButton();
            this.ctlCommodityHauled = new GUI.CommodityHauledControl();
            this.ddlContact2Phone3 = new HintedComboBox();
            this.ddlContact2Phone2 = new HintedComboBox();
            this.ddlContact2Phone1 = new HintedComboBox();
            this.ddlContact1Phone3 = new HintedComboBox();
            this.ddlContact1Phone2 = new HintedComboBox();
            this.ddlContact1Phone1 = new HintedComboBox();
            this.txtProjectedMiles = new NumericTextbox();
            this.txtLoadMinutes = new NumericTextbox();
            this.txtLoadHours = new NumericTextbox();
            this.txtTravelMinutes = new NumericTextbox();
            this.txtTravelHours = new NumericTextbox();
            this.txtTravelTotal = new NumericTextbox();
            this.txtOvernightTotal = new NumericTextbox();
            this.txtLoadtotal = new NumericTextbox();
            this.txtOvernight = new NumericTextbox();
            this.ddlLoadSpecialist = new HintedComboBox();
            this.ddlSafetyRating = new HintedComboBox();
            this.ddlContractManager = new HintedComboBox();
            this.btnDelete = new PermissionButton();
            this.ddlClient = new HintedComboBox();
            this.txtAnnualMileage = new NumericTextbox();
            this.txtGrossRevenue = new NumericTextbox();
            this.ddlStatus = new HintedComboBox();
            this.ddlContact2State = new HintedComboBox();
            this.txtContact2Phone3 = new OptionallyMaskedTextBox();
            this.txtContact2Phone2 = new OptionallyMaskedTextBox();
            this.txtContact2Phone1 = new OptionallyMaskedTextBox();
            this.ddlContact1State = new HintedComboBox();
            this.txtContact1Phone3 = new OptionallyMaskedTextBox();
            this.txtContact1Phone2 = new OptionallyMaskedTextBox();
            this.txtContact1Phone1 = new OptionallyMaskedTextBox();
            this.valLoad = new Validator();
            this.validator = new Validator();
            ((System.ComponentModel.ISupportInitialize)(this.gvLoad)).BeginInit();
            this.grpLoad.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.valLoad)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.validator)).BeginInit();
            this.SuspendLayout();
            // 
            // Label34
            // 
            this.Label34.AutoSize = true;
            this.Label34.Location = new System.Drawing.Point(487, 303);
            this.Label34.Name = "Label34";
            this.Label34.Size = new System.Drawing.Size(47, 13);
            this.Label34.TabIndex = 171;
            this.Label34.Text = "Entered:";
            // 
            // colTravel
            // 
            this.colTravel.HeaderText = "Travel Time";
            this.colTravel.Name = "colTravel";
            this.colTravel.ReadOnly = true;
            // 
            // colOvernight
            // 
            this.colOvernight.HeaderText = "Overnight";
            this.colOvernight.Name = "colOvernight";
            this.colOvernight.ReadOnly = true;
            // 
            // colLoad
            // 
            this.colLoad.HeaderText = "Load";
            this.colLoad.Name = "colLoad";
            this.colLoad.ReadOnly = true;
            // 
            // colSpecialist
            // 
            this.colSpecialist.HeaderText = "Specialist";
            this.colSpecialist.Name = "colSpecialist";
            this.colSpecialist.ReadOnly = true;
            // 
            // colSpecialistId
            // 
            this.colSpecialistId.HeaderText = "Specialist ID";
            this.colSpecialistId.Name = "colSpecialistId";
            this.colSpecialistId.ReadOnly = true;
            this.colSpecialistId.Visible = false;
            // 
            // colId
            // 
            this.colId.HeaderText = "ID";
            this.colId.Name = "colId";
            this.colId.ReadOnly = true;
            this.colId.Visible = false;
            // 
            // colEntered
            // 
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            this.colEntered.DefaultCellStyle = dataGridViewCellStyle1;
            this.colEntered.HeaderText = "Entered";
            this.colEntered.Name = "colEntered";
            this.colEntered.ReadOnly = true;
            // 
            // Label5
            // 
            this.Label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(177, 1077);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(93, 13);
            this.Label5.TabIndex = 16;
            this.Label5.Text = "Travel Time Total:";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(6, 75);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(66, 13);
            this.Label4.TabIndex = 14;
            this.Label4.Text = "Travel Time:";
            // 
            // Label44
            // 
            this.Label44.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.Label44.AutoSize = true;
            this.Label44.Location = new System.Drawing.Point(190, 1051);
            this.Label44.Name = "Label44";
            this.Label44.Size = new System.Drawing.Size(83, 13);
            this.Label44.TabIndex = 13;
            this.Label44.Text = "Overnight Total:";
            // 
            // Label43
            // 
            this.Label43.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.Label43.AutoSize = true;
            this.Label43.Location = new System.Drawing.Point(46, 1051);
            this.Label43.Name = "Label43";
            this.Label43.Size = new System.Drawing.Size(61, 13);
            this.Label43.TabIndex = 12;
            this.Label43.Text = "Load Total:";
            // 
            // gvLoad
            // 
            this.gvLoad.AllowUserToAddRows = false;
            this.gvLoad.AllowUserToDeleteRows = false;
            this.gvLoad.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.gvLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gvLoad.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.colId,
            this.colSpecialistId,
            this.colSpecialist,
            this.colLoad,
            this.colOvernight,
            this.colTravel,
            this.colEntered,
            this.colEdited});
            dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            dataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            dataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.gvLoad.DefaultCellStyle = dataGridViewCellStyle4;
            this.gvLoad.Location = new System.Drawing.Point(6, 98);
            this.gvLoad.Name = "gvLoad";
            this.gvLoad.ReadOnly = true;
            this.gvLoad.Size = new System.Drawing.Size(350, 117);
            this.gvLoad.TabIndex = 10;
            // 
            // colEdited
            // 
            dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            this.colEdited.DefaultCellStyle = dataGridViewCellStyle3;
            this.colEdited.HeaderText = "Edited";
            this.colEdited.Name = "colEdited";
            this.colEdited.ReadOnly = true;
            // 
            // grpLoad
            // 
            this.grpLoad.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.grpLoad.Controls.Add(this.Label49);
            this.grpLoad.Controls.Add(this.txtLoadMinutes);
            this.grpLoad.Controls.Add(this.txtLoadHours);
            this.grpLoad.Controls.Add(this.Label39);
            this.grpLoad.Controls.Add(this.txtTravelMinutes);
            this.grpLoad.Controls.Add(this.txtTravelHours);
            this.grpLoad.Controls.Add(this.Label5);
            this.grpLoad.Controls.Add(this.txtTravelTotal);
            this.grpLoad.Controls.Add(this.Label4);
            this.grpLoad.Controls.Add(this.Label44);
            this.grpLoad.Controls.Add(this.Label43);
            this.grpLoad.Controls.Add(this.txtOvernightTotal);
            this.grpLoad.Controls.Add(this.txtLoadtotal);
            this.grpLoad.Controls.Add(this.gvLoad);
            this.grpLoad.Controls.Add(this.btnDeleteLoad);
            this.grpLoad.Controls.Add(this.btnNewLoad);
            this.grpLoad.Controls.Add(this.btnUpdateLoad);
            this.grpLoad.Controls.Add(this.txtOvernight);
            this.grpLoad.Controls.Add(this.Label42);
            this.grpLoad.Controls.Add(this.Label41);
            this.grpLoad.Controls.Add(this.Label40);
            this.grpLoad.Controls.Add(this.ddlLoadSpecialist);
            this.grpLoad.Location = new System.Drawing.Point(800, 37);
            this.grpLoad.Name = "grpLoad";
            this.grpLoad.Size = new System.Drawing.Size(362, 221);
            this.grpLoad.TabIndex = 46;
            this.grpLoad.TabStop = false;
            this.grpLoad.Text = "OBDAVIO Assigned Specialist(s)";
            // 
            // Label49
            // 
            this.Label49.AutoSize = true;
            this.Label49.Location = new System.Drawing.Point(108, 50);
            this.Label49.Name = "Label49";
            this.Label49.Size = new System.Drawing.Size(10, 13);
            this.Label49.TabIndex = 406;
            this.Label49.Text = ":";
            // 
            // Label39
            // 
            this.Label39.AutoSize = true;
            this.Label39.Location = new System.Drawing.Point(108, 76);
            this.Label39.Name = "Label39";
            this.Label39.Size = new System.Drawing.Size(10, 13);
            this.Label39.TabIndex = 403;
            this.Label39.Text = ":";
            // 
            // btnDeleteLoad
            // 
            this.btnDeleteLoad.Location = new System.Drawing.Point(266, 69);
            this.btnDeleteLoad.Name = "btnDeleteLoad";
            this.btnDeleteLoad.Size = new System.Drawing.Size(50, 23);
            this.btnDeleteLoad.TabIndex = 9;
            this.btnDeleteLoad.Text = "Delete";
            this.btnDeleteLoad.UseVisualStyleBackColor = true;
            // 
            // btnNewLoad
            // 
            this.btnNewLoad.Location = new System.Drawing.Point(210, 69);
            this.btnNewLoad.Name = "btnNewLoad";
            this.btnNewLoad.Size = new System.Drawing.Size(50, 23);
            this.btnNewLoad.TabIndex = 8;
            this.btnNewLoad.Text = "New";
            this.btnNewLoad.UseVisualStyleBackColor = true;
            // 
            // btnUpdateLoad
            // 
            this.btnUpdateLoad.Location = new System.Drawing.Point(154, 70);
            this.btnUpdateLoad.Name = "btnUpdateLoad";
            this.btnUpdateLoad.Size = new System.Drawing.Size(50, 23);
            this.btnUpdateLoad.TabIndex = 7;
            this.btnUpdateLoad.Text = "Update";
            this.btnUpdateLoad.UseVisualStyleBackColor = true;
            // 
            // Label42
            // 
            this.Label42.AutoSize = true;
            this.Label42.Location = new System.Drawing.Point(174, 49);
            this.Label42.Name = "Label42";
            this.Label42.Size = new System.Drawing.Size(56, 13);
            this.Label42.TabIndex = 3;
            this.Label42.Text = "Overnight:";
            // 
            // Label41
            // 
            this.Label41.AutoSize = true;
            this.Label41.Location = new System.Drawing.Point(12, 49);
            this.Label41.Name = "Label41";
            this.Label41.Size = new System.Drawing.Size(60, 13);
            this.Label41.TabIndex = 2;
            this.Label41.Text = "Load Time:";
            // 
            // Label40
            // 
            this.Label40.AutoSize = true;
            this.Label40.Location = new System.Drawing.Point(7, 22);
            this.Label40.Name = "Label40";
            this.Label40.Size = new System.Drawing.Size(55, 13);
            this.Label40.TabIndex = 1;
            this.Label40.Text = "Specialist:";
            // 
            // lblActiveDrivers
            // 
            this.lblActiveDrivers.AutoSize = true;
            this.lblActiveDrivers.Location = new System.Drawing.Point(872, 7);
            this.lblActiveDrivers.Name = "lblActiveDrivers";
            this.lblActiveDrivers.Size = new System.Drawing.Size(76, 13);
            this.lblActiveDrivers.TabIndex = 178;
            this.lblActiveDrivers.Text = "Active Drivers:";
            // 
            // lblActiveVehicles
            // 
            this.lblActiveVehicles.AutoSize = true;
            this.lblActiveVehicles.Location = new System.Drawing.Point(601, 7);
            this.lblActiveVehicles.Name = "lblActiveVehicles";
            this.lblActiveVehicles.Size = new System.Drawing.Size(115, 13);
            this.lblActiveVehicles.TabIndex = 177;
            this.lblActiveVehicles.Text = "Active Trucks/Trailers:";
            // 
            // txtActiveDrivers
            // 
            this.txtActiveDrivers.Enabled = false;
            this.txtActiveDrivers.Location = new System.Drawing.Point(954, 4);
            this.txtActiveDrivers.Name = "txtActiveDrivers";
            this.txtActiveDrivers.Size = new System.Drawing.Size(85, 20);
            this.txtActiveDrivers.TabIndex = 44;
            // 
            // txtActiveVehicles_Trucks
            // 
            this.txtActiveVehicles_Trucks.Enabled = false;
            this.txtActiveVehicles_Trucks.Location = new System.Drawing.Point(719, 4);
            this.txtActiveVehicles_Trucks.Name = "txtActiveVehicles_Trucks";
            this.txtActiveVehicles_Trucks.Size = new System.Drawing.Size(59, 20);
            this.txtActiveVehicles_Trucks.TabIndex = 42;
            // 
            // Label35
            // 
            this.Label35.AutoSize = true;
            this.Label35.Location = new System.Drawing.Point(494, 329);
            this.Label35.Name = "Label35";
            this.Label35.Size = new System.Drawing.Size(40, 13);
            this.Label35.TabIndex = 172;
            this.Label35.Text = "Edited:";
            // 
            // Label36
            // 
            this.Label36.AutoSize = true;
            this.Label36.Location = new System.Drawing.Point(46, 171);
            this.Label36.Name = "Label36";
            this.Label36.Size = new System.Drawing.Size(74, 13);
            this.Label36.TabIndex = 184;
            this.Label36.Text = "Safety Rating:";
            // 
            // txtMcNumber
            // 
            this.txtMcNumber.Location = new System.Drawing.Point(667, 64);
            this.txtMcNumber.MaxLength = 50;
            this.txtMcNumber.Name = "txtMcNumber";
            this.txtMcNumber.Size = new System.Drawing.Size(121, 20);
            this.txtMcNumber.TabIndex = 45;
            // 
            // txtDot
            // 
            this.txtDot.Location = new System.Drawing.Point(508, 64);
            this.txtDot.MaxLength = 50;
            this.txtDot.Name = "txtDot";
            this.txtDot.Size = new System.Drawing.Size(121, 20);
            this.txtDot.TabIndex = 28;
            // 
            // txtClientType
            // 
            this.txtClientType.Enabled = false;
            this.txtClientType.Location = new System.Drawing.Point(127, 58);
            this.txtClientType.Name = "txtClientType";
            this.txtClientType.Size = new System.Drawing.Size(262, 20);
            this.txtClientType.TabIndex = 2;
            // 
            // chkHazmat
            // 
            this.chkHazmat.AutoSize = true;
            this.chkHazmat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.chkHazmat.Enabled = false;
            this.chkHazmat.Location = new System.Drawing.Point(69, 111);
            this.chkHazmat.Name = "chkHazmat";
            this.chkHazmat.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.chkHazmat.Size = new System.Drawing.Size(71, 17);
            this.chkHazmat.TabIndex = 5;
            this.chkHazmat.Text = "HAZMAT";
            this.chkHazmat.UseVisualStyleBackColor = true;
            // 
            // chkTanker
            // 
            this.chkTanker.AutoSize = true;
            this.chkTanker.CheckAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.chkTanker.Enabled = false;
            this.chkTanker.Location = new System.Drawing.Point(170, 111);
            this.chkTanker.Name = "chkTanker";
            this.chkTanker.Size = new System.Drawing.Size(119, 17);
            this.chkTanker.TabIndex = 6;
            this.chkTanker.Text = "Tanker (Road Test)";
            this.chkTanker.UseVisualStyleBackColor = true;
            // 
            // chkPassenger
            // 
            this.chkPassenger.AutoSize = true;
            this.chkPassenger.CheckAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.chkPassenger.Enabled = false;
            this.chkPassenger.Location = new System.Drawing.Point(312, 111);
            this.chkPassenger.Name = "chkPassenger";
            this.chkPassenger.Size = new System.Drawing.Size(76, 17);
            this.chkPassenger.TabIndex = 7;
            this.chkPassenger.Text = "Passenger";
            this.chkPassenger.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(454, 67);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(48, 13);
            this.Label2.TabIndex = 104;
            this.Label2.Text = "USDOT:";
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(58, 61);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(63, 13);
            this.Label3.TabIndex = 106;
            this.Label3.Text = "Client Type:";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(54, 7);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(67, 13);
            this.Label1.TabIndex = 95;
            this.Label1.Text = "Legal Name:";
            // 
            // txtEdited
            // 
            this.txtEdited.Enabled = false;
            this.txtEdited.Location = new System.Drawing.Point(540, 326);
            this.txtEdited.Name = "txtEdited";
            this.txtEdited.Size = new System.Drawing.Size(248, 20);
            this.txtEdited.TabIndex = 40;
            // 
            // txtEntered
            // 
            this.txtEntered.Enabled = false;
            this.txtEntered.Location = new System.Drawing.Point(540, 300);
            this.txtEntered.Name = "txtEntered";
            this.txtEntered.Size = new System.Drawing.Size(248, 20);
            this.txtEntered.TabIndex = 39;
            // 
            // Label33
            // 
            this.Label33.AutoSize = true;
            this.Label33.Location = new System.Drawing.Point(428, 197);
            this.Label33.Name = "Label33";
            this.Label33.Size = new System.Drawing.Size(106, 13);
            this.Label33.TabIndex = 168;
            this.Label33.Text = "Commodities Hauled:";
            // 
            // Label32
            // 
            this.Label32.AutoSize = true;
            this.Label32.Location = new System.Drawing.Point(474, 119);
            this.Label32.Name = "Label32";
            this.Label32.Size = new System.Drawing.Size(28, 13);
            this.Label32.TabIndex = 163;
            this.Label32.Text = "EIN:";
            // 
            // Label31
            // 
            this.Label31.AutoSize = true;
            this.Label31.Location = new System.Drawing.Point(422, 145);
            this.Label31.Name = "Label31";
            this.Label31.Size = new System.Drawing.Size(80, 13);
            this.Label31.TabIndex = 162;
            this.Label31.Text = "Annual Mileage";
            // 
            // dtAnnualMileage
            // 
            this.dtAnnualMileage.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtAnnualMileage.Location = new System.Drawing.Point(635, 142);
            this.dtAnnualMileage.Name = "dtAnnualMileage";
            this.dtAnnualMileage.Size = new System.Drawing.Size(100, 20);
            this.dtAnnualMileage.TabIndex = 32;
            // 
            // dtGrossRevenue
            // 
            this.dtGrossRevenue.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtGrossRevenue.Location = new System.Drawing.Point(635, 168);
            this.dtGrossRevenue.Name = "dtGrossRevenue";
            this.dtGrossRevenue.Size = new System.Drawing.Size(100, 20);
            this.dtGrossRevenue.TabIndex = 34;
            // 
            // Label30
            // 
            this.Label30.AutoSize = true;
            this.Label30.Location = new System.Drawing.Point(418, 171);
            this.Label30.Name = "Label30";
            this.Label30.Size = new System.Drawing.Size(84, 13);
            this.Label30.TabIndex = 159;
            this.Label30.Text = "Gross Revenue:";
            // 
            // Label29
            // 
            this.Label29.AutoSize = true;
            this.Label29.Location = new System.Drawing.Point(404, 346);
            this.Label29.Name = "Label29";
            this.Label29.Size = new System.Drawing.Size(38, 13);
            this.Label29.TabIndex = 158;
            this.Label29.Text = "Notes:";
            // 
            // Label23
            // 
            this.Label23.AutoSize = true;
            this.Label23.Location = new System.Drawing.Point(462, 41);
            this.Label23.Name = "Label23";
            this.Label23.Size = new System.Drawing.Size(40, 13);
            this.Label23.TabIndex = 152;
            this.Label23.Text = "Status:";
            // 
            // txtNotes
            // 
            this.txtNotes.Location = new System.Drawing.Point(448, 349);
            this.txtNotes.Multiline = true;
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtNotes.Size = new System.Drawing.Size(340, 183);
            this.txtNotes.TabIndex = 41;
            // 
            // Label22
            // 
            this.Label22.AutoSize = true;
            this.Label22.Location = new System.Drawing.Point(481, 7);
            this.Label22.Name = "Label22";
            this.Label22.Size = new System.Drawing.Size(21, 13);
            this.Label22.TabIndex = 144;
            this.Label22.Text = "ID:";
            // 
            // txtId
            // 
            this.txtId.Enabled = false;
            this.txtId.Location = new System.Drawing.Point(508, 4);
            this.txtId.Name = "txtId";
            this.txtId.Size = new System.Drawing.Size(73, 20);
            this.txtId.TabIndex = 26;
            // 
            // txtContact2Zip
            // 
            this.txtContact2Zip.Location = new System.Drawing.Point(983, 474);
            this.txtContact2Zip.MaxLength = 50;
            this.txtContact2Zip.Name = "txtContact2Zip";
            this.txtContact2Zip.Size = new System.Drawing.Size(121, 20);
            this.txtContact2Zip.TabIndex = 140;
            this.txtContact2Zip.Visible = false;
            // 
            // txtContact2City
            // 
            this.txtContact2City.Location = new System.Drawing.Point(866, 476);
            this.txtContact2City.MaxLength = 100;
            this.txtContact2City.Name = "txtContact2City";
            this.txtContact2City.Size = new System.Drawing.Size(248, 20);
            this.txtContact2City.TabIndex = 138;
            this.txtContact2City.Visible = false;
            // 
            // txtContact2Address
            // 
            this.txtContact2Address.Location = new System.Drawing.Point(896, 485);
            this.txtContact2Address.MaxLength = 100;
            this.txtContact2Address.Name = "txtContact2Address";
            this.txtContact2Address.Size = new System.Drawing.Size(248, 20);
            this.txtContact2Address.TabIndex = 137;
            this.txtContact2Address.Visible = false;
            // 
            // txtContact2Email
            // 
            this.txtContact2Email.Location = new System.Drawing.Point(885, 485);
            this.txtContact2Email.MaxLength = 100;
            this.txtContact2Email.Name = "txtContact2Email";
            this.txtContact2Email.Size = new System.Drawing.Size(248, 20);
            this.txtContact2Email.TabIndex = 136;
            this.txtContact2Email.Visible = false;
            // 
            // Label13
            // 
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(65, 276);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(55, 13);
            this.Label13.TabIndex = 126;
            this.Label13.Text = "State/Zip:";
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(93, 250);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(27, 13);
            this.Label12.TabIndex = 125;
            this.Label12.Text = "City:";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(30, 224);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(90, 13);
            this.Label11.TabIndex = 124;
            this.Label11.Text = "Physical Address:";
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(70, 356);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(50, 13);
            this.Label9.TabIndex = 122;
            this.Label9.Text = "Phone 3:";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(70, 330);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(50, 13);
            this.Label8.TabIndex = 121;
            this.Label8.Text = "Phone 2:";
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(70, 304);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(50, 13);
            this.Label7.TabIndex = 120;
            this.Label7.Text = "Phone 1:";
            // 
            // txtContact2
            // 
            this.txtContact2.Location = new System.Drawing.Point(911, 475);
            this.txtContact2.MaxLength = 100;
            this.txtContact2.Name = "txtContact2";
            this.txtContact2.Size = new System.Drawing.Size(248, 20);
            this.txtContact2.TabIndex = 124;
            this.txtContact2.Visible = false;
            // 
            // txtContact1Zip
            // 
            this.txtContact1Zip.Location = new System.Drawing.Point(253, 273);
            this.txtContact1Zip.MaxLength = 50;
            this.txtContact1Zip.Name = "txtContact1Zip";
            this.txtContact1Zip.Size = new System.Drawing.Size(121, 20);
            this.txtContact1Zip.TabIndex = 13;
            // 
            // txtContact1City
            // 
            this.txtContact1City.Location = new System.Drawing.Point(126, 247);
            this.txtContact1City.MaxLength = 100;
            this.txtContact1City.Name = "txtContact1City";
            this.txtContact1City.Size = new System.Drawing.Size(248, 20);
            this.txtContact1City.TabIndex = 11;
            // 
            // txtContact1Address
            // 
            this.txtContact1Address.Location = new System.Drawing.Point(126, 221);
            this.txtContact1Address.MaxLength = 100;
            this.txtContact1Address.Name = "txtContact1Address";
            this.txtContact1Address.Size = new System.Drawing.Size(248, 20);
            this.txtContact1Address.TabIndex = 10;
            // 
            // txtContact1Email
            // 
            this.txtContact1Email.Location = new System.Drawing.Point(819, 474);
            this.txtContact1Email.MaxLength = 100;
            this.txtContact1Email.Name = "txtContact1Email";
            this.txtContact1Email.Size = new System.Drawing.Size(248, 20);
            this.txtContact1Email.TabIndex = 119;
            this.txtContact1Email.Visible = false;
            // 
            // txtContact1
            // 
            this.txtContact1.Location = new System.Drawing.Point(843, 474);
            this.txtContact1.MaxLength = 100;
            this.txtContact1.Name = "txtContact1";
            this.txtContact1.Size = new System.Drawing.Size(248, 20);
            this.txtContact1.TabIndex = 110;
            this.txtContact1.Visible = false;
            // 
            // btnEnable
            // 
            this.btnEnable.Location = new System.Drawing.Point(395, 3);
            this.btnEnable.Name = "btnEnable";
            this.btnEnable.Size = new System.Drawing.Size(75, 23);
            this.btnEnable.TabIndex = 51;
            this.btnEnable.Text = "Enable";
            this.btnEnable.UseVisualStyleBackColor = true;
            // 
            // txtUSDOTPIN
            // 
            this.txtUSDOTPIN.Location = new System.Drawing.Point(508, 90);
            this.txtUSDOTPIN.MaxLength = 50;
            this.txtUSDOTPIN.Name = "txtUSDOTPIN";
            this.txtUSDOTPIN.Size = new System.Drawing.Size(121, 20);
            this.txtUSDOTPIN.TabIndex = 29;
            // 
            // Label24
            // 
            this.Label24.AutoSize = true;
            this.Label24.Location = new System.Drawing.Point(433, 93);
            this.Label24.Name = "Label24";
            this.Label24.Size = new System.Drawing.Size(69, 13);
            this.Label24.TabIndex = 186;
            this.Label24.Text = "USDOT PIN:";
            // 
            // txtFMCSAUsername
            // 
            this.txtFMCSAUsername.Location = new System.Drawing.Point(928, 368);
            this.txtFMCSAUsername.MaxLength = 50;
            this.txtFMCSAUsername.Name = "txtFMCSAUsername";
            this.txtFMCSAUsername.Size = new System.Drawing.Size(121, 20);
            this.txtFMCSAUsername.TabIndex = 206;
            // 
            // Label25
            // 
            this.Label25.AutoSize = true;
            this.Label25.Location = new System.Drawing.Point(800, 371);
            this.Label25.Name = "Label25";
            this.Label25.Size = new System.Drawing.Size(125, 13);
            this.Label25.TabIndex = 188;
            this.Label25.Text = "FMCSA User Name/PW:";
            // 
            // txtFMCSAPassword
            // 
            this.txtFMCSAPassword.Location = new System.Drawing.Point(1054, 368);
            this.txtFMCSAPassword.MaxLength = 50;
            this.txtFMCSAPassword.Name = "txtFMCSAPassword";
            this.txtFMCSAPassword.Size = new System.Drawing.Size(121, 20);
            this.txtFMCSAPassword.TabIndex = 207;
            // 
            // Label26
            // 
            this.Label26.AutoSize = true;
            this.Label26.Location = new System.Drawing.Point(807, 422);
            this.Label26.Name = "Label26";
            this.Label26.Size = new System.Drawing.Size(118, 13);
            this.Label26.TabIndex = 190;
            this.Label26.Text = "OBDAVIO FMCSA User/PW:";
            // 
            // txtMileageBillFrom
            // 
            this.txtMileageBillFrom.Location = new System.Drawing.Point(540, 222);
            this.txtMileageBillFrom.MaxLength = 250;
            this.txtMileageBillFrom.Name = "txtMileageBillFrom";
            this.txtMileageBillFrom.Size = new System.Drawing.Size(121, 20);
            this.txtMileageBillFrom.TabIndex = 36;
            // 
            // Label27
            // 
            this.Label27.AutoSize = true;
            this.Label27.Location = new System.Drawing.Point(445, 225);
            this.Label27.Name = "Label27";
            this.Label27.Size = new System.Drawing.Size(89, 13);
            this.Label27.TabIndex = 192;
            this.Label27.Text = "Mileage Bill From:";
            // 
            // txtSplitMileageWith
            // 
            this.txtSplitMileageWith.Location = new System.Drawing.Point(540, 248);
            this.txtSplitMileageWith.MaxLength = 250;
            this.txtSplitMileageWith.Name = "txtSplitMileageWith";
            this.txtSplitMileageWith.Size = new System.Drawing.Size(121, 20);
            this.txtSplitMileageWith.TabIndex = 37;
            // 
            // Label28
            // 
            this.Label28.AutoSize = true;
            this.Label28.Location = new System.Drawing.Point(439, 251);
            this.Label28.Name = "Label28";
            this.Label28.Size = new System.Drawing.Size(95, 13);
            this.Label28.TabIndex = 194;
            this.Label28.Text = "Split Mileage With:";
            // 
            // Label37
            // 
            this.Label37.AutoSize = true;
            this.Label37.Location = new System.Drawing.Point(420, 278);
            this.Label37.Name = "Label37";
            this.Label37.Size = new System.Drawing.Size(114, 13);
            this.Label37.TabIndex = 196;
            this.Label37.Text = "Round Trip Miles/Visit:";
            // 
            // txtActiveVehicles_Trailers
            // 
            this.txtActiveVehicles_Trailers.Enabled = false;
            this.txtActiveVehicles_Trailers.Location = new System.Drawing.Point(784, 4);
            this.txtActiveVehicles_Trailers.Name = "txtActiveVehicles_Trailers";
            this.txtActiveVehicles_Trailers.Size = new System.Drawing.Size(59, 20);
            this.txtActiveVehicles_Trailers.TabIndex = 43;
            // 
            // txtDbaName
            // 
            this.txtDbaName.Location = new System.Drawing.Point(127, 32);
            this.txtDbaName.MaxLength = 128;
            this.txtDbaName.Name = "txtDbaName";
            this.txtDbaName.Size = new System.Drawing.Size(262, 20);
            this.txtDbaName.TabIndex = 1;
            // 
            // Label45
            // 
            this.Label45.AutoSize = true;
            this.Label45.Location = new System.Drawing.Point(58, 35);
            this.Label45.Name = "Label45";
            this.Label45.Size = new System.Drawing.Size(63, 13);
            this.Label45.TabIndex = 199;
            this.Label45.Text = "DBA Name:";
            // 
            // txtContact1Title
            // 
            this.txtContact1Title.Location = new System.Drawing.Point(885, 474);
            this.txtContact1Title.MaxLength = 128;
            this.txtContact1Title.Name = "txtContact1Title";
            this.txtContact1Title.Size = new System.Drawing.Size(248, 20);
            this.txtContact1Title.TabIndex = 112;
            this.txtContact1Title.Visible = false;
            // 
            // txtContact2Title
            // 
            this.txtContact2Title.Location = new System.Drawing.Point(803, 486);
            this.txtContact2Title.MaxLength = 128;
            this.txtContact2Title.Name = "txtContact2Title";
            this.txtContact2Title.Size = new System.Drawing.Size(248, 20);
            this.txtContact2Title.TabIndex = 125;
            this.txtContact2Title.Visible = false;
            // 
            // Label48
            // 
            this.Label48.AutoSize = true;
            this.Label48.Location = new System.Drawing.Point(635, 67);
            this.Label48.Name = "Label48";
            this.Label48.Size = new System.Drawing.Size(26, 13);
            this.Label48.TabIndex = 210;
            this.Label48.Text = "MC:";
            // 
            // chkIsAgency
            // 
            this.chkIsAgency.AutoSize = true;
            this.chkIsAgency.Location = new System.Drawing.Point(638, 39);
            this.chkIsAgency.Name = "chkIsAgency";
            this.chkIsAgency.Size = new System.Drawing.Size(122, 17);
            this.chkIsAgency.TabIndex = 200;
            this.chkIsAgency.Text = "Employment Agency";
            this.chkIsAgency.UseVisualStyleBackColor = true;
            // 
            // lblDocsToBeSorted
            // 
            this.lblDocsToBeSorted.BackColor = System.Drawing.Color.Yellow;
            this.lblDocsToBeSorted.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblDocsToBeSorted.Location = new System.Drawing.Point(807, 322);
            this.lblDocsToBeSorted.Name = "lblDocsToBeSorted";
            this.lblDocsToBeSorted.Size = new System.Drawing.Size(145, 26);
            this.lblDocsToBeSorted.TabIndex = 407;
            this.lblDocsToBeSorted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblDocsToBeSorted.Visible = false;
            // 
            // chkReviewPortalDocs
            // 
            this.chkReviewPortalDocs.AutoSize = true;
            this.chkReviewPortalDocs.Location = new System.Drawing.Point(810, 299);
            this.chkReviewPortalDocs.Name = "chkReviewPortalDocs";
            this.chkReviewPortalDocs.Size = new System.Drawing.Size(149, 17);
            this.chkReviewPortalDocs.TabIndex = 408;
            this.chkReviewPortalDocs.Text = "Review Portal Documents";
            this.chkReviewPortalDocs.UseVisualStyleBackColor = true;
            // 
            // btnMarkAllDocsReviewed
            // 
            this.btnMarkAllDocsReviewed.Location = new System.Drawing.Point(964, 294);
            this.btnMarkAllDocsReviewed.Name = "btnMarkAllDocsReviewed";
            this.btnMarkAllDocsReviewed.Size = new System.Drawing.Size(166, 23);
            this.btnMarkAllDocsReviewed.TabIndex = 409;
            this.btnMarkAllDocsReviewed.Text = "Mark All Docs as Reviewed";
            this.btnMarkAllDocsReviewed.UseVisualStyleBackColor = true;
            // 
            // chkFMCSAAutoEnabled
            // 
            this.chkFMCSAAutoEnabled.AutoSize = true;
            this.chkFMCSAAutoEnabled.Location = new System.Drawing.Point(928, 396);
            this.chkFMCSAAutoEnabled.Name = "chkFMCSAAutoEnabled";
            this.chkFMCSAAutoEnabled.Size = new System.Drawing.Size(129, 17);
            this.chkFMCSAAutoEnabled.TabIndex = 410;
            this.chkFMCSAAutoEnabled.Text = "FMCSA Auto Enabled";
            this.chkFMCSAAutoEnabled.UseVisualStyleBackColor = true;
            // 
            // txtFMCSALastRun
            // 
            this.txtFMCSALastRun.Enabled = false;
            this.txtFMCSALastRun.Location = new System.Drawing.Point(1055, 449);
            this.txtFMCSALastRun.MaxLength = 50;
            this.txtFMCSALastRun.Name = "txtFMCSALastRun";
            this.txtFMCSALastRun.Size = new System.Drawing.Size(121, 20);
            this.txtFMCSALastRun.TabIndex = 411;
            // 
            // Label50
            // 
            this.Label50.AutoSize = true;
            this.Label50.Location = new System.Drawing.Point(803, 452);
            this.Label50.Name = "Label50";
            this.Label50.Size = new System.Drawing.Size(119, 13);
            this.Label50.TabIndex = 412;
            this.Label50.Text = "FMCSA Start/Last Run:";
            // 
            // dtFMCSAStartDate
            // 
            this.dtFMCSAStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtFMCSAStartDate.Location = new System.Drawing.Point(928, 449);
            this.dtFMCSAStartDate.Name = "dtFMCSAStartDate";
            this.dtFMCSAStartDate.Size = new System.Drawing.Size(121, 20);
            this.dtFMCSAStartDate.TabIndex = 413;
            // 
            // Label51
            // 
            this.Label51.AutoSize = true;
            this.Label51.Location = new System.Drawing.Point(65, 512);
            this.Label51.Name = "Label51";
            this.Label51.Size = new System.Drawing.Size(55, 13);
            this.Label51.TabIndex = 424;
            this.Label51.Text = "State/Zip:";
            // 
            // txtZip
            // 
            this.txtZip.Location = new System.Drawing.Point(253, 509);
            this.txtZip.MaxLength = 50;
            this.txtZip.Name = "txtZip";
            this.txtZip.Size = new System.Drawing.Size(121, 20);
            this.txtZip.TabIndex = 25;
            // 
            // txtCity
            // 
            this.txtCity.Location = new System.Drawing.Point(126, 483);
            this.txtCity.MaxLength = 100;
            this.txtCity.Name = "txtCity";
            this.txtCity.Size = new System.Drawing.Size(248, 20);
            this.txtCity.TabIndex = 23;
            // 
            // Label52
            // 
            this.Label52.AutoSize = true;
            this.Label52.Location = new System.Drawing.Point(93, 486);
            this.Label52.Name = "Label52";
            this.Label52.Size = new System.Drawing.Size(27, 13);
            this.Label52.TabIndex = 420;
            this.Label52.Text = "City:";
            // 
            // Label53
            // 
            this.Label53.AutoSize = true;
            this.Label53.Location = new System.Drawing.Point(63, 460);
            this.Label53.Name = "Label53";
            this.Label53.Size = new System.Drawing.Size(57, 13);
            this.Label53.TabIndex = 419;
            this.Label53.Text = "Address 2:";
            // 
            // Label54
            // 
            this.Label54.AutoSize = true;
            this.Label54.Location = new System.Drawing.Point(63, 434);
            this.Label54.Name = "Label54";
            this.Label54.Size = new System.Drawing.Size(57, 13);
            this.Label54.TabIndex = 418;
            this.Label54.Text = "Address 1:";
            // 
            // Label55
            // 
            this.Label55.AutoSize = true;
            this.Label55.Location = new System.Drawing.Point(36, 408);
            this.Label55.Name = "Label55";
            this.Label55.Size = new System.Drawing.Size(84, 13);
            this.Label55.TabIndex = 417;
            this.Label55.Text = "Mailing Address:";
            // 
            // txtAddress2
            // 
            this.txtAddress2.Location = new System.Drawing.Point(126, 457);
            this.txtAddress2.MaxLength = 100;
            this.txtAddress2.Name = "txtAddress2";
            this.txtAddress2.Size = new System.Drawing.Size(248, 20);
            this.txtAddress2.TabIndex = 22;
            // 
            // txtAddress1
            // 
            this.txtAddress1.Location = new System.Drawing.Point(126, 431);
            this.txtAddress1.MaxLength = 100;
            this.txtAddress1.Name = "txtAddress1";
            this.txtAddress1.Size = new System.Drawing.Size(248, 20);
            this.txtAddress1.TabIndex = 21;
            // 
            // txtBillTo
            // 
            this.txtBillTo.Location = new System.Drawing.Point(126, 405);
            this.txtBillTo.MaxLength = 200;
            this.txtBillTo.Name = "txtBillTo";
            this.txtBillTo.Size = new System.Drawing.Size(248, 20);
            this.txtBillTo.TabIndex = 20;
            // 
            // Label56
            // 
            this.Label56.AutoSize = true;
            this.Label56.Location = new System.Drawing.Point(1, 87);
            this.Label56.Name = "Label56";
            this.Label56.Size = new System.Drawing.Size(120, 13);
            this.Label56.TabIndex = 425;
            this.Label56.Text = "Operation Classification:";
            // 
            // Label57
            // 
            this.Label57.AutoSize = true;
            this.Label57.Location = new System.Drawing.Point(30, 145);
            this.Label57.Name = "Label57";
            this.Label57.Size = new System.Drawing.Size(89, 13);
            this.Label57.TabIndex = 427;
            this.Label57.Text = "Carrier Operation:";
            // 
            // txtTCSFMCSAPassword
            // 
            this.txtTCSFMCSAPassword.Location = new System.Drawing.Point(1054, 419);
            this.txtTCSFMCSAPassword.MaxLength = 50;
            this.txtTCSFMCSAPassword.Name = "txtTCSFMCSAPassword";
            this.txtTCSFMCSAPassword.Size = new System.Drawing.Size(121, 20);
            this.txtTCSFMCSAPassword.TabIndex = 430;
            // 
            // txtTCSFMCSAUserName
            // 
            this.txtTCSFMCSAUserName.Location = new System.Drawing.Point(928, 419);
            this.txtTCSFMCSAUserName.MaxLength = 50;
            this.txtTCSFMCSAUserName.Name = "txtTCSFMCSAUserName";
            this.txtTCSFMCSAUserName.Size = new System.Drawing.Size(121, 20);
            this.txtTCSFMCSAUserName.TabIndex = 429;
            // 
            // txtEin
            // 
            this.txtEin.Location = new System.Drawing.Point(508, 116);
            this.txtEin.Name = "txtEin";
            this.txtEin.Size = new System.Drawing.Size(121, 20);
            this.txtEin.TabIndex = 30;
            // 
            // ctlOperationClassification
            // 
            this.ctlOperationClassification.Location = new System.Drawing.Point(127, 83);
            this.ctlOperationClassification.Name = "ctlOperationClassification";
            this.ctlOperationClassification.SelectedId = 0;
            this.ctlOperationClassification.SelectedIds = ((System.Collections.Generic.List<int>)(resources.GetObject("ctlOperationClassification.SelectedIds")));
            this.ctlOperationClassification.SelectedOthers = ((System.Collections.Generic.List<string>)(resources.GetObject("ctlOperationClassification.SelectedOthers")));
            this.ctlOperationClassification.Size = new System.Drawing.Size(261, 20);
            this.ctlOperationClassification.TabIndex = 4;
            // 
            // ddlCarrierOperation
            // 
            this.ddlCarrierOperation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlCarrierOperation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlCarrierOperation.FormattingEnabled = true;
            this.ddlCarrierOperation.Items.AddRange(new object[] {
            "",
            "Interstate",
            "Intrastate",
            "N/A"});
            this.ddlCarrierOperation.Location = new System.Drawing.Point(126, 141);
            this.ddlCarrierOperation.Name = "ddlCarrierOperation";
            this.ddlCarrierOperation.Size = new System.Drawing.Size(262, 21);
            this.ddlCarrierOperation.Strict = true;
            this.ddlCarrierOperation.TabIndex = 8;
            // 
            // ddlState
            // 
            this.ddlState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlState.FormattingEnabled = true;
            this.ddlState.Location = new System.Drawing.Point(126, 509);
            this.ddlState.Name = "ddlState";
            this.ddlState.Size = new System.Drawing.Size(121, 21);
            this.ddlState.Strict = true;
            this.ddlState.TabIndex = 24;
            // 
            // btnSave
            // 
            this.btnSave.HasPermission = true;
            this.btnSave.Location = new System.Drawing.Point(1087, 4);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 47;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            // 
            // ctlCommodityHauled
            // 
            this.ctlCommodityHauled.Location = new System.Drawing.Point(540, 194);
            this.ctlCommodityHauled.Name = "ctlCommodityHauled";
            this.ctlCommodityHauled.SelectedId = 0;
            this.ctlCommodityHauled.SelectedIds = ((System.Collections.Generic.List<int>)(resources.GetObject("ctlCommodityHauled.SelectedIds")));
            this.ctlCommodityHauled.SelectedOthers = ((System.Collections.Generic.List<string>)(resources.GetObject("ctlCommodityHauled.SelectedOthers")));
            this.ctlCommodityHauled.Size = new System.Drawing.Size(248, 20);
            this.ctlCommodityHauled.TabIndex = 35;
            // 
            // ddlContact2Phone3
            // 
            this.ddlContact2Phone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact2Phone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact2Phone3.FormattingEnabled = true;
            this.ddlContact2Phone3.Items.AddRange(new object[] {
            "",
            "Cell",
            "Main Office",
            "Direct Office",
            "Fax",
            "Other"});
            this.ddlContact2Phone3.Location = new System.Drawing.Point(970, 485);
            this.ddlContact2Phone3.Name = "ddlContact2Phone3";
            this.ddlContact2Phone3.Size = new System.Drawing.Size(121, 21);
            this.ddlContact2Phone3.Strict = true;
            this.ddlContact2Phone3.TabIndex = 135;
            this.ddlContact2Phone3.Visible = false;
            // 
            // ddlContact2Phone2
            // 
            this.ddlContact2Phone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact2Phone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact2Phone2.FormattingEnabled = true;
            this.ddlContact2Phone2.Items.AddRange(new object[] {
            "",
            "Cell",
            "Main Office",
            "Direct Office",
            "Fax",
            "Other"});
            this.ddlContact2Phone2.Location = new System.Drawing.Point(1037, 486);
            this.ddlContact2Phone2.Name = "ddlContact2Phone2";
            this.ddlContact2Phone2.Size = new System.Drawing.Size(121, 21);
            this.ddlContact2Phone2.Strict = true;
            this.ddlContact2Phone2.TabIndex = 133;
            this.ddlContact2Phone2.Visible = false;
            // 
            // ddlContact2Phone1
            // 
            this.ddlContact2Phone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact2Phone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact2Phone1.FormattingEnabled = true;
            this.ddlContact2Phone1.Items.AddRange(new object[] {
            "",
            "Cell",
            "Main Office",
            "Direct Office",
            "Fax",
            "Other"});
            this.ddlContact2Phone1.Location = new System.Drawing.Point(995, 475);
            this.ddlContact2Phone1.Name = "ddlContact2Phone1";
            this.ddlContact2Phone1.Size = new System.Drawing.Size(121, 21);
            this.ddlContact2Phone1.Strict = true;
            this.ddlContact2Phone1.TabIndex = 131;
            this.ddlContact2Phone1.Visible = false;
            // 
            // ddlContact1Phone3
            // 
            this.ddlContact1Phone3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact1Phone3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact1Phone3.FormattingEnabled = true;
            this.ddlContact1Phone3.Items.AddRange(new object[] {
            "",
            "Cell",
            "Main Office",
            "Direct Office",
            "Fax",
            "Other"});
            this.ddlContact1Phone3.Location = new System.Drawing.Point(253, 353);
            this.ddlContact1Phone3.Name = "ddlContact1Phone3";
            this.ddlContact1Phone3.Size = new System.Drawing.Size(121, 21);
            this.ddlContact1Phone3.Strict = true;
            this.ddlContact1Phone3.TabIndex = 19;
            // 
            // ddlContact1Phone2
            // 
            this.ddlContact1Phone2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact1Phone2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact1Phone2.FormattingEnabled = true;
            this.ddlContact1Phone2.Items.AddRange(new object[] {
            "",
            "Cell",
            "Main Office",
            "Direct Office",
            "Fax",
            "Other"});
            this.ddlContact1Phone2.Location = new System.Drawing.Point(253, 327);
            this.ddlContact1Phone2.Name = "ddlContact1Phone2";
            this.ddlContact1Phone2.Size = new System.Drawing.Size(121, 21);
            this.ddlContact1Phone2.Strict = true;
            this.ddlContact1Phone2.TabIndex = 17;
            // 
            // ddlContact1Phone1
            // 
            this.ddlContact1Phone1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact1Phone1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact1Phone1.FormattingEnabled = true;
            this.ddlContact1Phone1.Items.AddRange(new object[] {
            "",
            "Cell",
            "Main Office",
            "Direct Office",
            "Fax",
            "Other"});
            this.ddlContact1Phone1.Location = new System.Drawing.Point(253, 301);
            this.ddlContact1Phone1.Name = "ddlContact1Phone1";
            this.ddlContact1Phone1.Size = new System.Drawing.Size(121, 21);
            this.ddlContact1Phone1.Strict = true;
            this.ddlContact1Phone1.TabIndex = 15;
            // 
            // txtProjectedMiles
            // 
            this.txtProjectedMiles.allowDecimals = false;
            this.txtProjectedMiles.Location = new System.Drawing.Point(540, 274);
            this.txtProjectedMiles.Name = "txtProjectedMiles";
            this.txtProjectedMiles.paddedLength = 0;
            this.txtProjectedMiles.Size = new System.Drawing.Size(100, 20);
            this.txtProjectedMiles.TabIndex = 38;
            // 
            // txtLoadMinutes
            // 
            this.txtLoadMinutes.allowDecimals = false;
            this.txtLoadMinutes.Location = new System.Drawing.Point(118, 46);
            this.txtLoadMinutes.MaxLength = 2;
            this.txtLoadMinutes.Name = "txtLoadMinutes";
            this.txtLoadMinutes.paddedLength = 2;
            this.txtLoadMinutes.Size = new System.Drawing.Size(20, 20);
            this.txtLoadMinutes.TabIndex = 2;
            // 
            // txtLoadHours
            // 
            this.txtLoadHours.allowDecimals = false;
            this.txtLoadHours.Location = new System.Drawing.Point(78, 46);
            this.txtLoadHours.MaxLength = 3;
            this.txtLoadHours.Name = "txtLoadHours";
            this.txtLoadHours.paddedLength = 0;
            this.txtLoadHours.Size = new System.Drawing.Size(30, 20);
            this.txtLoadHours.TabIndex = 1;
            this.txtLoadHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtTravelMinutes
            // 
            this.txtTravelMinutes.allowDecimals = false;
            this.txtTravelMinutes.Location = new System.Drawing.Point(118, 72);
            this.txtTravelMinutes.MaxLength = 2;
            this.txtTravelMinutes.Name = "txtTravelMinutes";
            this.txtTravelMinutes.paddedLength = 2;
            this.txtTravelMinutes.Size = new System.Drawing.Size(20, 20);
            this.txtTravelMinutes.TabIndex = 4;
            // 
            // txtTravelHours
            // 
            this.txtTravelHours.allowDecimals = false;
            this.txtTravelHours.Location = new System.Drawing.Point(78, 72);
            this.txtTravelHours.MaxLength = 3;
            this.txtTravelHours.Name = "txtTravelHours";
            this.txtTravelHours.paddedLength = 0;
            this.txtTravelHours.Size = new System.Drawing.Size(30, 20);
            this.txtTravelHours.TabIndex = 3;
            this.txtTravelHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // txtTravelTotal
            // 
            this.txtTravelTotal.allowDecimals = false;
            this.txtTravelTotal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.txtTravelTotal.Enabled = false;
            this.txtTravelTotal.Location = new System.Drawing.Point(276, 1074);
            this.txtTravelTotal.Name = "txtTravelTotal";
            this.txtTravelTotal.paddedLength = 0;
            this.txtTravelTotal.Size = new System.Drawing.Size(80, 20);
            this.txtTravelTotal.TabIndex = 15;
            this.txtTravelTotal.Text = "0";
            // 
            // txtOvernightTotal
            // 
            this.txtOvernightTotal.allowDecimals = false;
            this.txtOvernightTotal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.txtOvernightTotal.Enabled = false;
            this.txtOvernightTotal.Location = new System.Drawing.Point(276, 1048);
            this.txtOvernightTotal.Name = "txtOvernightTotal";
            this.txtOvernightTotal.paddedLength = 0;
            this.txtOvernightTotal.Size = new System.Drawing.Size(80, 20);
            this.txtOvernightTotal.TabIndex = 12;
            // 
            // txtLoadtotal
            // 
            this.txtLoadtotal.allowDecimals = false;
            this.txtLoadtotal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.txtLoadtotal.Enabled = false;
            this.txtLoadtotal.Location = new System.Drawing.Point(110, 1048);
            this.txtLoadtotal.Name = "txtLoadtotal";
            this.txtLoadtotal.paddedLength = 0;
            this.txtLoadtotal.Size = new System.Drawing.Size(80, 20);
            this.txtLoadtotal.TabIndex = 11;
            // 
            // txtOvernight
            // 
            this.txtOvernight.allowDecimals = true;
            this.txtOvernight.Location = new System.Drawing.Point(236, 46);
            this.txtOvernight.Name = "txtOvernight";
            this.txtOvernight.paddedLength = 0;
            this.txtOvernight.Size = new System.Drawing.Size(80, 20);
            this.txtOvernight.TabIndex = 5;
            // 
            // ddlLoadSpecialist
            // 
            this.ddlLoadSpecialist.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlLoadSpecialist.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlLoadSpecialist.FormattingEnabled = true;
            this.ddlLoadSpecialist.Location = new System.Drawing.Point(68, 19);
            this.ddlLoadSpecialist.Name = "ddlLoadSpecialist";
            this.ddlLoadSpecialist.Size = new System.Drawing.Size(248, 21);
            this.ddlLoadSpecialist.Strict = true;
            this.ddlLoadSpecialist.TabIndex = 0;
            // 
            // ddlSafetyRating
            // 
            this.ddlSafetyRating.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlSafetyRating.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlSafetyRating.FormattingEnabled = true;
            this.ddlSafetyRating.Items.AddRange(new object[] {
            "Not Rated",
            "Satisfactory",
            "Conditional",
            "Unsatisfactory"});
            this.ddlSafetyRating.Location = new System.Drawing.Point(126, 168);
            this.ddlSafetyRating.Name = "ddlSafetyRating";
            this.ddlSafetyRating.Size = new System.Drawing.Size(262, 21);
            this.ddlSafetyRating.Strict = true;
            this.ddlSafetyRating.TabIndex = 9;
            // 
            // ddlContractManager
            // 
            this.ddlContractManager.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContractManager.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContractManager.FormattingEnabled = true;
            this.ddlContractManager.Location = new System.Drawing.Point(791, 474);
            this.ddlContractManager.Name = "ddlContractManager";
            this.ddlContractManager.Size = new System.Drawing.Size(248, 21);
            this.ddlContractManager.Strict = true;
            this.ddlContractManager.TabIndex = 300;
            this.ddlContractManager.Visible = false;
            // 
            // btnDelete
            // 
            this.btnDelete.HasPermission = true;
            this.btnDelete.Location = new System.Drawing.Point(1087, 509);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(75, 23);
            this.btnDelete.TabIndex = 400;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            // 
            // ddlClient
            // 
            this.ddlClient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlClient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlClient.Enabled = false;
            this.ddlClient.FormattingEnabled = true;
            this.ddlClient.Location = new System.Drawing.Point(127, 4);
            this.ddlClient.Name = "ddlClient";
            this.ddlClient.Size = new System.Drawing.Size(262, 21);
            this.ddlClient.Strict = true;
            this.ddlClient.TabIndex = 0;
            // 
            // txtAnnualMileage
            // 
            this.txtAnnualMileage.allowDecimals = true;
            this.txtAnnualMileage.Location = new System.Drawing.Point(508, 142);
            this.txtAnnualMileage.Name = "txtAnnualMileage";
            this.txtAnnualMileage.paddedLength = 0;
            this.txtAnnualMileage.Size = new System.Drawing.Size(121, 20);
            this.txtAnnualMileage.TabIndex = 31;
            // 
            // txtGrossRevenue
            // 
            this.txtGrossRevenue.allowDecimals = true;
            this.txtGrossRevenue.Location = new System.Drawing.Point(508, 168);
            this.txtGrossRevenue.Name = "txtGrossRevenue";
            this.txtGrossRevenue.paddedLength = 0;
            this.txtGrossRevenue.Size = new System.Drawing.Size(121, 20);
            this.txtGrossRevenue.TabIndex = 33;
            // 
            // ddlStatus
            // 
            this.ddlStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlStatus.FormattingEnabled = true;
            this.ddlStatus.Location = new System.Drawing.Point(508, 37);
            this.ddlStatus.Name = "ddlStatus";
            this.ddlStatus.Size = new System.Drawing.Size(121, 21);
            this.ddlStatus.Strict = true;
            this.ddlStatus.TabIndex = 27;
            // 
            // ddlContact2State
            // 
            this.ddlContact2State.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact2State.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact2State.FormattingEnabled = true;
            this.ddlContact2State.Location = new System.Drawing.Point(885, 473);
            this.ddlContact2State.Name = "ddlContact2State";
            this.ddlContact2State.Size = new System.Drawing.Size(121, 21);
            this.ddlContact2State.Strict = true;
            this.ddlContact2State.TabIndex = 139;
            this.ddlContact2State.Visible = false;
            // 
            // txtContact2Phone3
            // 
            this.txtContact2Phone3.Location = new System.Drawing.Point(911, 474);
            this.txtContact2Phone3.Mask = "(999) 000-0000";
            this.txtContact2Phone3.Masked = true;
            this.txtContact2Phone3.Name = "txtContact2Phone3";
            this.txtContact2Phone3.ReadOnly = false;
            this.txtContact2Phone3.Size = new System.Drawing.Size(121, 20);
            this.txtContact2Phone3.TabIndex = 134;
            this.txtContact2Phone3.Visible = false;
            // 
            // txtContact2Phone2
            // 
            this.txtContact2Phone2.Location = new System.Drawing.Point(885, 475);
            this.txtContact2Phone2.Mask = "(999) 000-0000";
            this.txtContact2Phone2.Masked = true;
            this.txtContact2Phone2.Name = "txtContact2Phone2";
            this.txtContact2Phone2.ReadOnly = false;
            this.txtContact2Phone2.Size = new System.Drawing.Size(121, 20);
            this.txtContact2Phone2.TabIndex = 132;
            this.txtContact2Phone2.Visible = false;
            // 
            // txtContact2Phone1
            // 
            this.txtContact2Phone1.Location = new System.Drawing.Point(918, 475);
            this.txtContact2Phone1.Mask = "(999) 000-0000";
            this.txtContact2Phone1.Masked = true;
            this.txtContact2Phone1.Name = "txtContact2Phone1";
            this.txtContact2Phone1.ReadOnly = false;
            this.txtContact2Phone1.Size = new System.Drawing.Size(121, 20);
            this.txtContact2Phone1.TabIndex = 130;
            this.txtContact2Phone1.Visible = false;
            // 
            // ddlContact1State
            // 
            this.ddlContact1State.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContact1State.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContact1State.FormattingEnabled = true;
            this.ddlContact1State.Location = new System.Drawing.Point(126, 273);
            this.ddlContact1State.Name = "ddlContact1State";
            this.ddlContact1State.Size = new System.Drawing.Size(121, 21);
            this.ddlContact1State.Strict = true;
            this.ddlContact1State.TabIndex = 12;
            // 
            // txtContact1Phone3
            // 
            this.txtContact1Phone3.Location = new System.Drawing.Point(126, 353);
            this.txtContact1Phone3.Mask = "(999) 000-0000";
            this.txtContact1Phone3.Masked = true;
            this.txtContact1Phone3.Name = "txtContact1Phone3";
            this.txtContact1Phone3.ReadOnly = false;
            this.txtContact1Phone3.Size = new System.Drawing.Size(121, 20);
            this.txtContact1Phone3.TabIndex = 18;
            // 
            // txtContact1Phone2
            // 
            this.txtContact1Phone2.Location = new System.Drawing.Point(126, 327);
            this.txtContact1Phone2.Mask = "(999) 000-0000";
            this.txtContact1Phone2.Masked = true;
            this.txtContact1Phone2.Name = "txtContact1Phone2";
            this.txtContact1Phone2.ReadOnly = false;
            this.txtContact1Phone2.Size = new System.Drawing.Size(121, 20);
            this.txtContact1Phone2.TabIndex = 16;
            // 
            // txtContact1Phone1
            // 
            this.txtContact1Phone1.Location = new System.Drawing.Point(126, 301);
            this.txtContact1Phone1.Mask = "(999) 000-0000";
            this.txtContact1Phone1.Masked = true;
            this.txtContact1Phone1.Name = "txtContact1Phone1";
            this.txtContact1Phone1.ReadOnly = false;
            this.txtContact1Phone1.Size = new System.Drawing.Size(121, 20);
            this.txtContact1Phone1.TabIndex = 14;
            // 
            // valLoad
            // 
            this.valLoad.ContainerControl = this;
            this.valLoad.Enabled = true;
            // 
            // validator
            // 
            this.validator.ContainerControl = this;
            this.validator.Enabled = true;
            // 
            // ServiceContractEntry_ClientInfo_OBDAVIO
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoScroll = true;
            this.Controls.Add(this.txtEin);
            this.Controls.Add(this.txtTCSFMCSAPassword);
            this.Controls.Add(this.txtTCSFMCSAUserName);
            this.Controls.Add(this.ctlOperationClassification);
            this.Controls.Add(this.Label57);
            this.Controls.Add(this.ddlCarrierOperation);
            this.Controls.Add(this.Label56);
            this.Controls.Add(this.Label51);
            this.Controls.Add(this.txtZip);
            this.Controls.Add(this.ddlState);
            this.Controls.Add(this.txtCity);
            this.Controls.Add(this.Label52);
            this.Controls.Add(this.Label53);
            this.Controls.Add(this.Label54);
            this.Controls.Add(this.Label55);
            this.Controls.Add(this.txtAddress2);
            this.Controls.Add(this.txtAddress1);
            this.Controls.Add(this.txtBillTo);
            this.Controls.Add(this.dtFMCSAStartDate);
            this.Controls.Add(this.Label50);
            this.Controls.Add(this.txtFMCSALastRun);
            this.Controls.Add(this.chkFMCSAAutoEnabled);
            this.Controls.Add(this.btnMarkAllDocsReviewed);
            this.Controls.Add(this.chkReviewPortalDocs);
            this.Controls.Add(this.lblDocsToBeSorted);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.chkIsAgency);
            this.Controls.Add(this.ctlCommodityHauled);
            this.Controls.Add(this.Label48);
            this.Controls.Add(this.ddlContact2Phone3);
            this.Controls.Add(this.ddlContact2Phone2);
            this.Controls.Add(this.ddlContact2Phone1);
            this.Controls.Add(this.ddlContact1Phone3);
            this.Controls.Add(this.ddlContact1Phone2);
            this.Controls.Add(this.ddlContact1Phone1);
            this.Controls.Add(this.txtContact2Title);
            this.Controls.Add(this.txtContact1Title);
            this.Controls.Add(this.Label45);
            this.Controls.Add(this.txtDbaName);
            this.Controls.Add(this.txtActiveVehicles_Trailers);
            this.Controls.Add(this.Label37);
            this.Controls.Add(this.txtProjectedMiles);
            this.Controls.Add(this.Label28);
            this.Controls.Add(this.txtSplitMileageWith);
            this.Controls.Add(this.Label27);
            this.Controls.Add(this.txtMileageBillFrom);
            this.Controls.Add(this.Label26);
            this.Controls.Add(this.txtFMCSAPassword);
            this.Controls.Add(this.Label25);
            this.Controls.Add(this.txtFMCSAUsername);
            this.Controls.Add(this.Label24);
            this.Controls.Add(this.txtUSDOTPIN);
            this.Controls.Add(this.Label34);
            this.Controls.Add(this.grpLoad);
            this.Controls.Add(this.lblActiveDrivers);
            this.Controls.Add(this.lblActiveVehicles);
            this.Controls.Add(this.txtActiveDrivers);
            this.Controls.Add(this.txtActiveVehicles_Trucks);
            this.Controls.Add(this.Label35);
            this.Controls.Add(this.ddlSafetyRating);
            this.Controls.Add(this.Label36);
            this.Controls.Add(this.txtMcNumber);
            this.Controls.Add(this.txtDot);
            this.Controls.Add(this.txtClientType);
            this.Controls.Add(this.chkHazmat);
            this.Controls.Add(this.chkTanker);
            this.Controls.Add(this.chkPassenger);
            this.Controls.Add(this.ddlContractManager);
            this.Controls.Add(this.btnDelete);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.ddlClient);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.txtEdited);
            this.Controls.Add(this.txtEntered);
            this.Controls.Add(this.Label33);
            this.Controls.Add(this.txtAnnualMileage);
            this.Controls.Add(this.txtGrossRevenue);
            this.Controls.Add(this.Label32);
            this.Controls.Add(this.Label31);
            this.Controls.Add(this.dtAnnualMileage);
            this.Controls.Add(this.dtGrossRevenue);
            this.Controls.Add(this.Label30);
            this.Controls.Add(this.Label29);
            this.Controls.Add(this.Label23);
            this.Controls.Add(this.txtNotes);
            this.Controls.Add(this.ddlStatus);
            this.Controls.Add(this.Label22);
            this.Controls.Add(this.txtId);
            this.Controls.Add(this.txtContact2Zip);
            this.Controls.Add(this.ddlContact2State);
            this.Controls.Add(this.txtContact2City);
            this.Controls.Add(this.txtContact2Address);
            this.Controls.Add(this.txtContact2Email);
            this.Controls.Add(this.txtContact2Phone3);
            this.Controls.Add(this.txtContact2Phone2);
            this.Controls.Add(this.txtContact2Phone1);
            this.Controls.Add(this.Label13);
            this.Controls.Add(this.Label12);
            this.Controls.Add(this.Label11);
            this.Controls.Add(this.Label9);
            this.Controls.Add(this.Label8);
            this.Controls.Add(this.Label7);
            this.Controls.Add(this.txtContact2);
            this.Controls.Add(this.txtContact1Zip);
            this.Controls.Add(this.ddlContact1State);
            this.Controls.Add(this.txtContact1City);
            this.Controls.Add(this.txtContact1Address);
            this.Controls.Add(this.txtContact1Email);
            this.Controls.Add(this.txtContact1Phone3);
            this.Controls.Add(this.txtContact1Phone2);
            this.Controls.Add(this.txtContact1Phone1);
            this.Controls.Add(this.txtContact1);
            this.Controls.Add(this.btnEnable);
            this.MinimumSize = new System.Drawing.Size(1114, 500);
            this.Name = "ServiceContractEntry_ClientInfo_OBDAVIO";
            this.Size = new System.Drawing.Size(1176, 555);
            ((System.ComponentModel.ISupportInitialize)(this.gvLoad)).EndInit();
            this.grpLoad.ResumeLayout(false);
            this.grpLoad.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.valLoad)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.validator)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
