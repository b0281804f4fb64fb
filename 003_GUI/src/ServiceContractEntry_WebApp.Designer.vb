Partial Class ServiceContractEntry_WebApp
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.gvApps = New System.Windows.Forms.DataGridView()
        Me.colContractId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContractName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colApplicantName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colApplicantSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateStarted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateUpdated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateSubmitted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriverCanEdit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResponsible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAppUrl = New System.Windows.Forms.TextBox()
        Me.chkIncludePSP = New System.Windows.Forms.CheckBox()
        Me.txtApprovalEmail = New System.Windows.Forms.TextBox()
        Me.lblApprovalEmail = New System.Windows.Forms.Label()
        Me.chkUseDPQ = New System.Windows.Forms.CheckBox()
        Me.chkUseCBC = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ApplicationIncomplete = New System.Windows.Forms.TabPage()
        Me.gvInc = New System.Windows.Forms.DataGridView()
        Me.ApplicationSubmitted = New System.Windows.Forms.TabPage()
        Me.gvSub = New System.Windows.Forms.DataGridView()
        Me.OBDAVIOProcessing = New System.Windows.Forms.TabPage()
        Me.gvOBDAVIO = New System.Windows.Forms.DataGridView()
        Me.DPQ = New System.Windows.Forms.TabPage()
        Me.gvDPQ = New System.Windows.Forms.DataGridView()
        Me.ApplicantHired = New System.Windows.Forms.TabPage()
        Me.gvHired = New System.Windows.Forms.DataGridView()
        Me.ApplicantNotHired = New System.Windows.Forms.TabPage()
        Me.gvNotHired = New System.Windows.Forms.DataGridView()
        Me.TransferPending = New System.Windows.Forms.TabPage()
        Me.gvTxfr = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCarrierSpecificRequirements = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnChangeLogo = New System.Windows.Forms.Button()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.btnDeleteLogo = New System.Windows.Forms.Button()
        Me.optEditDriver = New System.Windows.Forms.RadioButton()
        Me.optEditApp = New System.Windows.Forms.RadioButton()
        Me.chkOnboardingLink = New System.Windows.Forms.CheckBox()
        Me.txtOnboardingLink = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtApplicationCompanyZip = New System.Windows.Forms.TextBox()
        Me.txtApplicationCompanyCity = New System.Windows.Forms.TextBox()
        Me.txtApplicationCompanyAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtApplicationCompanyName = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ddlApplicationCompanyState = New GUI.HintedComboBox()
        Me.ddlStatus = New GUI.HintedComboBox()
        Me.btnEdit = New GUI.PermissionButton()
        Me.btnSave = New GUI.PermissionButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn73 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn76 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn77 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn78 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn79 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn81 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn82 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn83 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DriverID7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlLeft.SuspendLayout()
        CType(Me.gvApps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.ApplicationIncomplete.SuspendLayout()
        CType(Me.gvInc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApplicationSubmitted.SuspendLayout()
        CType(Me.gvSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OBDAVIOProcessing.SuspendLayout()
        CType(Me.gvOBDAVIO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DPQ.SuspendLayout()
        CType(Me.gvDPQ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApplicantHired.SuspendLayout()
        CType(Me.gvHired, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApplicantNotHired.SuspendLayout()
        CType(Me.gvNotHired, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransferPending.SuspendLayout()
        CType(Me.gvTxfr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLeft.Controls.Add(Me.gvApps)
        Me.pnlLeft.Controls.Add(Me.ddlStatus)
        Me.pnlLeft.Controls.Add(Me.btnEdit)
        Me.pnlLeft.Location = New System.Drawing.Point(1176, 32)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(595, 170)
        Me.pnlLeft.TabIndex = 10
        Me.pnlLeft.Visible = False
        '
        'gvApps
        '
        Me.gvApps.AllowUserToAddRows = False
        Me.gvApps.AllowUserToDeleteRows = False
        Me.gvApps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvApps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvApps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colContractId, Me.colContractName, Me.colId, Me.colApplicantName, Me.colApplicantSocial, Me.colDateStarted, Me.colDateUpdated, Me.colDateSubmitted, Me.colDriverCanEdit, Me.colStatus, Me.colResponsible, Me.DriverID})
        Me.gvApps.Location = New System.Drawing.Point(135, 32)
        Me.gvApps.Name = "gvApps"
        Me.gvApps.ReadOnly = True
        Me.gvApps.Size = New System.Drawing.Size(276, 61)
        Me.gvApps.TabIndex = 12
        '
        'colContractId
        '
        Me.colContractId.HeaderText = "Contract Id"
        Me.colContractId.Name = "colContractId"
        Me.colContractId.ReadOnly = True
        '
        'colContractName
        '
        Me.colContractName.HeaderText = "Contract Name"
        Me.colContractName.Name = "colContractName"
        Me.colContractName.ReadOnly = True
        '
        'colId
        '
        Me.colId.HeaderText = "App Id"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        '
        'colApplicantName
        '
        Me.colApplicantName.HeaderText = "Applicant Name"
        Me.colApplicantName.Name = "colApplicantName"
        Me.colApplicantName.ReadOnly = True
        '
        'colApplicantSocial
        '
        Me.colApplicantSocial.HeaderText = "Applicant Social"
        Me.colApplicantSocial.Name = "colApplicantSocial"
        Me.colApplicantSocial.ReadOnly = True
        '
        'colDateStarted
        '
        Me.colDateStarted.HeaderText = "Date Started"
        Me.colDateStarted.Name = "colDateStarted"
        Me.colDateStarted.ReadOnly = True
        '
        'colDateUpdated
        '
        Me.colDateUpdated.HeaderText = "Date Updated"
        Me.colDateUpdated.Name = "colDateUpdated"
        Me.colDateUpdated.ReadOnly = True
        '
        'colDateSubmitted
        '
        Me.colDateSubmitted.HeaderText = "Date Submitted"
        Me.colDateSubmitted.Name = "colDateSubmitted"
        Me.colDateSubmitted.ReadOnly = True
        '
        'colDriverCanEdit
        '
        Me.colDriverCanEdit.HeaderText = "Driver Can Edit"
        Me.colDriverCanEdit.Name = "colDriverCanEdit"
        Me.colDriverCanEdit.ReadOnly = True
        '
        'colStatus
        '
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        '
        'colResponsible
        '
        Me.colResponsible.HeaderText = "Responsible"
        Me.colResponsible.Name = "colResponsible"
        Me.colResponsible.ReadOnly = True
        '
        'DriverID
        '
        Me.DriverID.HeaderText = "Driver ID"
        Me.DriverID.Name = "DriverID"
        Me.DriverID.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(129, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "New Application URL:"
        '
        'txtAppUrl
        '
        Me.txtAppUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAppUrl.Location = New System.Drawing.Point(247, 3)
        Me.txtAppUrl.Name = "txtAppUrl"
        Me.txtAppUrl.ReadOnly = True
        Me.txtAppUrl.Size = New System.Drawing.Size(511, 20)
        Me.txtAppUrl.TabIndex = 3
        '
        'chkIncludePSP
        '
        Me.chkIncludePSP.AutoSize = True
        Me.chkIncludePSP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludePSP.Location = New System.Drawing.Point(4, 134)
        Me.chkIncludePSP.Name = "chkIncludePSP"
        Me.chkIncludePSP.Size = New System.Drawing.Size(266, 17)
        Me.chkIncludePSP.TabIndex = 4
        Me.chkIncludePSP.Text = "Include Pre-Employment Screening (PSP) Release."
        Me.chkIncludePSP.UseVisualStyleBackColor = True
        '
        'txtApprovalEmail
        '
        Me.txtApprovalEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApprovalEmail.Location = New System.Drawing.Point(1207, 203)
        Me.txtApprovalEmail.MaxLength = 500
        Me.txtApprovalEmail.Name = "txtApprovalEmail"
        Me.txtApprovalEmail.Size = New System.Drawing.Size(91, 20)
        Me.txtApprovalEmail.TabIndex = 9
        Me.txtApprovalEmail.Visible = False
        '
        'lblApprovalEmail
        '
        Me.lblApprovalEmail.AutoSize = True
        Me.lblApprovalEmail.Location = New System.Drawing.Point(1010, 206)
        Me.lblApprovalEmail.Name = "lblApprovalEmail"
        Me.lblApprovalEmail.Size = New System.Drawing.Size(191, 13)
        Me.lblApprovalEmail.TabIndex = 6
        Me.lblApprovalEmail.Text = "Application Submission Approval Email:"
        Me.lblApprovalEmail.Visible = False
        '
        'chkUseDPQ
        '
        Me.chkUseDPQ.AutoSize = True
        Me.chkUseDPQ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseDPQ.Location = New System.Drawing.Point(472, 141)
        Me.chkUseDPQ.Name = "chkUseDPQ"
        Me.chkUseDPQ.Size = New System.Drawing.Size(145, 17)
        Me.chkUseDPQ.TabIndex = 7
        Me.chkUseDPQ.Text = "Client uses DPQ services"
        Me.chkUseDPQ.UseVisualStyleBackColor = True
        Me.chkUseDPQ.Visible = False
        '
        'chkUseCBC
        '
        Me.chkUseCBC.AutoSize = True
        Me.chkUseCBC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseCBC.Location = New System.Drawing.Point(3, 157)
        Me.chkUseCBC.Name = "chkUseCBC"
        Me.chkUseCBC.Size = New System.Drawing.Size(267, 17)
        Me.chkUseCBC.TabIndex = 8
        Me.chkUseCBC.Text = "Include Criminal Background Check (CBC) Release"
        Me.chkUseCBC.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.ApplicationIncomplete)
        Me.TabControl1.Controls.Add(Me.ApplicationSubmitted)
        Me.TabControl1.Controls.Add(Me.OBDAVIOProcessing)
        Me.TabControl1.Controls.Add(Me.DPQ)
        Me.TabControl1.Controls.Add(Me.ApplicantHired)
        Me.TabControl1.Controls.Add(Me.ApplicantNotHired)
        Me.TabControl1.Controls.Add(Me.TransferPending)
        Me.TabControl1.Location = New System.Drawing.Point(3, 236)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1279, 458)
        Me.TabControl1.TabIndex = 408
        '
        'ApplicationIncomplete
        '
        Me.ApplicationIncomplete.Controls.Add(Me.gvInc)
        Me.ApplicationIncomplete.Location = New System.Drawing.Point(4, 22)
        Me.ApplicationIncomplete.Name = "ApplicationIncomplete"
        Me.ApplicationIncomplete.Padding = New System.Windows.Forms.Padding(3)
        Me.ApplicationIncomplete.Size = New System.Drawing.Size(1271, 432)
        Me.ApplicationIncomplete.TabIndex = 0
        Me.ApplicationIncomplete.Text = "Application Incomplete"
        Me.ApplicationIncomplete.UseVisualStyleBackColor = True
        '
        'gvInc
        '
        Me.gvInc.AllowUserToAddRows = False
        Me.gvInc.AllowUserToDeleteRows = False
        Me.gvInc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvInc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.colId1, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DriverID1})
        Me.gvInc.Location = New System.Drawing.Point(6, 6)
        Me.gvInc.Name = "gvInc"
        Me.gvInc.ReadOnly = True
        Me.gvInc.Size = New System.Drawing.Size(1259, 420)
        Me.gvInc.TabIndex = 12
        '
        'ApplicationSubmitted
        '
        Me.ApplicationSubmitted.Controls.Add(Me.gvSub)
        Me.ApplicationSubmitted.Location = New System.Drawing.Point(4, 22)
        Me.ApplicationSubmitted.Name = "ApplicationSubmitted"
        Me.ApplicationSubmitted.Padding = New System.Windows.Forms.Padding(3)
        Me.ApplicationSubmitted.Size = New System.Drawing.Size(1271, 432)
        Me.ApplicationSubmitted.TabIndex = 1
        Me.ApplicationSubmitted.Text = "Application Submitted"
        Me.ApplicationSubmitted.UseVisualStyleBackColor = True
        '
        'gvSub
        '
        Me.gvSub.AllowUserToAddRows = False
        Me.gvSub.AllowUserToDeleteRows = False
        Me.gvSub.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvSub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSub.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.colId2, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DriverID2})
        Me.gvSub.Location = New System.Drawing.Point(6, 6)
        Me.gvSub.Name = "gvSub"
        Me.gvSub.ReadOnly = True
        Me.gvSub.Size = New System.Drawing.Size(1259, 439)
        Me.gvSub.TabIndex = 13
        '
        'OBDAVIOProcessing
        '
        Me.OBDAVIOProcessing.Controls.Add(Me.gvOBDAVIO)
        Me.OBDAVIOProcessing.Location = New System.Drawing.Point(4, 22)
        Me.OBDAVIOProcessing.Name = "OBDAVIOProcessing"
        Me.OBDAVIOProcessing.Size = New System.Drawing.Size(1271, 432)
        Me.OBDAVIOProcessing.TabIndex = 2
        Me.OBDAVIOProcessing.Text = "OBDAVIO Processing"
        Me.OBDAVIOProcessing.UseVisualStyleBackColor = True
        '
        'gvOBDAVIO
        '
        Me.gvOBDAVIO.AllowUserToAddRows = False
        Me.gvOBDAVIO.AllowUserToDeleteRows = False
        Me.gvOBDAVIO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvOBDAVIO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvOBDAVIO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.colId3, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DriverID3})
        Me.gvOBDAVIO.Location = New System.Drawing.Point(6, 6)
        Me.gvOBDAVIO.Name = "gvOBDAVIO"
        Me.gvOBDAVIO.ReadOnly = True
        Me.gvOBDAVIO.Size = New System.Drawing.Size(1265, 442)
        Me.gvOBDAVIO.TabIndex = 13
        '
        'DPQ
        '
        Me.DPQ.Controls.Add(Me.gvDPQ)
        Me.DPQ.Location = New System.Drawing.Point(4, 22)
        Me.DPQ.Name = "DPQ"
        Me.DPQ.Size = New System.Drawing.Size(1271, 432)
        Me.DPQ.TabIndex = 3
        Me.DPQ.Text = "DPQ"
        Me.DPQ.UseVisualStyleBackColor = True
        '
        'gvDPQ
        '
        Me.gvDPQ.AllowUserToAddRows = False
        Me.gvDPQ.AllowUserToDeleteRows = False
        Me.gvDPQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvDPQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvDPQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.colId4, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DriverID4})
        Me.gvDPQ.Location = New System.Drawing.Point(6, 6)
        Me.gvDPQ.Name = "gvDPQ"
        Me.gvDPQ.ReadOnly = True
        Me.gvDPQ.Size = New System.Drawing.Size(1265, 442)
        Me.gvDPQ.TabIndex = 13
        '
        'ApplicantHired
        '
        Me.ApplicantHired.Controls.Add(Me.gvHired)
        Me.ApplicantHired.Location = New System.Drawing.Point(4, 22)
        Me.ApplicantHired.Name = "ApplicantHired"
        Me.ApplicantHired.Size = New System.Drawing.Size(1271, 432)
        Me.ApplicantHired.TabIndex = 4
        Me.ApplicantHired.Text = "Applicant Hired"
        Me.ApplicantHired.UseVisualStyleBackColor = True
        '
        'gvHired
        '
        Me.gvHired.AllowUserToAddRows = False
        Me.gvHired.AllowUserToDeleteRows = False
        Me.gvHired.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvHired.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvHired.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.colId5, Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DriverID5})
        Me.gvHired.Location = New System.Drawing.Point(6, 6)
        Me.gvHired.Name = "gvHired"
        Me.gvHired.ReadOnly = True
        Me.gvHired.Size = New System.Drawing.Size(1265, 442)
        Me.gvHired.TabIndex = 13
        '
        'ApplicantNotHired
        '
        Me.ApplicantNotHired.Controls.Add(Me.gvNotHired)
        Me.ApplicantNotHired.Location = New System.Drawing.Point(4, 22)
        Me.ApplicantNotHired.Name = "ApplicantNotHired"
        Me.ApplicantNotHired.Size = New System.Drawing.Size(1271, 432)
        Me.ApplicantNotHired.TabIndex = 5
        Me.ApplicantNotHired.Text = "Applicant Not Hired"
        Me.ApplicantNotHired.UseVisualStyleBackColor = True
        '
        'gvNotHired
        '
        Me.gvNotHired.AllowUserToAddRows = False
        Me.gvNotHired.AllowUserToDeleteRows = False
        Me.gvNotHired.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvNotHired.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvNotHired.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.colId6, Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71, Me.DriverID6})
        Me.gvNotHired.Location = New System.Drawing.Point(6, 6)
        Me.gvNotHired.Name = "gvNotHired"
        Me.gvNotHired.ReadOnly = True
        Me.gvNotHired.Size = New System.Drawing.Size(1265, 442)
        Me.gvNotHired.TabIndex = 13
        '
        'TransferPending
        '
        Me.TransferPending.Controls.Add(Me.gvTxfr)
        Me.TransferPending.Location = New System.Drawing.Point(4, 22)
        Me.TransferPending.Name = "TransferPending"
        Me.TransferPending.Size = New System.Drawing.Size(1271, 432)
        Me.TransferPending.TabIndex = 6
        Me.TransferPending.Text = "Transfer Pending"
        Me.TransferPending.UseVisualStyleBackColor = True
        '
        'gvTxfr
        '
        Me.gvTxfr.AllowUserToAddRows = False
        Me.gvTxfr.AllowUserToDeleteRows = False
        Me.gvTxfr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvTxfr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvTxfr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn73, Me.DataGridViewTextBoxColumn74, Me.colId7, Me.DataGridViewTextBoxColumn76, Me.DataGridViewTextBoxColumn77, Me.DataGridViewTextBoxColumn78, Me.DataGridViewTextBoxColumn79, Me.DataGridViewTextBoxColumn80, Me.DataGridViewTextBoxColumn81, Me.DataGridViewTextBoxColumn82, Me.DataGridViewTextBoxColumn83, Me.DriverID7})
        Me.gvTxfr.Location = New System.Drawing.Point(6, 6)
        Me.gvTxfr.Name = "gvTxfr"
        Me.gvTxfr.ReadOnly = True
        Me.gvTxfr.Size = New System.Drawing.Size(1265, 442)
        Me.gvTxfr.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 13)
        Me.Label2.TabIndex = 409
        Me.Label2.Text = "Application Carrier Specific Requirements:"
        '
        'txtCarrierSpecificRequirements
        '
        Me.txtCarrierSpecificRequirements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarrierSpecificRequirements.Location = New System.Drawing.Point(247, 82)
        Me.txtCarrierSpecificRequirements.MaxLength = 3000
        Me.txtCarrierSpecificRequirements.Multiline = True
        Me.txtCarrierSpecificRequirements.Name = "txtCarrierSpecificRequirements"
        Me.txtCarrierSpecificRequirements.Size = New System.Drawing.Size(511, 46)
        Me.txtCarrierSpecificRequirements.TabIndex = 410
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(891, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(257, 95)
        Me.Label3.TabIndex = 413
        Me.Label3.Text = "It is recommended to use a small file here because large logo files can decrease " &
    "performance."
        '
        'btnChangeLogo
        '
        Me.btnChangeLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeLogo.Location = New System.Drawing.Point(891, 0)
        Me.btnChangeLogo.Name = "btnChangeLogo"
        Me.btnChangeLogo.Size = New System.Drawing.Size(100, 23)
        Me.btnChangeLogo.TabIndex = 412
        Me.btnChangeLogo.Text = "Change Logo"
        Me.btnChangeLogo.UseVisualStyleBackColor = True
        '
        'imgLogo
        '
        Me.imgLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgLogo.Location = New System.Drawing.Point(764, 0)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(121, 121)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLogo.TabIndex = 411
        Me.imgLogo.TabStop = False
        '
        'btnDeleteLogo
        '
        Me.btnDeleteLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteLogo.Location = New System.Drawing.Point(997, 0)
        Me.btnDeleteLogo.Name = "btnDeleteLogo"
        Me.btnDeleteLogo.Size = New System.Drawing.Size(100, 23)
        Me.btnDeleteLogo.TabIndex = 414
        Me.btnDeleteLogo.Text = "Delete Logo"
        Me.btnDeleteLogo.UseVisualStyleBackColor = True
        '
        'optEditDriver
        '
        Me.optEditDriver.AutoSize = True
        Me.optEditDriver.Checked = True
        Me.optEditDriver.Location = New System.Drawing.Point(13, 213)
        Me.optEditDriver.Name = "optEditDriver"
        Me.optEditDriver.Size = New System.Drawing.Size(74, 17)
        Me.optEditDriver.TabIndex = 415
        Me.optEditDriver.TabStop = True
        Me.optEditDriver.Text = "Edit Driver"
        Me.optEditDriver.UseVisualStyleBackColor = True
        '
        'optEditApp
        '
        Me.optEditApp.AutoSize = True
        Me.optEditApp.Location = New System.Drawing.Point(93, 213)
        Me.optEditApp.Name = "optEditApp"
        Me.optEditApp.Size = New System.Drawing.Size(98, 17)
        Me.optEditApp.TabIndex = 416
        Me.optEditApp.Text = "Edit Application"
        Me.optEditApp.UseVisualStyleBackColor = True
        '
        'chkOnboardingLink
        '
        Me.chkOnboardingLink.AutoSize = True
        Me.chkOnboardingLink.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOnboardingLink.Location = New System.Drawing.Point(61, 182)
        Me.chkOnboardingLink.Name = "chkOnboardingLink"
        Me.chkOnboardingLink.Size = New System.Drawing.Size(209, 17)
        Me.chkOnboardingLink.TabIndex = 417
        Me.chkOnboardingLink.Text = "Application Complete Onboarding Link:"
        Me.chkOnboardingLink.UseVisualStyleBackColor = True
        '
        'txtOnboardingLink
        '
        Me.txtOnboardingLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOnboardingLink.Location = New System.Drawing.Point(276, 180)
        Me.txtOnboardingLink.MaxLength = 500
        Me.txtOnboardingLink.Name = "txtOnboardingLink"
        Me.txtOnboardingLink.Size = New System.Drawing.Size(1006, 20)
        Me.txtOnboardingLink.TabIndex = 418
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(51, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(190, 13)
        Me.Label11.TabIndex = 423
        Me.Label11.Text = "Address/City/State/Zip for Application:"
        '
        'txtApplicationCompanyZip
        '
        Me.txtApplicationCompanyZip.Location = New System.Drawing.Point(670, 55)
        Me.txtApplicationCompanyZip.MaxLength = 50
        Me.txtApplicationCompanyZip.Name = "txtApplicationCompanyZip"
        Me.txtApplicationCompanyZip.Size = New System.Drawing.Size(88, 20)
        Me.txtApplicationCompanyZip.TabIndex = 422
        '
        'txtApplicationCompanyCity
        '
        Me.txtApplicationCompanyCity.Location = New System.Drawing.Point(501, 55)
        Me.txtApplicationCompanyCity.MaxLength = 100
        Me.txtApplicationCompanyCity.Name = "txtApplicationCompanyCity"
        Me.txtApplicationCompanyCity.Size = New System.Drawing.Size(89, 20)
        Me.txtApplicationCompanyCity.TabIndex = 420
        '
        'txtApplicationCompanyAddress
        '
        Me.txtApplicationCompanyAddress.Location = New System.Drawing.Point(247, 55)
        Me.txtApplicationCompanyAddress.MaxLength = 100
        Me.txtApplicationCompanyAddress.Name = "txtApplicationCompanyAddress"
        Me.txtApplicationCompanyAddress.Size = New System.Drawing.Size(248, 20)
        Me.txtApplicationCompanyAddress.TabIndex = 419
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(86, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 13)
        Me.Label4.TabIndex = 427
        Me.Label4.Text = "Company Name for Application:"
        '
        'txtApplicationCompanyName
        '
        Me.txtApplicationCompanyName.Location = New System.Drawing.Point(247, 29)
        Me.txtApplicationCompanyName.MaxLength = 100
        Me.txtApplicationCompanyName.Name = "txtApplicationCompanyName"
        Me.txtApplicationCompanyName.Size = New System.Drawing.Size(511, 20)
        Me.txtApplicationCompanyName.TabIndex = 426
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        '
        'colId4
        '
        Me.colId4.HeaderText = "App Id"
        Me.colId4.Name = "colId4"
        Me.colId4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Visible = False
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        '
        'DriverID4
        '
        Me.DriverID4.HeaderText = "Driver ID"
        Me.DriverID4.Name = "DriverID4"
        Me.DriverID4.ReadOnly = True
        '
        'ddlApplicationCompanyState
        '
        Me.ddlApplicationCompanyState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlApplicationCompanyState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlApplicationCompanyState.FormattingEnabled = True
        Me.ddlApplicationCompanyState.Location = New System.Drawing.Point(596, 55)
        Me.ddlApplicationCompanyState.Name = "ddlApplicationCompanyState"
        Me.ddlApplicationCompanyState.Size = New System.Drawing.Size(68, 21)
        Me.ddlApplicationCompanyState.Strict = True
        Me.ddlApplicationCompanyState.TabIndex = 421
        '
        'ddlStatus
        '
        Me.ddlStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlStatus.FormattingEnabled = True
        Me.ddlStatus.Location = New System.Drawing.Point(3, 32)
        Me.ddlStatus.Name = "ddlStatus"
        Me.ddlStatus.Size = New System.Drawing.Size(104, 21)
        Me.ddlStatus.Strict = True
        Me.ddlStatus.TabIndex = 2
        '
        'btnEdit
        '
        Me.btnEdit.HasPermission = True
        Me.btnEdit.Location = New System.Drawing.Point(3, 3)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(100, 23)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(1207, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 407
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'colId1
        '
        Me.colId1.HeaderText = "App Id"
        Me.colId1.Name = "colId1"
        Me.colId1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DriverID1
        '
        Me.DriverID1.HeaderText = "Driver ID"
        Me.DriverID1.Name = "DriverID1"
        Me.DriverID1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'colId2
        '
        Me.colId2.HeaderText = "App Id"
        Me.colId2.Name = "colId2"
        Me.colId2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DriverID2
        '
        Me.DriverID2.HeaderText = "Driver ID"
        Me.DriverID2.Name = "DriverID2"
        Me.DriverID2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        '
        'colId3
        '
        Me.colId3.HeaderText = "App Id"
        Me.colId3.Name = "colId3"
        Me.colId3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        '
        'DriverID3
        '
        Me.DriverID3.HeaderText = "Driver ID"
        Me.DriverID3.Name = "DriverID3"
        Me.DriverID3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        '
        'colId5
        '
        Me.colId5.HeaderText = "App Id"
        Me.colId5.Name = "colId5"
        Me.colId5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.Visible = False
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        '
        'DriverID5
        '
        Me.DriverID5.HeaderText = "Driver ID"
        Me.DriverID5.Name = "DriverID5"
        Me.DriverID5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        '
        'colId6
        '
        Me.colId6.HeaderText = "App Id"
        Me.colId6.Name = "colId6"
        Me.colId6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.ReadOnly = True
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.ReadOnly = True
        Me.DataGridViewTextBoxColumn65.Visible = False
        '
        'DataGridViewTextBoxColumn66
        '
        Me.DataGridViewTextBoxColumn66.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.ReadOnly = True
        '
        'DataGridViewTextBoxColumn67
        '
        Me.DataGridViewTextBoxColumn67.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.ReadOnly = True
        '
        'DataGridViewTextBoxColumn68
        '
        Me.DataGridViewTextBoxColumn68.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        Me.DataGridViewTextBoxColumn68.ReadOnly = True
        '
        'DataGridViewTextBoxColumn69
        '
        Me.DataGridViewTextBoxColumn69.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.ReadOnly = True
        '
        'DataGridViewTextBoxColumn70
        '
        Me.DataGridViewTextBoxColumn70.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.ReadOnly = True
        '
        'DataGridViewTextBoxColumn71
        '
        Me.DataGridViewTextBoxColumn71.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        Me.DataGridViewTextBoxColumn71.ReadOnly = True
        '
        'DriverID6
        '
        Me.DriverID6.HeaderText = "Driver ID"
        Me.DriverID6.Name = "DriverID6"
        Me.DriverID6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn73
        '
        Me.DataGridViewTextBoxColumn73.HeaderText = "Contract Id"
        Me.DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
        Me.DataGridViewTextBoxColumn73.ReadOnly = True
        '
        'DataGridViewTextBoxColumn74
        '
        Me.DataGridViewTextBoxColumn74.HeaderText = "Contract Name"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.ReadOnly = True
        '
        'colId7
        '
        Me.colId7.HeaderText = "App Id"
        Me.colId7.Name = "colId7"
        Me.colId7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn76
        '
        Me.DataGridViewTextBoxColumn76.HeaderText = "Applicant Name"
        Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        Me.DataGridViewTextBoxColumn76.ReadOnly = True
        '
        'DataGridViewTextBoxColumn77
        '
        Me.DataGridViewTextBoxColumn77.HeaderText = "Applicant Social"
        Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        Me.DataGridViewTextBoxColumn77.ReadOnly = True
        Me.DataGridViewTextBoxColumn77.Visible = False
        '
        'DataGridViewTextBoxColumn78
        '
        Me.DataGridViewTextBoxColumn78.HeaderText = "Date Started"
        Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        Me.DataGridViewTextBoxColumn78.ReadOnly = True
        '
        'DataGridViewTextBoxColumn79
        '
        Me.DataGridViewTextBoxColumn79.HeaderText = "Date Updated"
        Me.DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
        Me.DataGridViewTextBoxColumn79.ReadOnly = True
        '
        'DataGridViewTextBoxColumn80
        '
        Me.DataGridViewTextBoxColumn80.HeaderText = "Date Submitted"
        Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        Me.DataGridViewTextBoxColumn80.ReadOnly = True
        '
        'DataGridViewTextBoxColumn81
        '
        Me.DataGridViewTextBoxColumn81.HeaderText = "Driver Can Edit"
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        Me.DataGridViewTextBoxColumn81.ReadOnly = True
        '
        'DataGridViewTextBoxColumn82
        '
        Me.DataGridViewTextBoxColumn82.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        Me.DataGridViewTextBoxColumn82.ReadOnly = True
        '
        'DataGridViewTextBoxColumn83
        '
        Me.DataGridViewTextBoxColumn83.HeaderText = "Responsible"
        Me.DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
        Me.DataGridViewTextBoxColumn83.ReadOnly = True
        '
        'DriverID7
        '
        Me.DriverID7.HeaderText = "Driver ID"
        Me.DriverID7.Name = "DriverID7"
        Me.DriverID7.ReadOnly = True
        '
        'ServiceContractEntry_WebApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtApplicationCompanyName)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtApplicationCompanyZip)
        Me.Controls.Add(Me.ddlApplicationCompanyState)
        Me.Controls.Add(Me.txtApplicationCompanyCity)
        Me.Controls.Add(Me.txtApplicationCompanyAddress)
        Me.Controls.Add(Me.txtOnboardingLink)
        Me.Controls.Add(Me.chkOnboardingLink)
        Me.Controls.Add(Me.optEditApp)
        Me.Controls.Add(Me.txtApprovalEmail)
        Me.Controls.Add(Me.lblApprovalEmail)
        Me.Controls.Add(Me.optEditDriver)
        Me.Controls.Add(Me.btnDeleteLogo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnChangeLogo)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCarrierSpecificRequirements)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkUseCBC)
        Me.Controls.Add(Me.chkUseDPQ)
        Me.Controls.Add(Me.chkIncludePSP)
        Me.Controls.Add(Me.txtAppUrl)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ServiceContractEntry_WebApp"
        Me.Size = New System.Drawing.Size(1285, 697)
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.gvApps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ApplicationIncomplete.ResumeLayout(False)
        CType(Me.gvInc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApplicationSubmitted.ResumeLayout(False)
        CType(Me.gvSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OBDAVIOProcessing.ResumeLayout(False)
        CType(Me.gvOBDAVIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DPQ.ResumeLayout(False)
        CType(Me.gvDPQ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApplicantHired.ResumeLayout(False)
        CType(Me.gvHired, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApplicantNotHired.ResumeLayout(False)
        CType(Me.gvNotHired, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransferPending.ResumeLayout(False)
        CType(Me.gvTxfr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
