Partial Class ServiceContractEntry_NewClientSetup_OBDAVIO
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkServiceItemsUR = New System.Windows.Forms.CheckBox()
        Me.pbComplete = New System.Windows.Forms.ProgressBar()
        Me.chkHazmatTrainingNA = New System.Windows.Forms.CheckBox()
        Me.chkHazmatRegistrationNA = New System.Windows.Forms.CheckBox()
        Me.chkDAReasonableSuspicionTrainingNA = New System.Windows.Forms.CheckBox()
        Me.chkDAConsortiumNA = New System.Windows.Forms.CheckBox()
        Me.chkDachSetupNA = New System.Windows.Forms.CheckBox()
        Me.chkAccidentRegisterNA = New System.Windows.Forms.CheckBox()
        Me.chkCompanyPoliciesNA = New System.Windows.Forms.CheckBox()
        Me.chkVehicleFoldersNA = New System.Windows.Forms.CheckBox()
        Me.chkVehiclesNA = New System.Windows.Forms.CheckBox()
        Me.chkDriverFoldersNA = New System.Windows.Forms.CheckBox()
        Me.chkDriversEnteredNA = New System.Windows.Forms.CheckBox()
        Me.chkFMCSAIntegrationNA = New System.Windows.Forms.CheckBox()
        Me.chkFmcsaNA = New System.Windows.Forms.CheckBox()
        Me.chkMcs90NA = New System.Windows.Forms.CheckBox()
        Me.chkMcs150NA = New System.Windows.Forms.CheckBox()
        Me.chkServiceItemsNA = New System.Windows.Forms.CheckBox()
        Me.txtFMCSAIntegration = New System.Windows.Forms.TextBox()
        Me.dtFMCSAIntegration = New System.Windows.Forms.DateTimePicker()
        Me.lblNewClientPercentComplete = New System.Windows.Forms.Label()
        Me.chkFMCSAIntegration = New System.Windows.Forms.CheckBox()
        Me.txtDachSetup = New System.Windows.Forms.TextBox()
        Me.dtDachSetup = New System.Windows.Forms.DateTimePicker()
        Me.chkDachSetup = New System.Windows.Forms.CheckBox()
        Me.txtAccidentRegister = New System.Windows.Forms.TextBox()
        Me.txtCompanyPolicies = New System.Windows.Forms.TextBox()
        Me.txtHazmatTraining = New System.Windows.Forms.TextBox()
        Me.txtHazmatRegistration = New System.Windows.Forms.TextBox()
        Me.txtDATraining = New System.Windows.Forms.TextBox()
        Me.txtDAConsortium = New System.Windows.Forms.TextBox()
        Me.txtVehicleFolders = New System.Windows.Forms.TextBox()
        Me.txtVehicles = New System.Windows.Forms.TextBox()
        Me.txtDriverFolders = New System.Windows.Forms.TextBox()
        Me.txtDriversEntered = New System.Windows.Forms.TextBox()
        Me.txtFmcsa = New System.Windows.Forms.TextBox()
        Me.txtMCS90 = New System.Windows.Forms.TextBox()
        Me.txtMCS150 = New System.Windows.Forms.TextBox()
        Me.txtServiceItems = New System.Windows.Forms.TextBox()
        Me.dtAccidentRegister = New System.Windows.Forms.DateTimePicker()
        Me.dtCompanyPolicies = New System.Windows.Forms.DateTimePicker()
        Me.dtHazmatTraining = New System.Windows.Forms.DateTimePicker()
        Me.dtHazmatRegistration = New System.Windows.Forms.DateTimePicker()
        Me.dtDAReasonableSuspicion = New System.Windows.Forms.DateTimePicker()
        Me.dtDAConsortium = New System.Windows.Forms.DateTimePicker()
        Me.dtVehicleFolders = New System.Windows.Forms.DateTimePicker()
        Me.dtVehicles = New System.Windows.Forms.DateTimePicker()
        Me.dtDriverFolders = New System.Windows.Forms.DateTimePicker()
        Me.dtDrivers = New System.Windows.Forms.DateTimePicker()
        Me.dtFmcsa = New System.Windows.Forms.DateTimePicker()
        Me.dtMcs90 = New System.Windows.Forms.DateTimePicker()
        Me.dtMcs150 = New System.Windows.Forms.DateTimePicker()
        Me.dtServiceItems = New System.Windows.Forms.DateTimePicker()
        Me.chkAccidentRegister = New System.Windows.Forms.CheckBox()
        Me.chkServiceItems = New System.Windows.Forms.CheckBox()
        Me.chkMcs150 = New System.Windows.Forms.CheckBox()
        Me.chkMcs90 = New System.Windows.Forms.CheckBox()
        Me.chkCompanyPolicies = New System.Windows.Forms.CheckBox()
        Me.chkFmcsa = New System.Windows.Forms.CheckBox()
        Me.chkHazmatTraining = New System.Windows.Forms.CheckBox()
        Me.chkDriversEntered = New System.Windows.Forms.CheckBox()
        Me.chkHazmatRegistration = New System.Windows.Forms.CheckBox()
        Me.chkDriverFolders = New System.Windows.Forms.CheckBox()
        Me.chkVehicles = New System.Windows.Forms.CheckBox()
        Me.chkVehicleFolders = New System.Windows.Forms.CheckBox()
        Me.chkDAReasonableSuspicionTraining = New System.Windows.Forms.CheckBox()
        Me.chkDAConsortium = New System.Windows.Forms.CheckBox()
        Me.txtAccidentsEntered = New System.Windows.Forms.TextBox()
        Me.txtClientTraining = New System.Windows.Forms.TextBox()
        Me.txtSmsScores = New System.Windows.Forms.TextBox()
        Me.txtRoadsideInspections = New System.Windows.Forms.TextBox()
        Me.txtDAClinic = New System.Windows.Forms.TextBox()
        Me.txtDACCF = New System.Windows.Forms.TextBox()
        Me.txtSharefile = New System.Windows.Forms.TextBox()
        Me.dtAccidents = New System.Windows.Forms.DateTimePicker()
        Me.dtClientTraining = New System.Windows.Forms.DateTimePicker()
        Me.dtSmsScores = New System.Windows.Forms.DateTimePicker()
        Me.dtRoadsideInspections = New System.Windows.Forms.DateTimePicker()
        Me.dtDAClinicRelationships = New System.Windows.Forms.DateTimePicker()
        Me.dtDACCF = New System.Windows.Forms.DateTimePicker()
        Me.dtSharefile = New System.Windows.Forms.DateTimePicker()
        Me.chkSharefile = New System.Windows.Forms.CheckBox()
        Me.chkAccidents = New System.Windows.Forms.CheckBox()
        Me.chkClientTraining = New System.Windows.Forms.CheckBox()
        Me.chkSmsScores = New System.Windows.Forms.CheckBox()
        Me.chkRoadsideInspections = New System.Windows.Forms.CheckBox()
        Me.chkDAClinicRelationships = New System.Windows.Forms.CheckBox()
        Me.chkDACCFForms = New System.Windows.Forms.CheckBox()
        Me.ddlHazmatTrainingStaff = New GUI.HintedComboBox()
        Me.ddlHazmatRegistrationStaff = New GUI.HintedComboBox()
        Me.ddlDAReasonableSuspicionTrainingStaff = New GUI.HintedComboBox()
        Me.ddlDAConsortiumStaff = New GUI.HintedComboBox()
        Me.ddlDachSetupStaff = New GUI.HintedComboBox()
        Me.ddlAccidentRegisterStaff = New GUI.HintedComboBox()
        Me.ddlCompanyPoliciesStaff = New GUI.HintedComboBox()
        Me.ddlVehicleFoldersStaff = New GUI.HintedComboBox()
        Me.ddlVehiclesStaff = New GUI.HintedComboBox()
        Me.ddlDriverFoldersStaff = New GUI.HintedComboBox()
        Me.ddlDriversEnteredStaff = New GUI.HintedComboBox()
        Me.ddlFMCSAIntegrationStaff = New GUI.HintedComboBox()
        Me.ddlFmcsaStaff = New GUI.HintedComboBox()
        Me.ddlMcs90Staff = New GUI.HintedComboBox()
        Me.ddlMcs150Staff = New GUI.HintedComboBox()
        Me.ddlServiceItemsStaff = New GUI.HintedComboBox()
        Me.btnSave = New GUI.PermissionButton()
        Me.chkMcs150UR = New System.Windows.Forms.CheckBox()
        Me.chkMcs90UR = New System.Windows.Forms.CheckBox()
        Me.chkFmcsaUR = New System.Windows.Forms.CheckBox()
        Me.chkFMCSAIntegrationUR = New System.Windows.Forms.CheckBox()
        Me.chkDriverFoldersUR = New System.Windows.Forms.CheckBox()
        Me.chkDriversEnteredUR = New System.Windows.Forms.CheckBox()
        Me.chkVehiclesUR = New System.Windows.Forms.CheckBox()
        Me.chkVehicleFoldersUR = New System.Windows.Forms.CheckBox()
        Me.chkCompanyPoliciesUR = New System.Windows.Forms.CheckBox()
        Me.chkAccidentRegisterUR = New System.Windows.Forms.CheckBox()
        Me.chkDachSetupUR = New System.Windows.Forms.CheckBox()
        Me.chkDAConsortiumUR = New System.Windows.Forms.CheckBox()
        Me.chkDAReasonableSuspicionTrainingUR = New System.Windows.Forms.CheckBox()
        Me.chkHazmatRegistrationUR = New System.Windows.Forms.CheckBox()
        Me.chkHazmatTrainingUR = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1254, 518)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "New Client Checklist"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.chkHazmatTrainingUR)
        Me.Panel1.Controls.Add(Me.chkHazmatRegistrationUR)
        Me.Panel1.Controls.Add(Me.chkDAReasonableSuspicionTrainingUR)
        Me.Panel1.Controls.Add(Me.chkDAConsortiumUR)
        Me.Panel1.Controls.Add(Me.chkDachSetupUR)
        Me.Panel1.Controls.Add(Me.chkAccidentRegisterUR)
        Me.Panel1.Controls.Add(Me.chkCompanyPoliciesUR)
        Me.Panel1.Controls.Add(Me.chkVehicleFoldersUR)
        Me.Panel1.Controls.Add(Me.chkVehiclesUR)
        Me.Panel1.Controls.Add(Me.chkDriversEnteredUR)
        Me.Panel1.Controls.Add(Me.chkDriverFoldersUR)
        Me.Panel1.Controls.Add(Me.chkFMCSAIntegrationUR)
        Me.Panel1.Controls.Add(Me.chkFmcsaUR)
        Me.Panel1.Controls.Add(Me.chkMcs90UR)
        Me.Panel1.Controls.Add(Me.chkMcs150UR)
        Me.Panel1.Controls.Add(Me.chkServiceItemsUR)
        Me.Panel1.Controls.Add(Me.pbComplete)
        Me.Panel1.Controls.Add(Me.chkHazmatTrainingNA)
        Me.Panel1.Controls.Add(Me.ddlHazmatTrainingStaff)
        Me.Panel1.Controls.Add(Me.chkHazmatRegistrationNA)
        Me.Panel1.Controls.Add(Me.ddlHazmatRegistrationStaff)
        Me.Panel1.Controls.Add(Me.chkDAReasonableSuspicionTrainingNA)
        Me.Panel1.Controls.Add(Me.ddlDAReasonableSuspicionTrainingStaff)
        Me.Panel1.Controls.Add(Me.chkDAConsortiumNA)
        Me.Panel1.Controls.Add(Me.ddlDAConsortiumStaff)
        Me.Panel1.Controls.Add(Me.chkDachSetupNA)
        Me.Panel1.Controls.Add(Me.ddlDachSetupStaff)
        Me.Panel1.Controls.Add(Me.chkAccidentRegisterNA)
        Me.Panel1.Controls.Add(Me.ddlAccidentRegisterStaff)
        Me.Panel1.Controls.Add(Me.chkCompanyPoliciesNA)
        Me.Panel1.Controls.Add(Me.ddlCompanyPoliciesStaff)
        Me.Panel1.Controls.Add(Me.chkVehicleFoldersNA)
        Me.Panel1.Controls.Add(Me.ddlVehicleFoldersStaff)
        Me.Panel1.Controls.Add(Me.chkVehiclesNA)
        Me.Panel1.Controls.Add(Me.ddlVehiclesStaff)
        Me.Panel1.Controls.Add(Me.chkDriverFoldersNA)
        Me.Panel1.Controls.Add(Me.ddlDriverFoldersStaff)
        Me.Panel1.Controls.Add(Me.chkDriversEnteredNA)
        Me.Panel1.Controls.Add(Me.ddlDriversEnteredStaff)
        Me.Panel1.Controls.Add(Me.chkFMCSAIntegrationNA)
        Me.Panel1.Controls.Add(Me.ddlFMCSAIntegrationStaff)
        Me.Panel1.Controls.Add(Me.chkFmcsaNA)
        Me.Panel1.Controls.Add(Me.ddlFmcsaStaff)
        Me.Panel1.Controls.Add(Me.chkMcs90NA)
        Me.Panel1.Controls.Add(Me.ddlMcs90Staff)
        Me.Panel1.Controls.Add(Me.chkMcs150NA)
        Me.Panel1.Controls.Add(Me.ddlMcs150Staff)
        Me.Panel1.Controls.Add(Me.chkServiceItemsNA)
        Me.Panel1.Controls.Add(Me.ddlServiceItemsStaff)
        Me.Panel1.Controls.Add(Me.txtFMCSAIntegration)
        Me.Panel1.Controls.Add(Me.dtFMCSAIntegration)
        Me.Panel1.Controls.Add(Me.lblNewClientPercentComplete)
        Me.Panel1.Controls.Add(Me.chkFMCSAIntegration)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.txtDachSetup)
        Me.Panel1.Controls.Add(Me.dtDachSetup)
        Me.Panel1.Controls.Add(Me.chkDachSetup)
        Me.Panel1.Controls.Add(Me.txtAccidentRegister)
        Me.Panel1.Controls.Add(Me.txtCompanyPolicies)
        Me.Panel1.Controls.Add(Me.txtHazmatTraining)
        Me.Panel1.Controls.Add(Me.txtHazmatRegistration)
        Me.Panel1.Controls.Add(Me.txtDATraining)
        Me.Panel1.Controls.Add(Me.txtDAConsortium)
        Me.Panel1.Controls.Add(Me.txtVehicleFolders)
        Me.Panel1.Controls.Add(Me.txtVehicles)
        Me.Panel1.Controls.Add(Me.txtDriverFolders)
        Me.Panel1.Controls.Add(Me.txtDriversEntered)
        Me.Panel1.Controls.Add(Me.txtFmcsa)
        Me.Panel1.Controls.Add(Me.txtMCS90)
        Me.Panel1.Controls.Add(Me.txtMCS150)
        Me.Panel1.Controls.Add(Me.txtServiceItems)
        Me.Panel1.Controls.Add(Me.dtAccidentRegister)
        Me.Panel1.Controls.Add(Me.dtCompanyPolicies)
        Me.Panel1.Controls.Add(Me.dtHazmatTraining)
        Me.Panel1.Controls.Add(Me.dtHazmatRegistration)
        Me.Panel1.Controls.Add(Me.dtDAReasonableSuspicion)
        Me.Panel1.Controls.Add(Me.dtDAConsortium)
        Me.Panel1.Controls.Add(Me.dtVehicleFolders)
        Me.Panel1.Controls.Add(Me.dtVehicles)
        Me.Panel1.Controls.Add(Me.dtDriverFolders)
        Me.Panel1.Controls.Add(Me.dtDrivers)
        Me.Panel1.Controls.Add(Me.dtFmcsa)
        Me.Panel1.Controls.Add(Me.dtMcs90)
        Me.Panel1.Controls.Add(Me.dtMcs150)
        Me.Panel1.Controls.Add(Me.dtServiceItems)
        Me.Panel1.Controls.Add(Me.chkAccidentRegister)
        Me.Panel1.Controls.Add(Me.chkServiceItems)
        Me.Panel1.Controls.Add(Me.chkMcs150)
        Me.Panel1.Controls.Add(Me.chkMcs90)
        Me.Panel1.Controls.Add(Me.chkCompanyPolicies)
        Me.Panel1.Controls.Add(Me.chkFmcsa)
        Me.Panel1.Controls.Add(Me.chkHazmatTraining)
        Me.Panel1.Controls.Add(Me.chkDriversEntered)
        Me.Panel1.Controls.Add(Me.chkHazmatRegistration)
        Me.Panel1.Controls.Add(Me.chkDriverFolders)
        Me.Panel1.Controls.Add(Me.chkVehicles)
        Me.Panel1.Controls.Add(Me.chkVehicleFolders)
        Me.Panel1.Controls.Add(Me.chkDAReasonableSuspicionTraining)
        Me.Panel1.Controls.Add(Me.chkDAConsortium)
        Me.Panel1.Location = New System.Drawing.Point(6, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1242, 492)
        Me.Panel1.TabIndex = 21
        '
        'chkServiceItemsUR
        '
        Me.chkServiceItemsUR.AutoSize = True
        Me.chkServiceItemsUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkServiceItemsUR.Location = New System.Drawing.Point(326, 57)
        Me.chkServiceItemsUR.Name = "chkServiceItemsUR"
        Me.chkServiceItemsUR.Size = New System.Drawing.Size(187, 17)
        Me.chkServiceItemsUR.TabIndex = 440
        Me.chkServiceItemsUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkServiceItemsUR.UseVisualStyleBackColor = True
        '
        'pbComplete
        '
        Me.pbComplete.Location = New System.Drawing.Point(161, 5)
        Me.pbComplete.Name = "pbComplete"
        Me.pbComplete.Size = New System.Drawing.Size(207, 23)
        Me.pbComplete.TabIndex = 439
        '
        'chkHazmatTrainingNA
        '
        Me.chkHazmatTrainingNA.AutoSize = True
        Me.chkHazmatTrainingNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmatTrainingNA.Location = New System.Drawing.Point(265, 447)
        Me.chkHazmatTrainingNA.Name = "chkHazmatTrainingNA"
        Me.chkHazmatTrainingNA.Size = New System.Drawing.Size(46, 17)
        Me.chkHazmatTrainingNA.TabIndex = 438
        Me.chkHazmatTrainingNA.Text = "N/A"
        Me.chkHazmatTrainingNA.UseVisualStyleBackColor = True
        '
        'chkHazmatRegistrationNA
        '
        Me.chkHazmatRegistrationNA.AutoSize = True
        Me.chkHazmatRegistrationNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmatRegistrationNA.Location = New System.Drawing.Point(265, 421)
        Me.chkHazmatRegistrationNA.Name = "chkHazmatRegistrationNA"
        Me.chkHazmatRegistrationNA.Size = New System.Drawing.Size(46, 17)
        Me.chkHazmatRegistrationNA.TabIndex = 436
        Me.chkHazmatRegistrationNA.Text = "N/A"
        Me.chkHazmatRegistrationNA.UseVisualStyleBackColor = True
        '
        'chkDAReasonableSuspicionTrainingNA
        '
        Me.chkDAReasonableSuspicionTrainingNA.AutoSize = True
        Me.chkDAReasonableSuspicionTrainingNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAReasonableSuspicionTrainingNA.Location = New System.Drawing.Point(265, 395)
        Me.chkDAReasonableSuspicionTrainingNA.Name = "chkDAReasonableSuspicionTrainingNA"
        Me.chkDAReasonableSuspicionTrainingNA.Size = New System.Drawing.Size(46, 17)
        Me.chkDAReasonableSuspicionTrainingNA.TabIndex = 434
        Me.chkDAReasonableSuspicionTrainingNA.Text = "N/A"
        Me.chkDAReasonableSuspicionTrainingNA.UseVisualStyleBackColor = True
        '
        'chkDAConsortiumNA
        '
        Me.chkDAConsortiumNA.AutoSize = True
        Me.chkDAConsortiumNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAConsortiumNA.Location = New System.Drawing.Point(265, 369)
        Me.chkDAConsortiumNA.Name = "chkDAConsortiumNA"
        Me.chkDAConsortiumNA.Size = New System.Drawing.Size(46, 17)
        Me.chkDAConsortiumNA.TabIndex = 432
        Me.chkDAConsortiumNA.Text = "N/A"
        Me.chkDAConsortiumNA.UseVisualStyleBackColor = True
        '
        'chkDachSetupNA
        '
        Me.chkDachSetupNA.AutoSize = True
        Me.chkDachSetupNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDachSetupNA.Location = New System.Drawing.Point(265, 343)
        Me.chkDachSetupNA.Name = "chkDachSetupNA"
        Me.chkDachSetupNA.Size = New System.Drawing.Size(46, 17)
        Me.chkDachSetupNA.TabIndex = 430
        Me.chkDachSetupNA.Text = "N/A"
        Me.chkDachSetupNA.UseVisualStyleBackColor = True
        '
        'chkAccidentRegisterNA
        '
        Me.chkAccidentRegisterNA.AutoSize = True
        Me.chkAccidentRegisterNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAccidentRegisterNA.Location = New System.Drawing.Point(265, 317)
        Me.chkAccidentRegisterNA.Name = "chkAccidentRegisterNA"
        Me.chkAccidentRegisterNA.Size = New System.Drawing.Size(46, 17)
        Me.chkAccidentRegisterNA.TabIndex = 428
        Me.chkAccidentRegisterNA.Text = "N/A"
        Me.chkAccidentRegisterNA.UseVisualStyleBackColor = True
        '
        'chkCompanyPoliciesNA
        '
        Me.chkCompanyPoliciesNA.AutoSize = True
        Me.chkCompanyPoliciesNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCompanyPoliciesNA.Location = New System.Drawing.Point(265, 291)
        Me.chkCompanyPoliciesNA.Name = "chkCompanyPoliciesNA"
        Me.chkCompanyPoliciesNA.Size = New System.Drawing.Size(46, 17)
        Me.chkCompanyPoliciesNA.TabIndex = 426
        Me.chkCompanyPoliciesNA.Text = "N/A"
        Me.chkCompanyPoliciesNA.UseVisualStyleBackColor = True
        '
        'chkVehicleFoldersNA
        '
        Me.chkVehicleFoldersNA.AutoSize = True
        Me.chkVehicleFoldersNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVehicleFoldersNA.Location = New System.Drawing.Point(265, 265)
        Me.chkVehicleFoldersNA.Name = "chkVehicleFoldersNA"
        Me.chkVehicleFoldersNA.Size = New System.Drawing.Size(46, 17)
        Me.chkVehicleFoldersNA.TabIndex = 424
        Me.chkVehicleFoldersNA.Text = "N/A"
        Me.chkVehicleFoldersNA.UseVisualStyleBackColor = True
        '
        'chkVehiclesNA
        '
        Me.chkVehiclesNA.AutoSize = True
        Me.chkVehiclesNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVehiclesNA.Location = New System.Drawing.Point(265, 239)
        Me.chkVehiclesNA.Name = "chkVehiclesNA"
        Me.chkVehiclesNA.Size = New System.Drawing.Size(46, 17)
        Me.chkVehiclesNA.TabIndex = 422
        Me.chkVehiclesNA.Text = "N/A"
        Me.chkVehiclesNA.UseVisualStyleBackColor = True
        '
        'chkDriverFoldersNA
        '
        Me.chkDriverFoldersNA.AutoSize = True
        Me.chkDriverFoldersNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDriverFoldersNA.Location = New System.Drawing.Point(265, 213)
        Me.chkDriverFoldersNA.Name = "chkDriverFoldersNA"
        Me.chkDriverFoldersNA.Size = New System.Drawing.Size(46, 17)
        Me.chkDriverFoldersNA.TabIndex = 420
        Me.chkDriverFoldersNA.Text = "N/A"
        Me.chkDriverFoldersNA.UseVisualStyleBackColor = True
        '
        'chkDriversEnteredNA
        '
        Me.chkDriversEnteredNA.AutoSize = True
        Me.chkDriversEnteredNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDriversEnteredNA.Location = New System.Drawing.Point(265, 187)
        Me.chkDriversEnteredNA.Name = "chkDriversEnteredNA"
        Me.chkDriversEnteredNA.Size = New System.Drawing.Size(46, 17)
        Me.chkDriversEnteredNA.TabIndex = 418
        Me.chkDriversEnteredNA.Text = "N/A"
        Me.chkDriversEnteredNA.UseVisualStyleBackColor = True
        '
        'chkFMCSAIntegrationNA
        '
        Me.chkFMCSAIntegrationNA.AutoSize = True
        Me.chkFMCSAIntegrationNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFMCSAIntegrationNA.Location = New System.Drawing.Point(265, 161)
        Me.chkFMCSAIntegrationNA.Name = "chkFMCSAIntegrationNA"
        Me.chkFMCSAIntegrationNA.Size = New System.Drawing.Size(46, 17)
        Me.chkFMCSAIntegrationNA.TabIndex = 416
        Me.chkFMCSAIntegrationNA.Text = "N/A"
        Me.chkFMCSAIntegrationNA.UseVisualStyleBackColor = True
        '
        'chkFmcsaNA
        '
        Me.chkFmcsaNA.AutoSize = True
        Me.chkFmcsaNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFmcsaNA.Location = New System.Drawing.Point(265, 135)
        Me.chkFmcsaNA.Name = "chkFmcsaNA"
        Me.chkFmcsaNA.Size = New System.Drawing.Size(46, 17)
        Me.chkFmcsaNA.TabIndex = 414
        Me.chkFmcsaNA.Text = "N/A"
        Me.chkFmcsaNA.UseVisualStyleBackColor = True
        '
        'chkMcs90NA
        '
        Me.chkMcs90NA.AutoSize = True
        Me.chkMcs90NA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMcs90NA.Location = New System.Drawing.Point(265, 109)
        Me.chkMcs90NA.Name = "chkMcs90NA"
        Me.chkMcs90NA.Size = New System.Drawing.Size(46, 17)
        Me.chkMcs90NA.TabIndex = 412
        Me.chkMcs90NA.Text = "N/A"
        Me.chkMcs90NA.UseVisualStyleBackColor = True
        '
        'chkMcs150NA
        '
        Me.chkMcs150NA.AutoSize = True
        Me.chkMcs150NA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMcs150NA.Location = New System.Drawing.Point(265, 84)
        Me.chkMcs150NA.Name = "chkMcs150NA"
        Me.chkMcs150NA.Size = New System.Drawing.Size(46, 17)
        Me.chkMcs150NA.TabIndex = 410
        Me.chkMcs150NA.Text = "N/A"
        Me.chkMcs150NA.UseVisualStyleBackColor = True
        '
        'chkServiceItemsNA
        '
        Me.chkServiceItemsNA.AutoSize = True
        Me.chkServiceItemsNA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkServiceItemsNA.Location = New System.Drawing.Point(265, 57)
        Me.chkServiceItemsNA.Name = "chkServiceItemsNA"
        Me.chkServiceItemsNA.Size = New System.Drawing.Size(46, 17)
        Me.chkServiceItemsNA.TabIndex = 408
        Me.chkServiceItemsNA.Text = "N/A"
        Me.chkServiceItemsNA.UseVisualStyleBackColor = True
        '
        'txtFMCSAIntegration
        '
        Me.txtFMCSAIntegration.Enabled = False
        Me.txtFMCSAIntegration.Location = New System.Drawing.Point(893, 159)
        Me.txtFMCSAIntegration.Name = "txtFMCSAIntegration"
        Me.txtFMCSAIntegration.Size = New System.Drawing.Size(248, 20)
        Me.txtFMCSAIntegration.TabIndex = 49
        '
        'dtFMCSAIntegration
        '
        Me.dtFMCSAIntegration.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFMCSAIntegration.Location = New System.Drawing.Point(787, 159)
        Me.dtFMCSAIntegration.Name = "dtFMCSAIntegration"
        Me.dtFMCSAIntegration.Size = New System.Drawing.Size(100, 20)
        Me.dtFMCSAIntegration.TabIndex = 48
        '
        'lblNewClientPercentComplete
        '
        Me.lblNewClientPercentComplete.Location = New System.Drawing.Point(15, 9)
        Me.lblNewClientPercentComplete.Name = "lblNewClientPercentComplete"
        Me.lblNewClientPercentComplete.Size = New System.Drawing.Size(135, 23)
        Me.lblNewClientPercentComplete.TabIndex = 406
        Me.lblNewClientPercentComplete.Text = "Percent Complete:"
        '
        'chkFMCSAIntegration
        '
        Me.chkFMCSAIntegration.AutoSize = True
        Me.chkFMCSAIntegration.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFMCSAIntegration.Location = New System.Drawing.Point(140, 161)
        Me.chkFMCSAIntegration.Name = "chkFMCSAIntegration"
        Me.chkFMCSAIntegration.Size = New System.Drawing.Size(115, 17)
        Me.chkFMCSAIntegration.TabIndex = 47
        Me.chkFMCSAIntegration.Text = "FMCSA Integration"
        Me.chkFMCSAIntegration.UseVisualStyleBackColor = True
        '
        'txtDachSetup
        '
        Me.txtDachSetup.Enabled = False
        Me.txtDachSetup.Location = New System.Drawing.Point(893, 341)
        Me.txtDachSetup.Name = "txtDachSetup"
        Me.txtDachSetup.Size = New System.Drawing.Size(248, 20)
        Me.txtDachSetup.TabIndex = 65
        '
        'dtDachSetup
        '
        Me.dtDachSetup.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDachSetup.Location = New System.Drawing.Point(787, 341)
        Me.dtDachSetup.Name = "dtDachSetup"
        Me.dtDachSetup.Size = New System.Drawing.Size(100, 20)
        Me.dtDachSetup.TabIndex = 19
        '
        'chkDachSetup
        '
        Me.chkDachSetup.AutoSize = True
        Me.chkDachSetup.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDachSetup.Location = New System.Drawing.Point(6, 343)
        Me.chkDachSetup.Name = "chkDachSetup"
        Me.chkDachSetup.Size = New System.Drawing.Size(249, 17)
        Me.chkDachSetup.TabIndex = 18
        Me.chkDachSetup.Text = "DACH Account Setup/OBDAVIO Designated C/TPA"
        Me.chkDachSetup.UseVisualStyleBackColor = True
        '
        'txtAccidentRegister
        '
        Me.txtAccidentRegister.Enabled = False
        Me.txtAccidentRegister.Location = New System.Drawing.Point(893, 315)
        Me.txtAccidentRegister.Name = "txtAccidentRegister"
        Me.txtAccidentRegister.Size = New System.Drawing.Size(248, 20)
        Me.txtAccidentRegister.TabIndex = 62
        '
        'txtCompanyPolicies
        '
        Me.txtCompanyPolicies.Enabled = False
        Me.txtCompanyPolicies.Location = New System.Drawing.Point(893, 289)
        Me.txtCompanyPolicies.Name = "txtCompanyPolicies"
        Me.txtCompanyPolicies.Size = New System.Drawing.Size(248, 20)
        Me.txtCompanyPolicies.TabIndex = 59
        '
        'txtHazmatTraining
        '
        Me.txtHazmatTraining.Enabled = False
        Me.txtHazmatTraining.Location = New System.Drawing.Point(893, 445)
        Me.txtHazmatTraining.Name = "txtHazmatTraining"
        Me.txtHazmatTraining.Size = New System.Drawing.Size(248, 20)
        Me.txtHazmatTraining.TabIndex = 58
        '
        'txtHazmatRegistration
        '
        Me.txtHazmatRegistration.Enabled = False
        Me.txtHazmatRegistration.Location = New System.Drawing.Point(893, 419)
        Me.txtHazmatRegistration.Name = "txtHazmatRegistration"
        Me.txtHazmatRegistration.Size = New System.Drawing.Size(248, 20)
        Me.txtHazmatRegistration.TabIndex = 57
        '
        'txtDATraining
        '
        Me.txtDATraining.Enabled = False
        Me.txtDATraining.Location = New System.Drawing.Point(893, 393)
        Me.txtDATraining.Name = "txtDATraining"
        Me.txtDATraining.Size = New System.Drawing.Size(248, 20)
        Me.txtDATraining.TabIndex = 54
        '
        'txtDAConsortium
        '
        Me.txtDAConsortium.Enabled = False
        Me.txtDAConsortium.Location = New System.Drawing.Point(893, 367)
        Me.txtDAConsortium.Name = "txtDAConsortium"
        Me.txtDAConsortium.Size = New System.Drawing.Size(248, 20)
        Me.txtDAConsortium.TabIndex = 51
        '
        'txtVehicleFolders
        '
        Me.txtVehicleFolders.Enabled = False
        Me.txtVehicleFolders.Location = New System.Drawing.Point(893, 263)
        Me.txtVehicleFolders.Name = "txtVehicleFolders"
        Me.txtVehicleFolders.Size = New System.Drawing.Size(248, 20)
        Me.txtVehicleFolders.TabIndex = 50
        '
        'txtVehicles
        '
        Me.txtVehicles.Enabled = False
        Me.txtVehicles.Location = New System.Drawing.Point(893, 237)
        Me.txtVehicles.Name = "txtVehicles"
        Me.txtVehicles.Size = New System.Drawing.Size(248, 20)
        Me.txtVehicles.TabIndex = 49
        '
        'txtDriverFolders
        '
        Me.txtDriverFolders.Enabled = False
        Me.txtDriverFolders.Location = New System.Drawing.Point(893, 211)
        Me.txtDriverFolders.Name = "txtDriverFolders"
        Me.txtDriverFolders.Size = New System.Drawing.Size(248, 20)
        Me.txtDriverFolders.TabIndex = 48
        '
        'txtDriversEntered
        '
        Me.txtDriversEntered.Enabled = False
        Me.txtDriversEntered.Location = New System.Drawing.Point(893, 185)
        Me.txtDriversEntered.Name = "txtDriversEntered"
        Me.txtDriversEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtDriversEntered.TabIndex = 47
        '
        'txtFmcsa
        '
        Me.txtFmcsa.Enabled = False
        Me.txtFmcsa.Location = New System.Drawing.Point(893, 133)
        Me.txtFmcsa.Name = "txtFmcsa"
        Me.txtFmcsa.Size = New System.Drawing.Size(248, 20)
        Me.txtFmcsa.TabIndex = 46
        '
        'txtMCS90
        '
        Me.txtMCS90.Enabled = False
        Me.txtMCS90.Location = New System.Drawing.Point(893, 107)
        Me.txtMCS90.Name = "txtMCS90"
        Me.txtMCS90.Size = New System.Drawing.Size(248, 20)
        Me.txtMCS90.TabIndex = 45
        '
        'txtMCS150
        '
        Me.txtMCS150.Enabled = False
        Me.txtMCS150.Location = New System.Drawing.Point(893, 81)
        Me.txtMCS150.Name = "txtMCS150"
        Me.txtMCS150.Size = New System.Drawing.Size(248, 20)
        Me.txtMCS150.TabIndex = 44
        '
        'txtServiceItems
        '
        Me.txtServiceItems.Enabled = False
        Me.txtServiceItems.Location = New System.Drawing.Point(893, 55)
        Me.txtServiceItems.Name = "txtServiceItems"
        Me.txtServiceItems.Size = New System.Drawing.Size(248, 20)
        Me.txtServiceItems.TabIndex = 43
        '
        'dtAccidentRegister
        '
        Me.dtAccidentRegister.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAccidentRegister.Location = New System.Drawing.Point(787, 315)
        Me.dtAccidentRegister.Name = "dtAccidentRegister"
        Me.dtAccidentRegister.Size = New System.Drawing.Size(100, 20)
        Me.dtAccidentRegister.TabIndex = 43
        '
        'dtCompanyPolicies
        '
        Me.dtCompanyPolicies.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtCompanyPolicies.Location = New System.Drawing.Point(787, 289)
        Me.dtCompanyPolicies.Name = "dtCompanyPolicies"
        Me.dtCompanyPolicies.Size = New System.Drawing.Size(100, 20)
        Me.dtCompanyPolicies.TabIndex = 37
        '
        'dtHazmatTraining
        '
        Me.dtHazmatTraining.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtHazmatTraining.Location = New System.Drawing.Point(787, 445)
        Me.dtHazmatTraining.Name = "dtHazmatTraining"
        Me.dtHazmatTraining.Size = New System.Drawing.Size(100, 20)
        Me.dtHazmatTraining.TabIndex = 35
        '
        'dtHazmatRegistration
        '
        Me.dtHazmatRegistration.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtHazmatRegistration.Location = New System.Drawing.Point(787, 419)
        Me.dtHazmatRegistration.Name = "dtHazmatRegistration"
        Me.dtHazmatRegistration.Size = New System.Drawing.Size(100, 20)
        Me.dtHazmatRegistration.TabIndex = 33
        '
        'dtDAReasonableSuspicion
        '
        Me.dtDAReasonableSuspicion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDAReasonableSuspicion.Location = New System.Drawing.Point(787, 394)
        Me.dtDAReasonableSuspicion.Name = "dtDAReasonableSuspicion"
        Me.dtDAReasonableSuspicion.Size = New System.Drawing.Size(100, 20)
        Me.dtDAReasonableSuspicion.TabIndex = 27
        '
        'dtDAConsortium
        '
        Me.dtDAConsortium.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDAConsortium.Location = New System.Drawing.Point(787, 367)
        Me.dtDAConsortium.Name = "dtDAConsortium"
        Me.dtDAConsortium.Size = New System.Drawing.Size(100, 20)
        Me.dtDAConsortium.TabIndex = 21
        '
        'dtVehicleFolders
        '
        Me.dtVehicleFolders.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVehicleFolders.Location = New System.Drawing.Point(787, 263)
        Me.dtVehicleFolders.Name = "dtVehicleFolders"
        Me.dtVehicleFolders.Size = New System.Drawing.Size(100, 20)
        Me.dtVehicleFolders.TabIndex = 17
        '
        'dtVehicles
        '
        Me.dtVehicles.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVehicles.Location = New System.Drawing.Point(787, 237)
        Me.dtVehicles.Name = "dtVehicles"
        Me.dtVehicles.Size = New System.Drawing.Size(100, 20)
        Me.dtVehicles.TabIndex = 15
        '
        'dtDriverFolders
        '
        Me.dtDriverFolders.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDriverFolders.Location = New System.Drawing.Point(787, 211)
        Me.dtDriverFolders.Name = "dtDriverFolders"
        Me.dtDriverFolders.Size = New System.Drawing.Size(100, 20)
        Me.dtDriverFolders.TabIndex = 13
        '
        'dtDrivers
        '
        Me.dtDrivers.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDrivers.Location = New System.Drawing.Point(787, 185)
        Me.dtDrivers.Name = "dtDrivers"
        Me.dtDrivers.Size = New System.Drawing.Size(100, 20)
        Me.dtDrivers.TabIndex = 11
        '
        'dtFmcsa
        '
        Me.dtFmcsa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFmcsa.Location = New System.Drawing.Point(787, 133)
        Me.dtFmcsa.Name = "dtFmcsa"
        Me.dtFmcsa.Size = New System.Drawing.Size(100, 20)
        Me.dtFmcsa.TabIndex = 9
        '
        'dtMcs90
        '
        Me.dtMcs90.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMcs90.Location = New System.Drawing.Point(787, 107)
        Me.dtMcs90.Name = "dtMcs90"
        Me.dtMcs90.Size = New System.Drawing.Size(100, 20)
        Me.dtMcs90.TabIndex = 7
        '
        'dtMcs150
        '
        Me.dtMcs150.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMcs150.Location = New System.Drawing.Point(787, 81)
        Me.dtMcs150.Name = "dtMcs150"
        Me.dtMcs150.Size = New System.Drawing.Size(100, 20)
        Me.dtMcs150.TabIndex = 5
        '
        'dtServiceItems
        '
        Me.dtServiceItems.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtServiceItems.Location = New System.Drawing.Point(787, 55)
        Me.dtServiceItems.Name = "dtServiceItems"
        Me.dtServiceItems.Size = New System.Drawing.Size(100, 20)
        Me.dtServiceItems.TabIndex = 3
        '
        'chkAccidentRegister
        '
        Me.chkAccidentRegister.AutoSize = True
        Me.chkAccidentRegister.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAccidentRegister.Location = New System.Drawing.Point(105, 317)
        Me.chkAccidentRegister.Name = "chkAccidentRegister"
        Me.chkAccidentRegister.Size = New System.Drawing.Size(150, 17)
        Me.chkAccidentRegister.TabIndex = 42
        Me.chkAccidentRegister.Text = "Accident Register Created"
        Me.chkAccidentRegister.UseVisualStyleBackColor = True
        '
        'chkServiceItems
        '
        Me.chkServiceItems.AutoSize = True
        Me.chkServiceItems.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkServiceItems.Location = New System.Drawing.Point(114, 57)
        Me.chkServiceItems.Name = "chkServiceItems"
        Me.chkServiceItems.Size = New System.Drawing.Size(141, 17)
        Me.chkServiceItems.TabIndex = 2
        Me.chkServiceItems.Text = "Service Items Reviewed"
        Me.chkServiceItems.UseVisualStyleBackColor = True
        '
        'chkMcs150
        '
        Me.chkMcs150.AutoSize = True
        Me.chkMcs150.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMcs150.Location = New System.Drawing.Point(159, 83)
        Me.chkMcs150.Name = "chkMcs150"
        Me.chkMcs150.Size = New System.Drawing.Size(96, 17)
        Me.chkMcs150.TabIndex = 4
        Me.chkMcs150.Text = "Form MCS-150"
        Me.chkMcs150.UseVisualStyleBackColor = True
        '
        'chkMcs90
        '
        Me.chkMcs90.AutoSize = True
        Me.chkMcs90.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMcs90.Location = New System.Drawing.Point(67, 109)
        Me.chkMcs90.Name = "chkMcs90"
        Me.chkMcs90.Size = New System.Drawing.Size(188, 17)
        Me.chkMcs90.TabIndex = 6
        Me.chkMcs90.Text = "MCS-90 or Certificate of Insurance"
        Me.chkMcs90.UseVisualStyleBackColor = True
        '
        'chkCompanyPolicies
        '
        Me.chkCompanyPolicies.AutoSize = True
        Me.chkCompanyPolicies.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCompanyPolicies.Location = New System.Drawing.Point(40, 291)
        Me.chkCompanyPolicies.Name = "chkCompanyPolicies"
        Me.chkCompanyPolicies.Size = New System.Drawing.Size(215, 17)
        Me.chkCompanyPolicies.TabIndex = 36
        Me.chkCompanyPolicies.Text = "Company Policies Reviewed/Generated"
        Me.chkCompanyPolicies.UseVisualStyleBackColor = True
        '
        'chkFmcsa
        '
        Me.chkFmcsa.AutoSize = True
        Me.chkFmcsa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFmcsa.Location = New System.Drawing.Point(15, 135)
        Me.chkFmcsa.Name = "chkFmcsa"
        Me.chkFmcsa.Size = New System.Drawing.Size(240, 17)
        Me.chkFmcsa.TabIndex = 8
        Me.chkFmcsa.Text = "USDOT PIN/FMCSA Portal Login Credentials"
        Me.chkFmcsa.UseVisualStyleBackColor = True
        '
        'chkHazmatTraining
        '
        Me.chkHazmatTraining.AutoSize = True
        Me.chkHazmatTraining.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmatTraining.Location = New System.Drawing.Point(78, 447)
        Me.chkHazmatTraining.Name = "chkHazmatTraining"
        Me.chkHazmatTraining.Size = New System.Drawing.Size(177, 17)
        Me.chkHazmatTraining.TabIndex = 34
        Me.chkHazmatTraining.Text = "HAZMAT Training (if applicable)"
        Me.chkHazmatTraining.UseVisualStyleBackColor = True
        '
        'chkDriversEntered
        '
        Me.chkDriversEntered.AutoSize = True
        Me.chkDriversEntered.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDriversEntered.Location = New System.Drawing.Point(156, 187)
        Me.chkDriversEntered.Name = "chkDriversEntered"
        Me.chkDriversEntered.Size = New System.Drawing.Size(99, 17)
        Me.chkDriversEntered.TabIndex = 10
        Me.chkDriversEntered.Text = "Drivers Entered"
        Me.chkDriversEntered.UseVisualStyleBackColor = True
        '
        'chkHazmatRegistration
        '
        Me.chkHazmatRegistration.AutoSize = True
        Me.chkHazmatRegistration.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmatRegistration.Location = New System.Drawing.Point(60, 421)
        Me.chkHazmatRegistration.Name = "chkHazmatRegistration"
        Me.chkHazmatRegistration.Size = New System.Drawing.Size(195, 17)
        Me.chkHazmatRegistration.TabIndex = 32
        Me.chkHazmatRegistration.Text = "HAZMAT Registration (if applicable)"
        Me.chkHazmatRegistration.UseVisualStyleBackColor = True
        '
        'chkDriverFolders
        '
        Me.chkDriverFolders.AutoSize = True
        Me.chkDriverFolders.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDriverFolders.Location = New System.Drawing.Point(76, 213)
        Me.chkDriverFolders.Name = "chkDriverFolders"
        Me.chkDriverFolders.Size = New System.Drawing.Size(179, 17)
        Me.chkDriverFolders.TabIndex = 12
        Me.chkDriverFolders.Text = "Driver Qualification Files Created"
        Me.chkDriverFolders.UseVisualStyleBackColor = True
        '
        'chkVehicles
        '
        Me.chkVehicles.AutoSize = True
        Me.chkVehicles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVehicles.Location = New System.Drawing.Point(149, 239)
        Me.chkVehicles.Name = "chkVehicles"
        Me.chkVehicles.Size = New System.Drawing.Size(106, 17)
        Me.chkVehicles.TabIndex = 14
        Me.chkVehicles.Text = "Vehicles Entered"
        Me.chkVehicles.UseVisualStyleBackColor = True
        '
        'chkVehicleFolders
        '
        Me.chkVehicleFolders.AutoSize = True
        Me.chkVehicleFolders.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVehicleFolders.Location = New System.Drawing.Point(65, 265)
        Me.chkVehicleFolders.Name = "chkVehicleFolders"
        Me.chkVehicleFolders.Size = New System.Drawing.Size(190, 17)
        Me.chkVehicleFolders.TabIndex = 16
        Me.chkVehicleFolders.Text = "Vehicle Maintenance Files Created"
        Me.chkVehicleFolders.UseVisualStyleBackColor = True
        '
        'chkDAReasonableSuspicionTraining
        '
        Me.chkDAReasonableSuspicionTraining.AutoSize = True
        Me.chkDAReasonableSuspicionTraining.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAReasonableSuspicionTraining.Location = New System.Drawing.Point(51, 395)
        Me.chkDAReasonableSuspicionTraining.Name = "chkDAReasonableSuspicionTraining"
        Me.chkDAReasonableSuspicionTraining.Size = New System.Drawing.Size(204, 17)
        Me.chkDAReasonableSuspicionTraining.TabIndex = 26
        Me.chkDAReasonableSuspicionTraining.Text = "GARVINEX Reasonable Suspicion Training"
        Me.chkDAReasonableSuspicionTraining.UseVisualStyleBackColor = True
        '
        'chkDAConsortium
        '
        Me.chkDAConsortium.AutoSize = True
        Me.chkDAConsortium.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAConsortium.Location = New System.Drawing.Point(94, 369)
        Me.chkDAConsortium.Name = "chkDAConsortium"
        Me.chkDAConsortium.Size = New System.Drawing.Size(161, 17)
        Me.chkDAConsortium.TabIndex = 20
        Me.chkDAConsortium.Text = "GARVINEX Consortium Enrollment"
        Me.chkDAConsortium.UseVisualStyleBackColor = True
        '
        'txtAccidentsEntered
        '
        Me.txtAccidentsEntered.Enabled = False
        Me.txtAccidentsEntered.Location = New System.Drawing.Point(430, 716)
        Me.txtAccidentsEntered.Name = "txtAccidentsEntered"
        Me.txtAccidentsEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtAccidentsEntered.TabIndex = 61
        Me.txtAccidentsEntered.Visible = False
        '
        'txtClientTraining
        '
        Me.txtClientTraining.Enabled = False
        Me.txtClientTraining.Location = New System.Drawing.Point(430, 742)
        Me.txtClientTraining.Name = "txtClientTraining"
        Me.txtClientTraining.Size = New System.Drawing.Size(248, 20)
        Me.txtClientTraining.TabIndex = 60
        Me.txtClientTraining.Visible = False
        '
        'txtSmsScores
        '
        Me.txtSmsScores.Enabled = False
        Me.txtSmsScores.Location = New System.Drawing.Point(430, 689)
        Me.txtSmsScores.Name = "txtSmsScores"
        Me.txtSmsScores.Size = New System.Drawing.Size(248, 20)
        Me.txtSmsScores.TabIndex = 56
        Me.txtSmsScores.Visible = False
        '
        'txtRoadsideInspections
        '
        Me.txtRoadsideInspections.Enabled = False
        Me.txtRoadsideInspections.Location = New System.Drawing.Point(430, 663)
        Me.txtRoadsideInspections.Name = "txtRoadsideInspections"
        Me.txtRoadsideInspections.Size = New System.Drawing.Size(248, 20)
        Me.txtRoadsideInspections.TabIndex = 55
        Me.txtRoadsideInspections.Visible = False
        '
        'txtDAClinic
        '
        Me.txtDAClinic.Enabled = False
        Me.txtDAClinic.Location = New System.Drawing.Point(430, 637)
        Me.txtDAClinic.Name = "txtDAClinic"
        Me.txtDAClinic.Size = New System.Drawing.Size(248, 20)
        Me.txtDAClinic.TabIndex = 53
        Me.txtDAClinic.Visible = False
        '
        'txtDACCF
        '
        Me.txtDACCF.Enabled = False
        Me.txtDACCF.Location = New System.Drawing.Point(430, 611)
        Me.txtDACCF.Name = "txtDACCF"
        Me.txtDACCF.Size = New System.Drawing.Size(248, 20)
        Me.txtDACCF.TabIndex = 52
        Me.txtDACCF.Visible = False
        '
        'txtSharefile
        '
        Me.txtSharefile.Enabled = False
        Me.txtSharefile.Location = New System.Drawing.Point(430, 585)
        Me.txtSharefile.Name = "txtSharefile"
        Me.txtSharefile.Size = New System.Drawing.Size(248, 20)
        Me.txtSharefile.TabIndex = 42
        Me.txtSharefile.Visible = False
        '
        'dtAccidents
        '
        Me.dtAccidents.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAccidents.Location = New System.Drawing.Point(324, 716)
        Me.dtAccidents.Name = "dtAccidents"
        Me.dtAccidents.Size = New System.Drawing.Size(100, 20)
        Me.dtAccidents.TabIndex = 41
        Me.dtAccidents.Visible = False
        '
        'dtClientTraining
        '
        Me.dtClientTraining.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtClientTraining.Location = New System.Drawing.Point(324, 742)
        Me.dtClientTraining.Name = "dtClientTraining"
        Me.dtClientTraining.Size = New System.Drawing.Size(100, 20)
        Me.dtClientTraining.TabIndex = 39
        Me.dtClientTraining.Visible = False
        '
        'dtSmsScores
        '
        Me.dtSmsScores.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSmsScores.Location = New System.Drawing.Point(324, 689)
        Me.dtSmsScores.Name = "dtSmsScores"
        Me.dtSmsScores.Size = New System.Drawing.Size(100, 20)
        Me.dtSmsScores.TabIndex = 31
        Me.dtSmsScores.Visible = False
        '
        'dtRoadsideInspections
        '
        Me.dtRoadsideInspections.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtRoadsideInspections.Location = New System.Drawing.Point(324, 663)
        Me.dtRoadsideInspections.Name = "dtRoadsideInspections"
        Me.dtRoadsideInspections.Size = New System.Drawing.Size(100, 20)
        Me.dtRoadsideInspections.TabIndex = 29
        Me.dtRoadsideInspections.Visible = False
        '
        'dtDAClinicRelationships
        '
        Me.dtDAClinicRelationships.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDAClinicRelationships.Location = New System.Drawing.Point(324, 637)
        Me.dtDAClinicRelationships.Name = "dtDAClinicRelationships"
        Me.dtDAClinicRelationships.Size = New System.Drawing.Size(100, 20)
        Me.dtDAClinicRelationships.TabIndex = 25
        Me.dtDAClinicRelationships.Visible = False
        '
        'dtDACCF
        '
        Me.dtDACCF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDACCF.Location = New System.Drawing.Point(324, 611)
        Me.dtDACCF.Name = "dtDACCF"
        Me.dtDACCF.Size = New System.Drawing.Size(100, 20)
        Me.dtDACCF.TabIndex = 23
        Me.dtDACCF.Visible = False
        '
        'dtSharefile
        '
        Me.dtSharefile.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSharefile.Location = New System.Drawing.Point(324, 585)
        Me.dtSharefile.Name = "dtSharefile"
        Me.dtSharefile.Size = New System.Drawing.Size(100, 20)
        Me.dtSharefile.TabIndex = 1
        Me.dtSharefile.Visible = False
        '
        'chkSharefile
        '
        Me.chkSharefile.AutoSize = True
        Me.chkSharefile.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSharefile.Location = New System.Drawing.Point(168, 587)
        Me.chkSharefile.Name = "chkSharefile"
        Me.chkSharefile.Size = New System.Drawing.Size(150, 17)
        Me.chkSharefile.TabIndex = 0
        Me.chkSharefile.Text = "Sharefile Account Created"
        Me.chkSharefile.UseVisualStyleBackColor = True
        Me.chkSharefile.Visible = False
        '
        'chkAccidents
        '
        Me.chkAccidents.AutoSize = True
        Me.chkAccidents.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAccidents.Location = New System.Drawing.Point(205, 718)
        Me.chkAccidents.Name = "chkAccidents"
        Me.chkAccidents.Size = New System.Drawing.Size(113, 17)
        Me.chkAccidents.TabIndex = 40
        Me.chkAccidents.Text = "Accidents Entered"
        Me.chkAccidents.UseVisualStyleBackColor = True
        Me.chkAccidents.Visible = False
        '
        'chkClientTraining
        '
        Me.chkClientTraining.AutoSize = True
        Me.chkClientTraining.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClientTraining.Location = New System.Drawing.Point(106, 744)
        Me.chkClientTraining.Name = "chkClientTraining"
        Me.chkClientTraining.Size = New System.Drawing.Size(212, 17)
        Me.chkClientTraining.TabIndex = 38
        Me.chkClientTraining.Text = "Client Training Scheduled (if applicable)"
        Me.chkClientTraining.UseVisualStyleBackColor = True
        Me.chkClientTraining.Visible = False
        '
        'chkSmsScores
        '
        Me.chkSmsScores.AutoSize = True
        Me.chkSmsScores.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSmsScores.Location = New System.Drawing.Point(193, 691)
        Me.chkSmsScores.Name = "chkSmsScores"
        Me.chkSmsScores.Size = New System.Drawing.Size(125, 17)
        Me.chkSmsScores.TabIndex = 30
        Me.chkSmsScores.Text = "SMS Scores Entered"
        Me.chkSmsScores.UseVisualStyleBackColor = True
        Me.chkSmsScores.Visible = False
        '
        'chkRoadsideInspections
        '
        Me.chkRoadsideInspections.AutoSize = True
        Me.chkRoadsideInspections.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRoadsideInspections.Location = New System.Drawing.Point(150, 665)
        Me.chkRoadsideInspections.Name = "chkRoadsideInspections"
        Me.chkRoadsideInspections.Size = New System.Drawing.Size(168, 17)
        Me.chkRoadsideInspections.TabIndex = 28
        Me.chkRoadsideInspections.Text = "Roadside Inspections Entered"
        Me.chkRoadsideInspections.UseVisualStyleBackColor = True
        Me.chkRoadsideInspections.Visible = False
        '
        'chkDAClinicRelationships
        '
        Me.chkDAClinicRelationships.AutoSize = True
        Me.chkDAClinicRelationships.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAClinicRelationships.Location = New System.Drawing.Point(126, 639)
        Me.chkDAClinicRelationships.Name = "chkDAClinicRelationships"
        Me.chkDAClinicRelationships.Size = New System.Drawing.Size(192, 17)
        Me.chkDAClinicRelationships.TabIndex = 24
        Me.chkDAClinicRelationships.Text = "DA Clinic Relationships Established"
        Me.chkDAClinicRelationships.UseVisualStyleBackColor = True
        Me.chkDAClinicRelationships.Visible = False
        '
        'chkDACCFForms
        '
        Me.chkDACCFForms.AutoSize = True
        Me.chkDACCFForms.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDACCFForms.Location = New System.Drawing.Point(198, 613)
        Me.chkDACCFForms.Name = "chkDACCFForms"
        Me.chkDACCFForms.Size = New System.Drawing.Size(120, 17)
        Me.chkDACCFForms.TabIndex = 22
        Me.chkDACCFForms.Text = "DA CCF Forms Sent"
        Me.chkDACCFForms.UseVisualStyleBackColor = True
        Me.chkDACCFForms.Visible = False
        '
        'ddlHazmatTrainingStaff
        '
        Me.ddlHazmatTrainingStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlHazmatTrainingStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlHazmatTrainingStaff.FormattingEnabled = True
        Me.ddlHazmatTrainingStaff.Location = New System.Drawing.Point(530, 445)
        Me.ddlHazmatTrainingStaff.Name = "ddlHazmatTrainingStaff"
        Me.ddlHazmatTrainingStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlHazmatTrainingStaff.Strict = True
        Me.ddlHazmatTrainingStaff.TabIndex = 437
        '
        'ddlHazmatRegistrationStaff
        '
        Me.ddlHazmatRegistrationStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlHazmatRegistrationStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlHazmatRegistrationStaff.FormattingEnabled = True
        Me.ddlHazmatRegistrationStaff.Location = New System.Drawing.Point(530, 419)
        Me.ddlHazmatRegistrationStaff.Name = "ddlHazmatRegistrationStaff"
        Me.ddlHazmatRegistrationStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlHazmatRegistrationStaff.Strict = True
        Me.ddlHazmatRegistrationStaff.TabIndex = 435
        '
        'ddlDAReasonableSuspicionTrainingStaff
        '
        Me.ddlDAReasonableSuspicionTrainingStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlDAReasonableSuspicionTrainingStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlDAReasonableSuspicionTrainingStaff.FormattingEnabled = True
        Me.ddlDAReasonableSuspicionTrainingStaff.Location = New System.Drawing.Point(530, 393)
        Me.ddlDAReasonableSuspicionTrainingStaff.Name = "ddlDAReasonableSuspicionTrainingStaff"
        Me.ddlDAReasonableSuspicionTrainingStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlDAReasonableSuspicionTrainingStaff.Strict = True
        Me.ddlDAReasonableSuspicionTrainingStaff.TabIndex = 433
        '
        'ddlDAConsortiumStaff
        '
        Me.ddlDAConsortiumStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlDAConsortiumStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlDAConsortiumStaff.FormattingEnabled = True
        Me.ddlDAConsortiumStaff.Location = New System.Drawing.Point(530, 367)
        Me.ddlDAConsortiumStaff.Name = "ddlDAConsortiumStaff"
        Me.ddlDAConsortiumStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlDAConsortiumStaff.Strict = True
        Me.ddlDAConsortiumStaff.TabIndex = 431
        '
        'ddlDachSetupStaff
        '
        Me.ddlDachSetupStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlDachSetupStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlDachSetupStaff.FormattingEnabled = True
        Me.ddlDachSetupStaff.Location = New System.Drawing.Point(530, 341)
        Me.ddlDachSetupStaff.Name = "ddlDachSetupStaff"
        Me.ddlDachSetupStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlDachSetupStaff.Strict = True
        Me.ddlDachSetupStaff.TabIndex = 429
        '
        'ddlAccidentRegisterStaff
        '
        Me.ddlAccidentRegisterStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlAccidentRegisterStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlAccidentRegisterStaff.FormattingEnabled = True
        Me.ddlAccidentRegisterStaff.Location = New System.Drawing.Point(530, 315)
        Me.ddlAccidentRegisterStaff.Name = "ddlAccidentRegisterStaff"
        Me.ddlAccidentRegisterStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlAccidentRegisterStaff.Strict = True
        Me.ddlAccidentRegisterStaff.TabIndex = 427
        '
        'ddlCompanyPoliciesStaff
        '
        Me.ddlCompanyPoliciesStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCompanyPoliciesStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCompanyPoliciesStaff.FormattingEnabled = True
        Me.ddlCompanyPoliciesStaff.Location = New System.Drawing.Point(530, 289)
        Me.ddlCompanyPoliciesStaff.Name = "ddlCompanyPoliciesStaff"
        Me.ddlCompanyPoliciesStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlCompanyPoliciesStaff.Strict = True
        Me.ddlCompanyPoliciesStaff.TabIndex = 425
        '
        'ddlVehicleFoldersStaff
        '
        Me.ddlVehicleFoldersStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlVehicleFoldersStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlVehicleFoldersStaff.FormattingEnabled = True
        Me.ddlVehicleFoldersStaff.Location = New System.Drawing.Point(530, 263)
        Me.ddlVehicleFoldersStaff.Name = "ddlVehicleFoldersStaff"
        Me.ddlVehicleFoldersStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlVehicleFoldersStaff.Strict = True
        Me.ddlVehicleFoldersStaff.TabIndex = 423
        '
        'ddlVehiclesStaff
        '
        Me.ddlVehiclesStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlVehiclesStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlVehiclesStaff.FormattingEnabled = True
        Me.ddlVehiclesStaff.Location = New System.Drawing.Point(530, 237)
        Me.ddlVehiclesStaff.Name = "ddlVehiclesStaff"
        Me.ddlVehiclesStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlVehiclesStaff.Strict = True
        Me.ddlVehiclesStaff.TabIndex = 421
        '
        'ddlDriverFoldersStaff
        '
        Me.ddlDriverFoldersStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlDriverFoldersStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlDriverFoldersStaff.FormattingEnabled = True
        Me.ddlDriverFoldersStaff.Location = New System.Drawing.Point(530, 211)
        Me.ddlDriverFoldersStaff.Name = "ddlDriverFoldersStaff"
        Me.ddlDriverFoldersStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlDriverFoldersStaff.Strict = True
        Me.ddlDriverFoldersStaff.TabIndex = 419
        '
        'ddlDriversEnteredStaff
        '
        Me.ddlDriversEnteredStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlDriversEnteredStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlDriversEnteredStaff.FormattingEnabled = True
        Me.ddlDriversEnteredStaff.Location = New System.Drawing.Point(530, 185)
        Me.ddlDriversEnteredStaff.Name = "ddlDriversEnteredStaff"
        Me.ddlDriversEnteredStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlDriversEnteredStaff.Strict = True
        Me.ddlDriversEnteredStaff.TabIndex = 417
        '
        'ddlFMCSAIntegrationStaff
        '
        Me.ddlFMCSAIntegrationStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlFMCSAIntegrationStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlFMCSAIntegrationStaff.FormattingEnabled = True
        Me.ddlFMCSAIntegrationStaff.Location = New System.Drawing.Point(530, 159)
        Me.ddlFMCSAIntegrationStaff.Name = "ddlFMCSAIntegrationStaff"
        Me.ddlFMCSAIntegrationStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlFMCSAIntegrationStaff.Strict = True
        Me.ddlFMCSAIntegrationStaff.TabIndex = 415
        '
        'ddlFmcsaStaff
        '
        Me.ddlFmcsaStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlFmcsaStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlFmcsaStaff.FormattingEnabled = True
        Me.ddlFmcsaStaff.Location = New System.Drawing.Point(530, 133)
        Me.ddlFmcsaStaff.Name = "ddlFmcsaStaff"
        Me.ddlFmcsaStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlFmcsaStaff.Strict = True
        Me.ddlFmcsaStaff.TabIndex = 413
        '
        'ddlMcs90Staff
        '
        Me.ddlMcs90Staff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlMcs90Staff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlMcs90Staff.FormattingEnabled = True
        Me.ddlMcs90Staff.Location = New System.Drawing.Point(530, 107)
        Me.ddlMcs90Staff.Name = "ddlMcs90Staff"
        Me.ddlMcs90Staff.Size = New System.Drawing.Size(248, 21)
        Me.ddlMcs90Staff.Strict = True
        Me.ddlMcs90Staff.TabIndex = 411
        '
        'ddlMcs150Staff
        '
        Me.ddlMcs150Staff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlMcs150Staff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlMcs150Staff.FormattingEnabled = True
        Me.ddlMcs150Staff.Location = New System.Drawing.Point(530, 82)
        Me.ddlMcs150Staff.Name = "ddlMcs150Staff"
        Me.ddlMcs150Staff.Size = New System.Drawing.Size(248, 21)
        Me.ddlMcs150Staff.Strict = True
        Me.ddlMcs150Staff.TabIndex = 409
        '
        'ddlServiceItemsStaff
        '
        Me.ddlServiceItemsStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlServiceItemsStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlServiceItemsStaff.FormattingEnabled = True
        Me.ddlServiceItemsStaff.Location = New System.Drawing.Point(530, 55)
        Me.ddlServiceItemsStaff.Name = "ddlServiceItemsStaff"
        Me.ddlServiceItemsStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlServiceItemsStaff.Strict = True
        Me.ddlServiceItemsStaff.TabIndex = 407
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(1164, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 405
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'chkMcs150UR
        '
        Me.chkMcs150UR.AutoSize = True
        Me.chkMcs150UR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMcs150UR.Location = New System.Drawing.Point(326, 84)
        Me.chkMcs150UR.Name = "chkMcs150UR"
        Me.chkMcs150UR.Size = New System.Drawing.Size(187, 17)
        Me.chkMcs150UR.TabIndex = 443
        Me.chkMcs150UR.Text = "Client Unresponsive/Unresolvable"
        Me.chkMcs150UR.UseVisualStyleBackColor = True
        '
        'chkMcs90UR
        '
        Me.chkMcs90UR.AutoSize = True
        Me.chkMcs90UR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMcs90UR.Location = New System.Drawing.Point(326, 109)
        Me.chkMcs90UR.Name = "chkMcs90UR"
        Me.chkMcs90UR.Size = New System.Drawing.Size(187, 17)
        Me.chkMcs90UR.TabIndex = 444
        Me.chkMcs90UR.Text = "Client Unresponsive/Unresolvable"
        Me.chkMcs90UR.UseVisualStyleBackColor = True
        '
        'chkFmcsaUR
        '
        Me.chkFmcsaUR.AutoSize = True
        Me.chkFmcsaUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFmcsaUR.Location = New System.Drawing.Point(326, 135)
        Me.chkFmcsaUR.Name = "chkFmcsaUR"
        Me.chkFmcsaUR.Size = New System.Drawing.Size(187, 17)
        Me.chkFmcsaUR.TabIndex = 445
        Me.chkFmcsaUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkFmcsaUR.UseVisualStyleBackColor = True
        '
        'chkFMCSAIntegrationUR
        '
        Me.chkFMCSAIntegrationUR.AutoSize = True
        Me.chkFMCSAIntegrationUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFMCSAIntegrationUR.Location = New System.Drawing.Point(326, 161)
        Me.chkFMCSAIntegrationUR.Name = "chkFMCSAIntegrationUR"
        Me.chkFMCSAIntegrationUR.Size = New System.Drawing.Size(187, 17)
        Me.chkFMCSAIntegrationUR.TabIndex = 446
        Me.chkFMCSAIntegrationUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkFMCSAIntegrationUR.UseVisualStyleBackColor = True
        '
        'chkDriverFoldersUR
        '
        Me.chkDriverFoldersUR.AutoSize = True
        Me.chkDriverFoldersUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDriverFoldersUR.Location = New System.Drawing.Point(326, 213)
        Me.chkDriverFoldersUR.Name = "chkDriverFoldersUR"
        Me.chkDriverFoldersUR.Size = New System.Drawing.Size(187, 17)
        Me.chkDriverFoldersUR.TabIndex = 447
        Me.chkDriverFoldersUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkDriverFoldersUR.UseVisualStyleBackColor = True
        '
        'chkDriversEnteredUR
        '
        Me.chkDriversEnteredUR.AutoSize = True
        Me.chkDriversEnteredUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDriversEnteredUR.Location = New System.Drawing.Point(326, 187)
        Me.chkDriversEnteredUR.Name = "chkDriversEnteredUR"
        Me.chkDriversEnteredUR.Size = New System.Drawing.Size(187, 17)
        Me.chkDriversEnteredUR.TabIndex = 447
        Me.chkDriversEnteredUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkDriversEnteredUR.UseVisualStyleBackColor = True
        '
        'chkVehiclesUR
        '
        Me.chkVehiclesUR.AutoSize = True
        Me.chkVehiclesUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVehiclesUR.Location = New System.Drawing.Point(326, 239)
        Me.chkVehiclesUR.Name = "chkVehiclesUR"
        Me.chkVehiclesUR.Size = New System.Drawing.Size(187, 17)
        Me.chkVehiclesUR.TabIndex = 448
        Me.chkVehiclesUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkVehiclesUR.UseVisualStyleBackColor = True
        '
        'chkVehicleFoldersUR
        '
        Me.chkVehicleFoldersUR.AutoSize = True
        Me.chkVehicleFoldersUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVehicleFoldersUR.Location = New System.Drawing.Point(326, 265)
        Me.chkVehicleFoldersUR.Name = "chkVehicleFoldersUR"
        Me.chkVehicleFoldersUR.Size = New System.Drawing.Size(187, 17)
        Me.chkVehicleFoldersUR.TabIndex = 449
        Me.chkVehicleFoldersUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkVehicleFoldersUR.UseVisualStyleBackColor = True
        '
        'chkCompanyPoliciesUR
        '
        Me.chkCompanyPoliciesUR.AutoSize = True
        Me.chkCompanyPoliciesUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCompanyPoliciesUR.Location = New System.Drawing.Point(326, 291)
        Me.chkCompanyPoliciesUR.Name = "chkCompanyPoliciesUR"
        Me.chkCompanyPoliciesUR.Size = New System.Drawing.Size(187, 17)
        Me.chkCompanyPoliciesUR.TabIndex = 450
        Me.chkCompanyPoliciesUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkCompanyPoliciesUR.UseVisualStyleBackColor = True
        '
        'chkAccidentRegisterUR
        '
        Me.chkAccidentRegisterUR.AutoSize = True
        Me.chkAccidentRegisterUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAccidentRegisterUR.Location = New System.Drawing.Point(326, 317)
        Me.chkAccidentRegisterUR.Name = "chkAccidentRegisterUR"
        Me.chkAccidentRegisterUR.Size = New System.Drawing.Size(187, 17)
        Me.chkAccidentRegisterUR.TabIndex = 451
        Me.chkAccidentRegisterUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkAccidentRegisterUR.UseVisualStyleBackColor = True
        '
        'chkDachSetupUR
        '
        Me.chkDachSetupUR.AutoSize = True
        Me.chkDachSetupUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDachSetupUR.Location = New System.Drawing.Point(326, 343)
        Me.chkDachSetupUR.Name = "chkDachSetupUR"
        Me.chkDachSetupUR.Size = New System.Drawing.Size(187, 17)
        Me.chkDachSetupUR.TabIndex = 452
        Me.chkDachSetupUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkDachSetupUR.UseVisualStyleBackColor = True
        '
        'chkDAConsortiumUR
        '
        Me.chkDAConsortiumUR.AutoSize = True
        Me.chkDAConsortiumUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAConsortiumUR.Location = New System.Drawing.Point(326, 369)
        Me.chkDAConsortiumUR.Name = "chkDAConsortiumUR"
        Me.chkDAConsortiumUR.Size = New System.Drawing.Size(187, 17)
        Me.chkDAConsortiumUR.TabIndex = 453
        Me.chkDAConsortiumUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkDAConsortiumUR.UseVisualStyleBackColor = True
        '
        'chkDAReasonableSuspicionTrainingUR
        '
        Me.chkDAReasonableSuspicionTrainingUR.AutoSize = True
        Me.chkDAReasonableSuspicionTrainingUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDAReasonableSuspicionTrainingUR.Location = New System.Drawing.Point(326, 395)
        Me.chkDAReasonableSuspicionTrainingUR.Name = "chkDAReasonableSuspicionTrainingUR"
        Me.chkDAReasonableSuspicionTrainingUR.Size = New System.Drawing.Size(187, 17)
        Me.chkDAReasonableSuspicionTrainingUR.TabIndex = 454
        Me.chkDAReasonableSuspicionTrainingUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkDAReasonableSuspicionTrainingUR.UseVisualStyleBackColor = True
        '
        'chkHazmatRegistrationUR
        '
        Me.chkHazmatRegistrationUR.AutoSize = True
        Me.chkHazmatRegistrationUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmatRegistrationUR.Location = New System.Drawing.Point(326, 421)
        Me.chkHazmatRegistrationUR.Name = "chkHazmatRegistrationUR"
        Me.chkHazmatRegistrationUR.Size = New System.Drawing.Size(187, 17)
        Me.chkHazmatRegistrationUR.TabIndex = 455
        Me.chkHazmatRegistrationUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkHazmatRegistrationUR.UseVisualStyleBackColor = True
        '
        'chkHazmatTrainingUR
        '
        Me.chkHazmatTrainingUR.AutoSize = True
        Me.chkHazmatTrainingUR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHazmatTrainingUR.Location = New System.Drawing.Point(326, 447)
        Me.chkHazmatTrainingUR.Name = "chkHazmatTrainingUR"
        Me.chkHazmatTrainingUR.Size = New System.Drawing.Size(187, 17)
        Me.chkHazmatTrainingUR.TabIndex = 456
        Me.chkHazmatTrainingUR.Text = "Client Unresponsive/Unresolvable"
        Me.chkHazmatTrainingUR.UseVisualStyleBackColor = True
        '
        'ServiceContractEntry_NewClientSetup_OBDAVIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtSharefile)
        Me.Controls.Add(Me.chkSharefile)
        Me.Controls.Add(Me.txtClientTraining)
        Me.Controls.Add(Me.dtClientTraining)
        Me.Controls.Add(Me.dtDAClinicRelationships)
        Me.Controls.Add(Me.chkClientTraining)
        Me.Controls.Add(Me.txtAccidentsEntered)
        Me.Controls.Add(Me.dtSharefile)
        Me.Controls.Add(Me.txtDAClinic)
        Me.Controls.Add(Me.dtAccidents)
        Me.Controls.Add(Me.dtDACCF)
        Me.Controls.Add(Me.chkAccidents)
        Me.Controls.Add(Me.txtRoadsideInspections)
        Me.Controls.Add(Me.txtDACCF)
        Me.Controls.Add(Me.chkRoadsideInspections)
        Me.Controls.Add(Me.dtSmsScores)
        Me.Controls.Add(Me.chkDAClinicRelationships)
        Me.Controls.Add(Me.chkSmsScores)
        Me.Controls.Add(Me.dtRoadsideInspections)
        Me.Controls.Add(Me.chkDACCFForms)
        Me.Controls.Add(Me.txtSmsScores)
        Me.Name = "ServiceContractEntry_NewClientSetup_OBDAVIO"
        Me.Size = New System.Drawing.Size(1260, 535)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
