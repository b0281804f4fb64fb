Partial Class DriverEmploymentHistory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim NameLabel As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim PhoneLabel As System.Windows.Forms.Label
        Dim FaxLabel As System.Windows.Forms.Label
        Dim CityLabel As System.Windows.Forms.Label
        Dim Address1Label As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label
        Dim Label41 As System.Windows.Forms.Label
        Dim Label42 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label43 As System.Windows.Forms.Label
        Dim Label44 As System.Windows.Forms.Label
        Dim Label45 As System.Windows.Forms.Label
        Dim Label47 As System.Windows.Forms.Label
        Dim Label49 As System.Windows.Forms.Label
        Dim Label50 As System.Windows.Forms.Label
        Dim Label51 As System.Windows.Forms.Label
        Dim Label52 As System.Windows.Forms.Label
        Dim Label53 As System.Windows.Forms.Label
        Dim Label54 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DriverEmploymentHistory))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtappID = New System.Windows.Forms.TextBox()
        Me.cmbDocSig = New System.Windows.Forms.ComboBox()
        Me.cmbWebAppSig = New System.Windows.Forms.ComboBox()
        Me.txtThirdParty = New System.Windows.Forms.TextBox()
        Me.txtPrefContactMethod = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtFax2 = New System.Windows.Forms.TextBox()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.txtEnteredBy = New System.Windows.Forms.TextBox()
        Me.txtEditedBy = New System.Windows.Forms.TextBox()
        Me.cmbReasonForLeaving = New System.Windows.Forms.ComboBox()
        Me.cmbSafetySensitive = New System.Windows.Forms.ComboBox()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.txtMonths = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.cmbEmployer = New System.Windows.Forms.ComboBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.cmbFMCSR = New System.Windows.Forms.ComboBox()
        Me.txtDBAName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtReasonForLeaving = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnSendEmailSecond = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtSecondAttemptRemarks = New System.Windows.Forms.TextBox()
        Me.dtSecondAttempt = New System.Windows.Forms.DateTimePicker()
        Me.txtSecondAttemptOther = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkSecondAttempt = New System.Windows.Forms.CheckBox()
        Me.cmbSecondAttemptMethod = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtResultTitle = New System.Windows.Forms.TextBox()
        Me.cmbResult10 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbResult9 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbResult8 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbResult7 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbResult6 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbResult5 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbResult4 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbResult3 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbResult2 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtResult1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbResult1 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtResultComment = New System.Windows.Forms.TextBox()
        Me.dtResultDate = New System.Windows.Forms.DateTimePicker()
        Me.txtResultName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkResultReceived = New System.Windows.Forms.CheckBox()
        Me.cmbResultMethod = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSendEmailFinal = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFinalAttemptRemarks = New System.Windows.Forms.TextBox()
        Me.dtFinalAttempt = New System.Windows.Forms.DateTimePicker()
        Me.txtFinalAttemptOther = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkFinalAttempt = New System.Windows.Forms.CheckBox()
        Me.cmbFinalAttemptMethod = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSendEmailFirst = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFirstAttemptRemarks = New System.Windows.Forms.TextBox()
        Me.dtFirstAttempt = New System.Windows.Forms.DateTimePicker()
        Me.txtFirstAttemptOther = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkFirstAttempt = New System.Windows.Forms.CheckBox()
        Me.cmbFirstAttemptMethod = New System.Windows.Forms.ComboBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPrintSPHRequest = New System.Windows.Forms.Button()
        Me.btnPrintSPHResponse = New System.Windows.Forms.Button()
        Me.btnGenerateSPHRecord = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtContactOrig = New System.Windows.Forms.TextBox()
        Me.txtDBANameOrig = New System.Windows.Forms.TextBox()
        Me.txtZipOrig = New System.Windows.Forms.TextBox()
        Me.txtFaxOrig = New System.Windows.Forms.TextBox()
        Me.txtCityOrig = New System.Windows.Forms.TextBox()
        Me.txtPhone1Orig = New System.Windows.Forms.TextBox()
        Me.txtAddress1Orig = New System.Windows.Forms.TextBox()
        Me.txtStateOrig = New System.Windows.Forms.TextBox()
        NameLabel = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        PhoneLabel = New System.Windows.Forms.Label()
        FaxLabel = New System.Windows.Forms.Label()
        CityLabel = New System.Windows.Forms.Label()
        Address1Label = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        Label34 = New System.Windows.Forms.Label()
        Label35 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label37 = New System.Windows.Forms.Label()
        Label38 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        Label40 = New System.Windows.Forms.Label()
        Label41 = New System.Windows.Forms.Label()
        Label42 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label43 = New System.Windows.Forms.Label()
        Label44 = New System.Windows.Forms.Label()
        Label45 = New System.Windows.Forms.Label()
        Label47 = New System.Windows.Forms.Label()
        Label49 = New System.Windows.Forms.Label()
        Label50 = New System.Windows.Forms.Label()
        Label51 = New System.Windows.Forms.Label()
        Label52 = New System.Windows.Forms.Label()
        Label53 = New System.Windows.Forms.Label()
        Label54 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        NameLabel.AutoSize = True
        NameLabel.Location = New System.Drawing.Point(15, 65)
        NameLabel.Name = "NameLabel"
        NameLabel.Size = New System.Drawing.Size(63, 13)
        NameLabel.TabIndex = 437
        NameLabel.Text = "DBA Name:"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(384, 169)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(103, 13)
        Label14.TabIndex = 441
        Label14.Text = "Reason for Leaving:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(15, 38)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(53, 13)
        Label5.TabIndex = 473
        Label5.Text = "Employer:"
        '
        'PhoneLabel
        '
        PhoneLabel.AutoSize = True
        PhoneLabel.Location = New System.Drawing.Point(15, 170)
        PhoneLabel.Name = "PhoneLabel"
        PhoneLabel.Size = New System.Drawing.Size(41, 13)
        PhoneLabel.TabIndex = 462
        PhoneLabel.Text = "Phone:"
        '
        'FaxLabel
        '
        FaxLabel.AutoSize = True
        FaxLabel.Location = New System.Drawing.Point(15, 222)
        FaxLabel.Name = "FaxLabel"
        FaxLabel.Size = New System.Drawing.Size(27, 13)
        FaxLabel.TabIndex = 465
        FaxLabel.Text = "Fax:"
        '
        'CityLabel
        '
        CityLabel.AutoSize = True
        CityLabel.Location = New System.Drawing.Point(15, 143)
        CityLabel.Name = "CityLabel"
        CityLabel.Size = New System.Drawing.Size(77, 13)
        CityLabel.TabIndex = 461
        CityLabel.Text = "City/State/Zip:"
        '
        'Address1Label
        '
        Address1Label.AutoSize = True
        Address1Label.Location = New System.Drawing.Point(15, 91)
        Address1Label.Name = "Address1Label"
        Address1Label.Size = New System.Drawing.Size(48, 13)
        Address1Label.TabIndex = 459
        Address1Label.Text = "Address:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(384, 63)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(45, 13)
        Label3.TabIndex = 479
        Label3.Text = "Months:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(384, 89)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(72, 13)
        Label4.TabIndex = 481
        Label4.Text = "Position Held:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(384, 115)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(98, 13)
        Label6.TabIndex = 482
        Label6.Text = "Subject to FMCSR:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(384, 142)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(86, 13)
        Label7.TabIndex = 484
        Label7.Text = "Safety Sensitive:"
        '
        'Label8
        '
        Label8.Location = New System.Drawing.Point(384, 201)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(77, 48)
        Label8.TabIndex = 486
        Label8.Text = "Reason for Leaving Explanation:"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Location = New System.Drawing.Point(384, 313)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(78, 13)
        Label32.TabIndex = 494
        Label32.Text = "Last Edited By:"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Location = New System.Drawing.Point(384, 287)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(62, 13)
        Label33.TabIndex = 493
        Label33.Text = "Entered By:"
        '
        'Label34
        '
        Label34.AutoSize = True
        Label34.Location = New System.Drawing.Point(15, 326)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(47, 13)
        Label34.TabIndex = 496
        Label34.Text = "Contact:"
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Location = New System.Drawing.Point(384, 339)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(57, 13)
        Label35.TabIndex = 498
        Label35.Text = "Source/ID"
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Location = New System.Drawing.Point(16, 196)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(50, 13)
        Label36.TabIndex = 500
        Label36.Text = "Phone 2:"
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Location = New System.Drawing.Point(15, 248)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(36, 13)
        Label37.TabIndex = 502
        Label37.Text = "Fax 2:"
        '
        'Label38
        '
        Label38.AutoSize = True
        Label38.Location = New System.Drawing.Point(16, 274)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(35, 13)
        Label38.TabIndex = 504
        Label38.Text = "Email:"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(15, 117)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(57, 13)
        Label39.TabIndex = 506
        Label39.Text = "Address 2:"
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(16, 300)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(49, 13)
        Label40.TabIndex = 508
        Label40.Text = "Website:"
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Location = New System.Drawing.Point(15, 387)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(86, 13)
        Label41.TabIndex = 510
        Label41.Text = "Contact Method:"
        '
        'Label42
        '
        Label42.AutoSize = True
        Label42.Location = New System.Drawing.Point(15, 413)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(94, 13)
        Label42.TabIndex = 512
        Label42.Text = "3rd Party Provider:"
        '
        'Label17
        '
        Label17.Location = New System.Drawing.Point(3, 378)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(59, 17)
        Label17.TabIndex = 492
        Label17.Text = "Comments:"
        '
        'Label13
        '
        Label13.Location = New System.Drawing.Point(3, 144)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(59, 17)
        Label13.TabIndex = 492
        Label13.Text = "Remarks:"
        '
        'Label10
        '
        Label10.Location = New System.Drawing.Point(0, 134)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(59, 17)
        Label10.TabIndex = 492
        Label10.Text = "Remarks:"
        '
        'Label43
        '
        Label43.AutoSize = True
        Label43.Location = New System.Drawing.Point(15, 468)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(103, 13)
        Label43.TabIndex = 514
        Label43.Text = "Web App Signature:"
        '
        'Label44
        '
        Label44.AutoSize = True
        Label44.Location = New System.Drawing.Point(15, 495)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(78, 13)
        Label44.TabIndex = 516
        Label44.Text = "Doc Signature:"
        '
        'Label45
        '
        Label45.AutoSize = True
        Label45.Location = New System.Drawing.Point(15, 352)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(27, 13)
        Label45.TabIndex = 519
        Label45.Text = "Title"
        '
        'Label47
        '
        Label47.Location = New System.Drawing.Point(3, 144)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(59, 17)
        Label47.TabIndex = 492
        Label47.Text = "Remarks:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(887, 610)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Label45)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.txtappID)
        Me.TabPage1.Controls.Add(Me.cmbDocSig)
        Me.TabPage1.Controls.Add(Label44)
        Me.TabPage1.Controls.Add(Me.cmbWebAppSig)
        Me.TabPage1.Controls.Add(Label43)
        Me.TabPage1.Controls.Add(Label42)
        Me.TabPage1.Controls.Add(Me.txtThirdParty)
        Me.TabPage1.Controls.Add(Label41)
        Me.TabPage1.Controls.Add(Me.txtPrefContactMethod)
        Me.TabPage1.Controls.Add(Label40)
        Me.TabPage1.Controls.Add(Me.txtWebsite)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Label39)
        Me.TabPage1.Controls.Add(Label38)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Label37)
        Me.TabPage1.Controls.Add(Me.txtFax2)
        Me.TabPage1.Controls.Add(Label36)
        Me.TabPage1.Controls.Add(Me.txtPhone2)
        Me.TabPage1.Controls.Add(Label35)
        Me.TabPage1.Controls.Add(Me.txtSource)
        Me.TabPage1.Controls.Add(Label34)
        Me.TabPage1.Controls.Add(Me.txtContact)
        Me.TabPage1.Controls.Add(Label32)
        Me.TabPage1.Controls.Add(Label33)
        Me.TabPage1.Controls.Add(Me.txtEnteredBy)
        Me.TabPage1.Controls.Add(Me.txtEditedBy)
        Me.TabPage1.Controls.Add(Label8)
        Me.TabPage1.Controls.Add(Me.cmbReasonForLeaving)
        Me.TabPage1.Controls.Add(Label7)
        Me.TabPage1.Controls.Add(Me.cmbSafetySensitive)
        Me.TabPage1.Controls.Add(Label6)
        Me.TabPage1.Controls.Add(Label4)
        Me.TabPage1.Controls.Add(Me.txtPosition)
        Me.TabPage1.Controls.Add(Label3)
        Me.TabPage1.Controls.Add(Me.txtMonths)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.dtTo)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.dtFrom)
        Me.TabPage1.Controls.Add(Me.cmbEmployer)
        Me.TabPage1.Controls.Add(Me.txtID)
        Me.TabPage1.Controls.Add(Me.cmbFMCSR)
        Me.TabPage1.Controls.Add(NameLabel)
        Me.TabPage1.Controls.Add(Label14)
        Me.TabPage1.Controls.Add(Me.txtDBAName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtReasonForLeaving)
        Me.TabPage1.Controls.Add(Label5)
        Me.TabPage1.Controls.Add(PhoneLabel)
        Me.TabPage1.Controls.Add(FaxLabel)
        Me.TabPage1.Controls.Add(Me.txtZip)
        Me.TabPage1.Controls.Add(Me.txtFax)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(CityLabel)
        Me.TabPage1.Controls.Add(Me.txtPhone1)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.cmbState)
        Me.TabPage1.Controls.Add(Address1Label)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(879, 584)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Employment Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        Me.txtTitle.Enabled = False
        Me.txtTitle.Location = New System.Drawing.Point(119, 349)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(248, 20)
        Me.txtTitle.TabIndex = 518
        '
        'txtappID
        '
        Me.txtappID.Enabled = False
        Me.txtappID.Location = New System.Drawing.Point(594, 336)
        Me.txtappID.Name = "txtappID"
        Me.txtappID.Size = New System.Drawing.Size(100, 20)
        Me.txtappID.TabIndex = 517
        '
        'cmbDocSig
        '
        Me.cmbDocSig.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDocSig.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDocSig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocSig.FormattingEnabled = True
        Me.cmbDocSig.Location = New System.Drawing.Point(119, 492)
        Me.cmbDocSig.Name = "cmbDocSig"
        Me.cmbDocSig.Size = New System.Drawing.Size(248, 21)
        Me.cmbDocSig.TabIndex = 515
        '
        'cmbWebAppSig
        '
        Me.cmbWebAppSig.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbWebAppSig.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbWebAppSig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWebAppSig.FormattingEnabled = True
        Me.cmbWebAppSig.Location = New System.Drawing.Point(119, 465)
        Me.cmbWebAppSig.Name = "cmbWebAppSig"
        Me.cmbWebAppSig.Size = New System.Drawing.Size(248, 21)
        Me.cmbWebAppSig.TabIndex = 513
        '
        'txtThirdParty
        '
        Me.txtThirdParty.Enabled = False
        Me.txtThirdParty.Location = New System.Drawing.Point(119, 410)
        Me.txtThirdParty.Name = "txtThirdParty"
        Me.txtThirdParty.Size = New System.Drawing.Size(248, 20)
        Me.txtThirdParty.TabIndex = 511
        '
        'txtPrefContactMethod
        '
        Me.txtPrefContactMethod.Enabled = False
        Me.txtPrefContactMethod.Location = New System.Drawing.Point(119, 384)
        Me.txtPrefContactMethod.Name = "txtPrefContactMethod"
        Me.txtPrefContactMethod.Size = New System.Drawing.Size(248, 20)
        Me.txtPrefContactMethod.TabIndex = 509
        '
        'txtWebsite
        '
        Me.txtWebsite.Enabled = False
        Me.txtWebsite.Location = New System.Drawing.Point(119, 297)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(248, 20)
        Me.txtWebsite.TabIndex = 507
        '
        'txtAddress2
        '
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Location = New System.Drawing.Point(119, 114)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress2.TabIndex = 505
        '
        'txtEmail
        '
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(119, 271)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtEmail.TabIndex = 503
        '
        'txtFax2
        '
        Me.txtFax2.Enabled = False
        Me.txtFax2.Location = New System.Drawing.Point(119, 245)
        Me.txtFax2.Name = "txtFax2"
        Me.txtFax2.Size = New System.Drawing.Size(248, 20)
        Me.txtFax2.TabIndex = 501
        '
        'txtPhone2
        '
        Me.txtPhone2.Enabled = False
        Me.txtPhone2.Location = New System.Drawing.Point(119, 193)
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Size = New System.Drawing.Size(248, 20)
        Me.txtPhone2.TabIndex = 499
        '
        'txtSource
        '
        Me.txtSource.Enabled = False
        Me.txtSource.Location = New System.Drawing.Point(488, 336)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(100, 20)
        Me.txtSource.TabIndex = 497
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(119, 323)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(248, 20)
        Me.txtContact.TabIndex = 495
        '
        'txtEnteredBy
        '
        Me.txtEnteredBy.Enabled = False
        Me.txtEnteredBy.Location = New System.Drawing.Point(488, 284)
        Me.txtEnteredBy.Name = "txtEnteredBy"
        Me.txtEnteredBy.Size = New System.Drawing.Size(228, 20)
        Me.txtEnteredBy.TabIndex = 491
        '
        'txtEditedBy
        '
        Me.txtEditedBy.Enabled = False
        Me.txtEditedBy.Location = New System.Drawing.Point(488, 310)
        Me.txtEditedBy.Name = "txtEditedBy"
        Me.txtEditedBy.Size = New System.Drawing.Size(228, 20)
        Me.txtEditedBy.TabIndex = 492
        '
        'cmbReasonForLeaving
        '
        Me.cmbReasonForLeaving.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbReasonForLeaving.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbReasonForLeaving.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReasonForLeaving.FormattingEnabled = True
        Me.cmbReasonForLeaving.Items.AddRange(New Object() {"", "Lay Off", "Resignation", "Termination", "Other"})
        Me.cmbReasonForLeaving.Location = New System.Drawing.Point(488, 166)
        Me.cmbReasonForLeaving.Name = "cmbReasonForLeaving"
        Me.cmbReasonForLeaving.Size = New System.Drawing.Size(192, 21)
        Me.cmbReasonForLeaving.TabIndex = 485
        '
        'cmbSafetySensitive
        '
        Me.cmbSafetySensitive.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSafetySensitive.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSafetySensitive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSafetySensitive.FormattingEnabled = True
        Me.cmbSafetySensitive.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbSafetySensitive.Location = New System.Drawing.Point(488, 139)
        Me.cmbSafetySensitive.Name = "cmbSafetySensitive"
        Me.cmbSafetySensitive.Size = New System.Drawing.Size(192, 21)
        Me.cmbSafetySensitive.TabIndex = 483
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(488, 86)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(228, 20)
        Me.txtPosition.TabIndex = 480
        '
        'txtMonths
        '
        Me.txtMonths.Location = New System.Drawing.Point(488, 60)
        Me.txtMonths.Name = "txtMonths"
        Me.txtMonths.Size = New System.Drawing.Size(66, 20)
        Me.txtMonths.TabIndex = 478
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(594, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 477
        Me.Label1.Text = "to"
        '
        'dtTo
        '
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTo.Location = New System.Drawing.Point(616, 35)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(100, 20)
        Me.dtTo.TabIndex = 476
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(384, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 475
        Me.Label20.Text = "Employed:"
        '
        'dtFrom
        '
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFrom.Location = New System.Drawing.Point(488, 34)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtFrom.TabIndex = 474
        '
        'cmbEmployer
        '
        Me.cmbEmployer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEmployer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEmployer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmployer.FormattingEnabled = True
        Me.cmbEmployer.Items.AddRange(New Object() {"", "Email", "Fax", "Phone 1", "Phone 2", "Third-Party Provider", "U.S. Mail"})
        Me.cmbEmployer.Location = New System.Drawing.Point(119, 35)
        Me.cmbEmployer.Name = "cmbEmployer"
        Me.cmbEmployer.Size = New System.Drawing.Size(248, 21)
        Me.cmbEmployer.TabIndex = 19
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(119, 6)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(106, 20)
        Me.txtID.TabIndex = 0
        '
        'cmbFMCSR
        '
        Me.cmbFMCSR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFMCSR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFMCSR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFMCSR.FormattingEnabled = True
        Me.cmbFMCSR.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbFMCSR.Location = New System.Drawing.Point(488, 112)
        Me.cmbFMCSR.Name = "cmbFMCSR"
        Me.cmbFMCSR.Size = New System.Drawing.Size(192, 21)
        Me.cmbFMCSR.TabIndex = 18
        '
        'txtDBAName
        '
        Me.txtDBAName.Location = New System.Drawing.Point(119, 62)
        Me.txtDBAName.Name = "txtDBAName"
        Me.txtDBAName.Size = New System.Drawing.Size(248, 20)
        Me.txtDBAName.TabIndex = 2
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
        'txtReasonForLeaving
        '
        Me.txtReasonForLeaving.Location = New System.Drawing.Point(488, 198)
        Me.txtReasonForLeaving.Multiline = True
        Me.txtReasonForLeaving.Name = "txtReasonForLeaving"
        Me.txtReasonForLeaving.Size = New System.Drawing.Size(228, 56)
        Me.txtReasonForLeaving.TabIndex = 20
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(298, 140)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(69, 20)
        Me.txtZip.TabIndex = 7
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(119, 219)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(248, 20)
        Me.txtFax.TabIndex = 11
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(119, 140)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(102, 20)
        Me.txtCity.TabIndex = 5
        '
        'txtPhone1
        '
        Me.txtPhone1.Location = New System.Drawing.Point(119, 167)
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.Size = New System.Drawing.Size(248, 20)
        Me.txtPhone1.TabIndex = 8
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(119, 88)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress1.TabIndex = 3
        '
        'cmbState
        '
        Me.cmbState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(227, 139)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(65, 21)
        Me.cmbState.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(872, 600)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "SPH Investigation"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnSendEmailSecond)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Label47)
        Me.GroupBox4.Controls.Add(Me.txtSecondAttemptRemarks)
        Me.GroupBox4.Controls.Add(Me.dtSecondAttempt)
        Me.GroupBox4.Controls.Add(Me.txtSecondAttemptOther)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.chkSecondAttempt)
        Me.GroupBox4.Controls.Add(Me.cmbSecondAttemptMethod)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 198)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(270, 198)
        Me.GroupBox4.TabIndex = 494
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Second Attempt"
        '
        'btnSendEmailSecond
        '
        Me.btnSendEmailSecond.Location = New System.Drawing.Point(9, 17)
        Me.btnSendEmailSecond.Name = "btnSendEmailSecond"
        Me.btnSendEmailSecond.Size = New System.Drawing.Size(103, 28)
        Me.btnSendEmailSecond.TabIndex = 0
        Me.btnSendEmailSecond.Text = "Send Email"
        Me.btnSendEmailSecond.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 118)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(36, 13)
        Me.Label46.TabIndex = 493
        Me.Label46.Text = "Other:"
        '
        'txtSecondAttemptRemarks
        '
        Me.txtSecondAttemptRemarks.Location = New System.Drawing.Point(68, 141)
        Me.txtSecondAttemptRemarks.Multiline = True
        Me.txtSecondAttemptRemarks.Name = "txtSecondAttemptRemarks"
        Me.txtSecondAttemptRemarks.Size = New System.Drawing.Size(192, 50)
        Me.txtSecondAttemptRemarks.TabIndex = 6
        '
        'dtSecondAttempt
        '
        Me.dtSecondAttempt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSecondAttempt.Location = New System.Drawing.Point(121, 59)
        Me.dtSecondAttempt.Name = "dtSecondAttempt"
        Me.dtSecondAttempt.Size = New System.Drawing.Size(100, 20)
        Me.dtSecondAttempt.TabIndex = 2
        '
        'txtSecondAttemptOther
        '
        Me.txtSecondAttemptOther.Location = New System.Drawing.Point(68, 115)
        Me.txtSecondAttemptOther.Name = "txtSecondAttemptOther"
        Me.txtSecondAttemptOther.Size = New System.Drawing.Size(192, 20)
        Me.txtSecondAttemptOther.TabIndex = 5
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(5, 91)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(46, 13)
        Me.Label48.TabIndex = 488
        Me.Label48.Text = "Method:"
        '
        'chkSecondAttempt
        '
        Me.chkSecondAttempt.AutoSize = True
        Me.chkSecondAttempt.Location = New System.Drawing.Point(6, 61)
        Me.chkSecondAttempt.Name = "chkSecondAttempt"
        Me.chkSecondAttempt.Size = New System.Drawing.Size(92, 17)
        Me.chkSecondAttempt.TabIndex = 1
        Me.chkSecondAttempt.Text = "Attempt Made"
        Me.chkSecondAttempt.UseVisualStyleBackColor = True
        '
        'cmbSecondAttemptMethod
        '
        Me.cmbSecondAttemptMethod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSecondAttemptMethod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSecondAttemptMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSecondAttemptMethod.FormattingEnabled = True
        Me.cmbSecondAttemptMethod.Items.AddRange(New Object() {"", "Fax", "Email", "Fax & Email", "Email Web Link", "Mail", "Phone", "Other"})
        Me.cmbSecondAttemptMethod.Location = New System.Drawing.Point(68, 88)
        Me.cmbSecondAttemptMethod.Name = "cmbSecondAttemptMethod"
        Me.cmbSecondAttemptMethod.Size = New System.Drawing.Size(192, 21)
        Me.cmbSecondAttemptMethod.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.txtResultTitle)
        Me.GroupBox3.Controls.Add(Me.cmbResult10)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.cmbResult9)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.cmbResult8)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.cmbResult7)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.cmbResult6)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.cmbResult5)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cmbResult4)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.cmbResult3)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.cmbResult2)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtResult1)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.cmbResult1)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Label17)
        Me.GroupBox3.Controls.Add(Me.txtResultComment)
        Me.GroupBox3.Controls.Add(Me.dtResultDate)
        Me.GroupBox3.Controls.Add(Me.txtResultName)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.chkResultReceived)
        Me.GroupBox3.Controls.Add(Me.cmbResultMethod)
        Me.GroupBox3.Location = New System.Drawing.Point(279, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(352, 518)
        Me.GroupBox3.TabIndex = 493
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Results"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 489)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 13)
        Me.Label31.TabIndex = 517
        Me.Label31.Text = "Title:"
        '
        'txtResultTitle
        '
        Me.txtResultTitle.Location = New System.Drawing.Point(68, 486)
        Me.txtResultTitle.Name = "txtResultTitle"
        Me.txtResultTitle.Size = New System.Drawing.Size(278, 20)
        Me.txtResultTitle.TabIndex = 16
        '
        'cmbResult10
        '
        Me.cmbResult10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult10.FormattingEnabled = True
        Me.cmbResult10.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult10.Location = New System.Drawing.Point(204, 345)
        Me.cmbResult10.Name = "cmbResult10"
        Me.cmbResult10.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult10.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 349)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(175, 13)
        Me.Label30.TabIndex = 514
        Me.Label30.Text = "10. Violated other Drug Regulatios?"
        '
        'cmbResult9
        '
        Me.cmbResult9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult9.FormattingEnabled = True
        Me.cmbResult9.Items.AddRange(New Object() {"", "N/A", "Yes", "No"})
        Me.cmbResult9.Location = New System.Drawing.Point(204, 318)
        Me.cmbResult9.Name = "cmbResult9"
        Me.cmbResult9.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult9.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 322)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 13)
        Me.Label29.TabIndex = 512
        Me.Label29.Text = "9. Rehab Program?"
        '
        'cmbResult8
        '
        Me.cmbResult8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult8.FormattingEnabled = True
        Me.cmbResult8.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult8.Location = New System.Drawing.Point(204, 291)
        Me.cmbResult8.Name = "cmbResult8"
        Me.cmbResult8.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult8.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 295)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(155, 13)
        Me.Label28.TabIndex = 510
        Me.Label28.Text = "8. Refused Drug/Alcohol Test?"
        '
        'cmbResult7
        '
        Me.cmbResult7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult7.FormattingEnabled = True
        Me.cmbResult7.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult7.Location = New System.Drawing.Point(204, 264)
        Me.cmbResult7.Name = "cmbResult7"
        Me.cmbResult7.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult7.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 268)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 13)
        Me.Label27.TabIndex = 508
        Me.Label27.Text = "7. Alcohol Test?"
        '
        'cmbResult6
        '
        Me.cmbResult6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult6.FormattingEnabled = True
        Me.cmbResult6.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult6.Location = New System.Drawing.Point(204, 236)
        Me.cmbResult6.Name = "cmbResult6"
        Me.cmbResult6.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult6.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 240)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(166, 13)
        Me.Label26.TabIndex = 506
        Me.Label26.Text = "6. Controlled Substance Positive?"
        '
        'cmbResult5
        '
        Me.cmbResult5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult5.FormattingEnabled = True
        Me.cmbResult5.Items.AddRange(New Object() {"", "Lay Off", "Resignation", "Termination", "Other"})
        Me.cmbResult5.Location = New System.Drawing.Point(204, 209)
        Me.cmbResult5.Name = "cmbResult5"
        Me.cmbResult5.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult5.TabIndex = 8
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 213)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(121, 13)
        Me.Label25.TabIndex = 504
        Me.Label25.Text = "5. Reason For Leaving?"
        '
        'cmbResult4
        '
        Me.cmbResult4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult4.FormattingEnabled = True
        Me.cmbResult4.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult4.Location = New System.Drawing.Point(204, 182)
        Me.cmbResult4.Name = "cmbResult4"
        Me.cmbResult4.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult4.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 186)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 13)
        Me.Label24.TabIndex = 502
        Me.Label24.Text = "4. Any Accidents?"
        '
        'cmbResult3
        '
        Me.cmbResult3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult3.FormattingEnabled = True
        Me.cmbResult3.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult3.Location = New System.Drawing.Point(204, 155)
        Me.cmbResult3.Name = "cmbResult3"
        Me.cmbResult3.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult3.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 159)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(109, 13)
        Me.Label23.TabIndex = 500
        Me.Label23.Text = "3. Safe and Efficient?"
        '
        'cmbResult2
        '
        Me.cmbResult2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult2.FormattingEnabled = True
        Me.cmbResult2.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult2.Location = New System.Drawing.Point(204, 128)
        Me.cmbResult2.Name = "cmbResult2"
        Me.cmbResult2.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult2.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 132)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(178, 13)
        Me.Label22.TabIndex = 498
        Me.Label22.Text = "2. App. Driver Commercial Vehicles?"
        '
        'txtResult1
        '
        Me.txtResult1.Location = New System.Drawing.Point(159, 103)
        Me.txtResult1.Name = "txtResult1"
        Me.txtResult1.Size = New System.Drawing.Size(147, 20)
        Me.txtResult1.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 106)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(147, 13)
        Me.Label21.TabIndex = 496
        Me.Label21.Text = "Corrected Employment Dates:"
        '
        'cmbResult1
        '
        Me.cmbResult1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResult1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResult1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult1.FormattingEnabled = True
        Me.cmbResult1.Items.AddRange(New Object() {"", "Yes", "No"})
        Me.cmbResult1.Location = New System.Drawing.Point(204, 76)
        Me.cmbResult1.Name = "cmbResult1"
        Me.cmbResult1.Size = New System.Drawing.Size(102, 21)
        Me.cmbResult1.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 79)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 13)
        Me.Label19.TabIndex = 494
        Me.Label19.Text = "1. Correct Employment Dates?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 463)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 493
        Me.Label16.Text = "Name:"
        '
        'txtResultComment
        '
        Me.txtResultComment.Location = New System.Drawing.Point(68, 375)
        Me.txtResultComment.Multiline = True
        Me.txtResultComment.Name = "txtResultComment"
        Me.txtResultComment.Size = New System.Drawing.Size(278, 79)
        Me.txtResultComment.TabIndex = 14
        '
        'dtResultDate
        '
        Me.dtResultDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtResultDate.Location = New System.Drawing.Point(94, 16)
        Me.dtResultDate.Name = "dtResultDate"
        Me.dtResultDate.Size = New System.Drawing.Size(100, 20)
        Me.dtResultDate.TabIndex = 1
        '
        'txtResultName
        '
        Me.txtResultName.Location = New System.Drawing.Point(68, 460)
        Me.txtResultName.Name = "txtResultName"
        Me.txtResultName.Size = New System.Drawing.Size(278, 20)
        Me.txtResultName.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 488
        Me.Label18.Text = "Method:"
        '
        'chkResultReceived
        '
        Me.chkResultReceived.AutoSize = True
        Me.chkResultReceived.Location = New System.Drawing.Point(6, 19)
        Me.chkResultReceived.Name = "chkResultReceived"
        Me.chkResultReceived.Size = New System.Drawing.Size(72, 17)
        Me.chkResultReceived.TabIndex = 0
        Me.chkResultReceived.Text = "Received"
        Me.chkResultReceived.UseVisualStyleBackColor = True
        '
        'cmbResultMethod
        '
        Me.cmbResultMethod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbResultMethod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResultMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResultMethod.FormattingEnabled = True
        Me.cmbResultMethod.Items.AddRange(New Object() {"", "Fax", "Email", "Mail", "Phone", "Other"})
        Me.cmbResultMethod.Location = New System.Drawing.Point(68, 46)
        Me.cmbResultMethod.Name = "cmbResultMethod"
        Me.cmbResultMethod.Size = New System.Drawing.Size(207, 21)
        Me.cmbResultMethod.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSendEmailFinal)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Label13)
        Me.GroupBox2.Controls.Add(Me.txtFinalAttemptRemarks)
        Me.GroupBox2.Controls.Add(Me.dtFinalAttempt)
        Me.GroupBox2.Controls.Add(Me.txtFinalAttemptOther)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.chkFinalAttempt)
        Me.GroupBox2.Controls.Add(Me.cmbFinalAttemptMethod)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 398)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(270, 198)
        Me.GroupBox2.TabIndex = 492
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Third Attempt"
        '
        'btnSendEmailFinal
        '
        Me.btnSendEmailFinal.Location = New System.Drawing.Point(9, 17)
        Me.btnSendEmailFinal.Name = "btnSendEmailFinal"
        Me.btnSendEmailFinal.Size = New System.Drawing.Size(103, 28)
        Me.btnSendEmailFinal.TabIndex = 0
        Me.btnSendEmailFinal.Text = "Send Email"
        Me.btnSendEmailFinal.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 118)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 13)
        Me.Label12.TabIndex = 493
        Me.Label12.Text = "Other:"
        '
        'txtFinalAttemptRemarks
        '
        Me.txtFinalAttemptRemarks.Location = New System.Drawing.Point(68, 141)
        Me.txtFinalAttemptRemarks.Multiline = True
        Me.txtFinalAttemptRemarks.Name = "txtFinalAttemptRemarks"
        Me.txtFinalAttemptRemarks.Size = New System.Drawing.Size(192, 50)
        Me.txtFinalAttemptRemarks.TabIndex = 6
        '
        'dtFinalAttempt
        '
        Me.dtFinalAttempt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinalAttempt.Location = New System.Drawing.Point(121, 59)
        Me.dtFinalAttempt.Name = "dtFinalAttempt"
        Me.dtFinalAttempt.Size = New System.Drawing.Size(100, 20)
        Me.dtFinalAttempt.TabIndex = 2
        '
        'txtFinalAttemptOther
        '
        Me.txtFinalAttemptOther.Location = New System.Drawing.Point(68, 115)
        Me.txtFinalAttemptOther.Name = "txtFinalAttemptOther"
        Me.txtFinalAttemptOther.Size = New System.Drawing.Size(192, 20)
        Me.txtFinalAttemptOther.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 488
        Me.Label15.Text = "Method:"
        '
        'chkFinalAttempt
        '
        Me.chkFinalAttempt.AutoSize = True
        Me.chkFinalAttempt.Location = New System.Drawing.Point(6, 61)
        Me.chkFinalAttempt.Name = "chkFinalAttempt"
        Me.chkFinalAttempt.Size = New System.Drawing.Size(92, 17)
        Me.chkFinalAttempt.TabIndex = 1
        Me.chkFinalAttempt.Text = "Attempt Made"
        Me.chkFinalAttempt.UseVisualStyleBackColor = True
        '
        'cmbFinalAttemptMethod
        '
        Me.cmbFinalAttemptMethod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFinalAttemptMethod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFinalAttemptMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFinalAttemptMethod.FormattingEnabled = True
        Me.cmbFinalAttemptMethod.Items.AddRange(New Object() {"", "Fax", "Email", "Fax & Email", "Email Web Link", "Mail", "Phone", "Other"})
        Me.cmbFinalAttemptMethod.Location = New System.Drawing.Point(68, 88)
        Me.cmbFinalAttemptMethod.Name = "cmbFinalAttemptMethod"
        Me.cmbFinalAttemptMethod.Size = New System.Drawing.Size(192, 21)
        Me.cmbFinalAttemptMethod.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSendEmailFirst)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Label10)
        Me.GroupBox1.Controls.Add(Me.txtFirstAttemptRemarks)
        Me.GroupBox1.Controls.Add(Me.dtFirstAttempt)
        Me.GroupBox1.Controls.Add(Me.txtFirstAttemptOther)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.chkFirstAttempt)
        Me.GroupBox1.Controls.Add(Me.cmbFirstAttemptMethod)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 189)
        Me.GroupBox1.TabIndex = 491
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "First Attempt"
        '
        'btnSendEmailFirst
        '
        Me.btnSendEmailFirst.Location = New System.Drawing.Point(6, 18)
        Me.btnSendEmailFirst.Name = "btnSendEmailFirst"
        Me.btnSendEmailFirst.Size = New System.Drawing.Size(103, 28)
        Me.btnSendEmailFirst.TabIndex = 0
        Me.btnSendEmailFirst.Text = "Send Email"
        Me.btnSendEmailFirst.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 493
        Me.Label11.Text = "Other:"
        '
        'txtFirstAttemptRemarks
        '
        Me.txtFirstAttemptRemarks.Location = New System.Drawing.Point(65, 131)
        Me.txtFirstAttemptRemarks.Multiline = True
        Me.txtFirstAttemptRemarks.Name = "txtFirstAttemptRemarks"
        Me.txtFirstAttemptRemarks.Size = New System.Drawing.Size(192, 50)
        Me.txtFirstAttemptRemarks.TabIndex = 5
        '
        'dtFirstAttempt
        '
        Me.dtFirstAttempt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFirstAttempt.Location = New System.Drawing.Point(118, 49)
        Me.dtFirstAttempt.Name = "dtFirstAttempt"
        Me.dtFirstAttempt.Size = New System.Drawing.Size(100, 20)
        Me.dtFirstAttempt.TabIndex = 2
        '
        'txtFirstAttemptOther
        '
        Me.txtFirstAttemptOther.Location = New System.Drawing.Point(65, 105)
        Me.txtFirstAttemptOther.Name = "txtFirstAttemptOther"
        Me.txtFirstAttemptOther.Size = New System.Drawing.Size(192, 20)
        Me.txtFirstAttemptOther.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 488
        Me.Label9.Text = "Method:"
        '
        'chkFirstAttempt
        '
        Me.chkFirstAttempt.AutoSize = True
        Me.chkFirstAttempt.Location = New System.Drawing.Point(3, 51)
        Me.chkFirstAttempt.Name = "chkFirstAttempt"
        Me.chkFirstAttempt.Size = New System.Drawing.Size(92, 17)
        Me.chkFirstAttempt.TabIndex = 1
        Me.chkFirstAttempt.Text = "Attempt Made"
        Me.chkFirstAttempt.UseVisualStyleBackColor = True
        '
        'cmbFirstAttemptMethod
        '
        Me.cmbFirstAttemptMethod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFirstAttemptMethod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFirstAttemptMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFirstAttemptMethod.FormattingEnabled = True
        Me.cmbFirstAttemptMethod.Items.AddRange(New Object() {"", "Fax", "Email", "Fax & Email", "Email Web Link", "Mail", "Phone", "Other"})
        Me.cmbFirstAttemptMethod.Location = New System.Drawing.Point(65, 78)
        Me.cmbFirstAttemptMethod.Name = "cmbFirstAttemptMethod"
        Me.cmbFirstAttemptMethod.Size = New System.Drawing.Size(192, 21)
        Me.cmbFirstAttemptMethod.TabIndex = 3
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(796, 628)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(103, 29)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(578, 628)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(103, 29)
        Me.btnNew.TabIndex = 9
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(687, 628)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(103, 29)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(469, 628)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(103, 29)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPrintSPHRequest
        '
        Me.btnPrintSPHRequest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintSPHRequest.Location = New System.Drawing.Point(76, 628)
        Me.btnPrintSPHRequest.Name = "btnPrintSPHRequest"
        Me.btnPrintSPHRequest.Size = New System.Drawing.Size(125, 28)
        Me.btnPrintSPHRequest.TabIndex = 496
        Me.btnPrintSPHRequest.Text = "Print SPH Request"
        Me.btnPrintSPHRequest.UseVisualStyleBackColor = True
        '
        'btnPrintSPHResponse
        '
        Me.btnPrintSPHResponse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintSPHResponse.Location = New System.Drawing.Point(207, 629)
        Me.btnPrintSPHResponse.Name = "btnPrintSPHResponse"
        Me.btnPrintSPHResponse.Size = New System.Drawing.Size(125, 28)
        Me.btnPrintSPHResponse.TabIndex = 497
        Me.btnPrintSPHResponse.Text = "Print SPH Response"
        Me.btnPrintSPHResponse.UseVisualStyleBackColor = True
        '
        'btnGenerateSPHRecord
        '
        Me.btnGenerateSPHRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateSPHRecord.Location = New System.Drawing.Point(338, 629)
        Me.btnGenerateSPHRecord.Name = "btnGenerateSPHRecord"
        Me.btnGenerateSPHRecord.Size = New System.Drawing.Size(125, 28)
        Me.btnGenerateSPHRecord.TabIndex = 498
        Me.btnGenerateSPHRecord.Text = "Generate SPH Record"
        Me.btnGenerateSPHRecord.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtStateOrig)
        Me.GroupBox5.Controls.Add(Label49)
        Me.GroupBox5.Controls.Add(Me.txtContactOrig)
        Me.GroupBox5.Controls.Add(Label50)
        Me.GroupBox5.Controls.Add(Me.txtDBANameOrig)
        Me.GroupBox5.Controls.Add(Label51)
        Me.GroupBox5.Controls.Add(Label52)
        Me.GroupBox5.Controls.Add(Me.txtZipOrig)
        Me.GroupBox5.Controls.Add(Me.txtFaxOrig)
        Me.GroupBox5.Controls.Add(Me.txtCityOrig)
        Me.GroupBox5.Controls.Add(Label53)
        Me.GroupBox5.Controls.Add(Me.txtPhone1Orig)
        Me.GroupBox5.Controls.Add(Me.txtAddress1Orig)
        Me.GroupBox5.Controls.Add(Label54)
        Me.GroupBox5.Location = New System.Drawing.Point(387, 373)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(352, 180)
        Me.GroupBox5.TabIndex = 520
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Original"
        '
        'Label49
        '
        Label49.AutoSize = True
        Label49.Location = New System.Drawing.Point(9, 153)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(47, 13)
        Label49.TabIndex = 510
        Label49.Text = "Contact:"
        '
        'txtContactOrig
        '
        Me.txtContactOrig.Enabled = False
        Me.txtContactOrig.Location = New System.Drawing.Point(92, 150)
        Me.txtContactOrig.Name = "txtContactOrig"
        Me.txtContactOrig.Size = New System.Drawing.Size(248, 20)
        Me.txtContactOrig.TabIndex = 509
        '
        'Label50
        '
        Label50.AutoSize = True
        Label50.Location = New System.Drawing.Point(9, 22)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(63, 13)
        Label50.TabIndex = 504
        Label50.Text = "DBA Name:"
        '
        'txtDBANameOrig
        '
        Me.txtDBANameOrig.Enabled = False
        Me.txtDBANameOrig.Location = New System.Drawing.Point(92, 19)
        Me.txtDBANameOrig.Name = "txtDBANameOrig"
        Me.txtDBANameOrig.Size = New System.Drawing.Size(248, 20)
        Me.txtDBANameOrig.TabIndex = 497
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(9, 101)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(41, 13)
        Label51.TabIndex = 507
        Label51.Text = "Phone:"
        '
        'Label52
        '
        Label52.AutoSize = True
        Label52.Location = New System.Drawing.Point(9, 127)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(27, 13)
        Label52.TabIndex = 508
        Label52.Text = "Fax:"
        '
        'txtZipOrig
        '
        Me.txtZipOrig.Enabled = False
        Me.txtZipOrig.Location = New System.Drawing.Point(271, 71)
        Me.txtZipOrig.Name = "txtZipOrig"
        Me.txtZipOrig.Size = New System.Drawing.Size(69, 20)
        Me.txtZipOrig.TabIndex = 501
        '
        'txtFaxOrig
        '
        Me.txtFaxOrig.Enabled = False
        Me.txtFaxOrig.Location = New System.Drawing.Point(92, 124)
        Me.txtFaxOrig.Name = "txtFaxOrig"
        Me.txtFaxOrig.Size = New System.Drawing.Size(248, 20)
        Me.txtFaxOrig.TabIndex = 503
        '
        'txtCityOrig
        '
        Me.txtCityOrig.Enabled = False
        Me.txtCityOrig.Location = New System.Drawing.Point(92, 71)
        Me.txtCityOrig.Name = "txtCityOrig"
        Me.txtCityOrig.Size = New System.Drawing.Size(102, 20)
        Me.txtCityOrig.TabIndex = 499
        '
        'Label53
        '
        Label53.AutoSize = True
        Label53.Location = New System.Drawing.Point(9, 74)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(77, 13)
        Label53.TabIndex = 506
        Label53.Text = "City/State/Zip:"
        '
        'txtPhone1Orig
        '
        Me.txtPhone1Orig.Enabled = False
        Me.txtPhone1Orig.Location = New System.Drawing.Point(92, 98)
        Me.txtPhone1Orig.Name = "txtPhone1Orig"
        Me.txtPhone1Orig.Size = New System.Drawing.Size(248, 20)
        Me.txtPhone1Orig.TabIndex = 502
        '
        'txtAddress1Orig
        '
        Me.txtAddress1Orig.Enabled = False
        Me.txtAddress1Orig.Location = New System.Drawing.Point(92, 45)
        Me.txtAddress1Orig.Name = "txtAddress1Orig"
        Me.txtAddress1Orig.Size = New System.Drawing.Size(248, 20)
        Me.txtAddress1Orig.TabIndex = 498
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(9, 48)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(48, 13)
        Label54.TabIndex = 505
        Label54.Text = "Address:"
        '
        'txtStateOrig
        '
        Me.txtStateOrig.Enabled = False
        Me.txtStateOrig.Location = New System.Drawing.Point(200, 71)
        Me.txtStateOrig.Name = "txtStateOrig"
        Me.txtStateOrig.Size = New System.Drawing.Size(65, 20)
        Me.txtStateOrig.TabIndex = 511
        '
        'DriverEmploymentHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(907, 669)
        Me.Controls.Add(Me.btnGenerateSPHRecord)
        Me.Controls.Add(Me.btnPrintSPHResponse)
        Me.Controls.Add(Me.btnPrintSPHRequest)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DriverEmploymentHistory"
        Me.Text = "Driver Employment History Entry/Edit"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
