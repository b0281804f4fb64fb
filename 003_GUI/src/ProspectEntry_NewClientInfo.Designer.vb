<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProspectEntry_NewClientInfo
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
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtMinTermExpire = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ddlBillPeriod = New GUI.HintedComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddlPartnerAgreement = New GUI.HintedComboBox()
        Me.txtMileageProjected = New GUI.NumericTextbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMileageSplit = New System.Windows.Forms.TextBox()
        Me.txtMileageFrom = New System.Windows.Forms.TextBox()
        Me.dtBillingStart = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblBmsFee = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeadSource = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddlSoldBy = New GUI.HintedComboBox()
        Me.txtSetupfee = New GUI.NumericTextbox()
        Me.ddlLeadSource = New GUI.HintedComboBox()
        Me.txtHourlyRate = New GUI.NumericTextbox()
        Me.txtBmsFee = New GUI.NumericTextbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBillingPOC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddlCardAuth = New GUI.HintedComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblDefaults = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDerPhone = New System.Windows.Forms.MaskedTextBox()
        Me.txtDerTitle = New System.Windows.Forms.TextBox()
        Me.txtDerEmail = New System.Windows.Forms.TextBox()
        Me.txtDerName = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lstServiceItems = New GUI.ServiceItemsList()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.validator = New GUI.Validator()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(106, 73)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(248, 20)
        Me.txtReference.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.dtMinTermExpire)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.ddlBillPeriod)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ddlPartnerAgreement)
        Me.GroupBox1.Controls.Add(Me.txtMileageProjected)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtMileageSplit)
        Me.GroupBox1.Controls.Add(Me.txtMileageFrom)
        Me.GroupBox1.Controls.Add(Me.dtBillingStart)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblBmsFee)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblLeadSource)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ddlSoldBy)
        Me.GroupBox1.Controls.Add(Me.txtSetupfee)
        Me.GroupBox1.Controls.Add(Me.ddlLeadSource)
        Me.GroupBox1.Controls.Add(Me.txtHourlyRate)
        Me.GroupBox1.Controls.Add(Me.txtReference)
        Me.GroupBox1.Controls.Add(Me.txtBmsFee)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(636, 246)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Billing"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(415, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 13)
        Me.Label30.TabIndex = 446
        Me.Label30.Text = "Min. Term Expire:"
        '
        'dtMinTermExpire
        '
        Me.dtMinTermExpire.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMinTermExpire.Location = New System.Drawing.Point(509, 45)
        Me.dtMinTermExpire.Name = "dtMinTermExpire"
        Me.dtMinTermExpire.Size = New System.Drawing.Size(100, 20)
        Me.dtMinTermExpire.TabIndex = 445
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Crimson
        Me.Label12.Location = New System.Drawing.Point(44, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "Bill Period:"
        '
        'ddlBillPeriod
        '
        Me.ddlBillPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlBillPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlBillPeriod.FormattingEnabled = True
        Me.ddlBillPeriod.Location = New System.Drawing.Point(106, 126)
        Me.ddlBillPeriod.Name = "ddlBillPeriod"
        Me.ddlBillPeriod.Size = New System.Drawing.Size(121, 21)
        Me.ddlBillPeriod.Strict = True
        Me.ddlBillPeriod.TabIndex = 110
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(56, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Partner:"
        '
        'ddlPartnerAgreement
        '
        Me.ddlPartnerAgreement.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlPartnerAgreement.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlPartnerAgreement.FormattingEnabled = True
        Me.ddlPartnerAgreement.Location = New System.Drawing.Point(106, 99)
        Me.ddlPartnerAgreement.Name = "ddlPartnerAgreement"
        Me.ddlPartnerAgreement.Size = New System.Drawing.Size(248, 21)
        Me.ddlPartnerAgreement.Strict = True
        Me.ddlPartnerAgreement.TabIndex = 108
        '
        'txtMileageProjected
        '
        Me.txtMileageProjected.allowDecimals = True
        Me.txtMileageProjected.Location = New System.Drawing.Point(509, 125)
        Me.txtMileageProjected.Name = "txtMileageProjected"
        Me.txtMileageProjected.paddedLength = 0
        Me.txtMileageProjected.Size = New System.Drawing.Size(100, 20)
        Me.txtMileageProjected.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(397, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Projected Miles/Visit:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(408, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Split Mileage With:"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(414, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Mileage Bill From:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Crimson
        Me.Label7.Location = New System.Drawing.Point(415, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Billing Start Date:"
        '
        'txtMileageSplit
        '
        Me.txtMileageSplit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMileageSplit.Location = New System.Drawing.Point(509, 99)
        Me.txtMileageSplit.Name = "txtMileageSplit"
        Me.txtMileageSplit.Size = New System.Drawing.Size(100, 20)
        Me.txtMileageSplit.TabIndex = 15
        '
        'txtMileageFrom
        '
        Me.txtMileageFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMileageFrom.Location = New System.Drawing.Point(509, 73)
        Me.txtMileageFrom.Name = "txtMileageFrom"
        Me.txtMileageFrom.Size = New System.Drawing.Size(100, 20)
        Me.txtMileageFrom.TabIndex = 14
        '
        'dtBillingStart
        '
        Me.dtBillingStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtBillingStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtBillingStart.Location = New System.Drawing.Point(509, 19)
        Me.dtBillingStart.Name = "dtBillingStart"
        Me.dtBillingStart.Size = New System.Drawing.Size(100, 20)
        Me.dtBillingStart.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Crimson
        Me.Label6.Location = New System.Drawing.Point(41, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Setup Fee:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Hourly Rate:"
        '
        'lblBmsFee
        '
        Me.lblBmsFee.AutoSize = True
        Me.lblBmsFee.ForeColor = System.Drawing.Color.Crimson
        Me.lblBmsFee.Location = New System.Drawing.Point(46, 156)
        Me.lblBmsFee.Name = "lblBmsFee"
        Me.lblBmsFee.Size = New System.Drawing.Size(54, 13)
        Me.lblBmsFee.TabIndex = 9
        Me.lblBmsFee.Text = "BMS Fee:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(40, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Reference:"
        '
        'lblLeadSource
        '
        Me.lblLeadSource.AutoSize = True
        Me.lblLeadSource.ForeColor = System.Drawing.Color.Crimson
        Me.lblLeadSource.Location = New System.Drawing.Point(17, 49)
        Me.lblLeadSource.Name = "lblLeadSource"
        Me.lblLeadSource.Size = New System.Drawing.Size(83, 13)
        Me.lblLeadSource.TabIndex = 7
        Me.lblLeadSource.Text = "Source of Lead:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Crimson
        Me.Label1.Location = New System.Drawing.Point(54, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Sold By:"
        '
        'ddlSoldBy
        '
        Me.ddlSoldBy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSoldBy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSoldBy.FormattingEnabled = True
        Me.ddlSoldBy.Location = New System.Drawing.Point(106, 19)
        Me.ddlSoldBy.Name = "ddlSoldBy"
        Me.ddlSoldBy.Size = New System.Drawing.Size(248, 21)
        Me.ddlSoldBy.Strict = True
        Me.ddlSoldBy.TabIndex = 0
        '
        'txtSetupfee
        '
        Me.txtSetupfee.allowDecimals = True
        Me.txtSetupfee.Location = New System.Drawing.Point(106, 205)
        Me.txtSetupfee.Name = "txtSetupfee"
        Me.txtSetupfee.paddedLength = 0
        Me.txtSetupfee.Size = New System.Drawing.Size(100, 20)
        Me.txtSetupfee.TabIndex = 5
        '
        'ddlLeadSource
        '
        Me.ddlLeadSource.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlLeadSource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlLeadSource.FormattingEnabled = True
        Me.ddlLeadSource.Location = New System.Drawing.Point(106, 46)
        Me.ddlLeadSource.Name = "ddlLeadSource"
        Me.ddlLeadSource.Size = New System.Drawing.Size(248, 21)
        Me.ddlLeadSource.Strict = True
        Me.ddlLeadSource.TabIndex = 1
        '
        'txtHourlyRate
        '
        Me.txtHourlyRate.allowDecimals = True
        Me.txtHourlyRate.Location = New System.Drawing.Point(106, 179)
        Me.txtHourlyRate.Name = "txtHourlyRate"
        Me.txtHourlyRate.paddedLength = 0
        Me.txtHourlyRate.Size = New System.Drawing.Size(100, 20)
        Me.txtHourlyRate.TabIndex = 4
        '
        'txtBmsFee
        '
        Me.txtBmsFee.allowDecimals = True
        Me.txtBmsFee.Location = New System.Drawing.Point(106, 153)
        Me.txtBmsFee.Name = "txtBmsFee"
        Me.txtBmsFee.paddedLength = 0
        Me.txtBmsFee.Size = New System.Drawing.Size(100, 20)
        Me.txtBmsFee.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 313)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Billing POC:"
        Me.Label2.Visible = False
        '
        'txtBillingPOC
        '
        Me.txtBillingPOC.Location = New System.Drawing.Point(196, 310)
        Me.txtBillingPOC.MaxLength = 150
        Me.txtBillingPOC.Name = "txtBillingPOC"
        Me.txtBillingPOC.Size = New System.Drawing.Size(150, 20)
        Me.txtBillingPOC.TabIndex = 11
        Me.txtBillingPOC.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(132, 366)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Credit Card Auth:"
        Me.Label8.Visible = False
        '
        'ddlCardAuth
        '
        Me.ddlCardAuth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlCardAuth.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCardAuth.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCardAuth.FormattingEnabled = True
        Me.ddlCardAuth.Items.AddRange(New Object() {" ", "Yes", "No"})
        Me.ddlCardAuth.Location = New System.Drawing.Point(225, 362)
        Me.ddlCardAuth.Name = "ddlCardAuth"
        Me.ddlCardAuth.Size = New System.Drawing.Size(121, 21)
        Me.ddlCardAuth.Strict = True
        Me.ddlCardAuth.TabIndex = 13
        Me.ddlCardAuth.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblDefaults)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtDerPhone)
        Me.GroupBox3.Controls.Add(Me.txtDerTitle)
        Me.GroupBox3.Controls.Add(Me.txtDerEmail)
        Me.GroupBox3.Controls.Add(Me.txtDerName)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(12, 409)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(504, 122)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Drug && Alcohol"
        Me.GroupBox3.Visible = False
        '
        'lblDefaults
        '
        Me.lblDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDefaults.AutoSize = True
        Me.lblDefaults.Location = New System.Drawing.Point(261, 106)
        Me.lblDefaults.Name = "lblDefaults"
        Me.lblDefaults.Size = New System.Drawing.Size(201, 13)
        Me.lblDefaults.TabIndex = 29
        Me.lblDefaults.Text = "Invisible. Used for default style reference."
        Me.lblDefaults.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(39, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "Phone:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(50, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "Title:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Crimson
        Me.Label23.Location = New System.Drawing.Point(45, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Email:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Crimson
        Me.Label22.Location = New System.Drawing.Point(16, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "DER Name:"
        '
        'txtDerPhone
        '
        Me.txtDerPhone.Enabled = False
        Me.txtDerPhone.Location = New System.Drawing.Point(86, 97)
        Me.txtDerPhone.Mask = "(999) 000-0000"
        Me.txtDerPhone.Name = "txtDerPhone"
        Me.txtDerPhone.Size = New System.Drawing.Size(100, 20)
        Me.txtDerPhone.TabIndex = 3
        '
        'txtDerTitle
        '
        Me.txtDerTitle.Enabled = False
        Me.txtDerTitle.Location = New System.Drawing.Point(86, 71)
        Me.txtDerTitle.Name = "txtDerTitle"
        Me.txtDerTitle.Size = New System.Drawing.Size(248, 20)
        Me.txtDerTitle.TabIndex = 2
        '
        'txtDerEmail
        '
        Me.txtDerEmail.Enabled = False
        Me.txtDerEmail.Location = New System.Drawing.Point(86, 45)
        Me.txtDerEmail.MaxLength = 250
        Me.txtDerEmail.Name = "txtDerEmail"
        Me.txtDerEmail.Size = New System.Drawing.Size(248, 20)
        Me.txtDerEmail.TabIndex = 1
        '
        'txtDerName
        '
        Me.txtDerName.Enabled = False
        Me.txtDerName.Location = New System.Drawing.Point(86, 19)
        Me.txtDerName.Name = "txtDerName"
        Me.txtDerName.Size = New System.Drawing.Size(248, 20)
        Me.txtDerName.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.lstServiceItems)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Location = New System.Drawing.Point(645, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(260, 577)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Service Items"
        '
        'lstServiceItems
        '
        Me.lstServiceItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstServiceItems.Location = New System.Drawing.Point(6, 19)
        Me.lstServiceItems.Name = "lstServiceItems"
        Me.lstServiceItems.Size = New System.Drawing.Size(248, 521)
        Me.lstServiceItems.TabIndex = 2
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.ForeColor = System.Drawing.Color.Crimson
        Me.Label36.Location = New System.Drawing.Point(6, 543)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(248, 31)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "One or more items are required before converting to a contract."
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'ProspectEntry_NewClientInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtBillingPOC)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ddlCardAuth)
        Me.Controls.Add(Me.Label8)
        Me.MinimumSize = New System.Drawing.Size(908, 583)
        Me.Name = "ProspectEntry_NewClientInfo"
        Me.Size = New System.Drawing.Size(908, 583)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlSoldBy As HintedComboBox
    Friend WithEvents ddlLeadSource As HintedComboBox
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents txtBmsFee As NumericTextbox
    Friend WithEvents txtHourlyRate As NumericTextbox
    Friend WithEvents txtSetupfee As NumericTextbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMileageSplit As System.Windows.Forms.TextBox
    Friend WithEvents txtMileageFrom As System.Windows.Forms.TextBox
    Friend WithEvents ddlCardAuth As HintedComboBox
    Friend WithEvents dtBillingStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblBmsFee As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblLeadSource As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDerPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDerTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtDerEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtDerName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents validator As Validator
    Friend WithEvents txtMileageProjected As GUI.NumericTextbox
    Friend WithEvents lblDefaults As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBillingPOC As TextBox
    Friend WithEvents lstServiceItems As ServiceItemsList
    Friend WithEvents Label4 As Label
    Friend WithEvents ddlPartnerAgreement As HintedComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ddlBillPeriod As HintedComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents dtMinTermExpire As DateTimePicker
End Class
