<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutomationServerSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Label16 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutomationServerSettings))
        Me.gvAlerts = New System.Windows.Forms.DataGridView()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.chkEmailSpecialists = New System.Windows.Forms.CheckBox()
        Me.chkEmailClient = New System.Windows.Forms.CheckBox()
        Me.chkEmailDriver = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkAutoCreateIssue = New System.Windows.Forms.CheckBox()
        Me.chkAutoCloseIssue = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEmailFooter = New System.Windows.Forms.TextBox()
        Me.txtEmailPassword = New System.Windows.Forms.TextBox()
        Me.txtEmailUser = New System.Windows.Forms.TextBox()
        Me.chkEmailSSL = New System.Windows.Forms.CheckBox()
        Me.txtEmailServer = New System.Windows.Forms.TextBox()
        Me.txtEmailFrom = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSaveAutoIssueDueDays = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtEmailSubject = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtEmailBody = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ddlSelect = New GUI.HintedComboBox()
        Me.txtAutoIssueDueDays = New GUI.NumericTextbox()
        Me.ddlAutoIssueDueDays = New GUI.HintedComboBox()
        Me.txtEmailPort = New GUI.NumericTextbox()
        Me.txtDelay = New GUI.NumericTextbox()
        Me.ddlPriority = New GUI.HintedComboBox()
        Me.txtCreateDaysInAdvance = New GUI.NumericTextbox()
        Me.txtEmailDaysInAdvance = New GUI.NumericTextbox()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmailSpecialist = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colEmailClient = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colEmailDriver = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colEmailDaysInAdvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCreateIssue = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colIssueDaysInAdvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIssuePriority = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAutoCloseIssue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmailSubject = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmailBody = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastEditedBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastEditedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Label16 = New System.Windows.Forms.Label()
        CType(Me.gvAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(68, 22)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(30, 13)
        Label16.TabIndex = 399
        Label16.Text = "Item:"
        '
        'gvAlerts
        '
        Me.gvAlerts.AllowUserToAddRows = False
        Me.gvAlerts.AllowUserToDeleteRows = False
        Me.gvAlerts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvAlerts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAlerts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colCategory, Me.colItem, Me.colEmailSpecialist, Me.colEmailClient, Me.colEmailDriver, Me.colEmailDaysInAdvance, Me.colCreateIssue, Me.colIssueDaysInAdvance, Me.colIssuePriority, Me.colAutoCloseIssue, Me.colEmailSubject, Me.colEmailBody, Me.colNotes, Me.colLastEditedBy, Me.colLastEditedDate})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvAlerts.DefaultCellStyle = DataGridViewCellStyle2
        Me.gvAlerts.Location = New System.Drawing.Point(12, 39)
        Me.gvAlerts.Name = "gvAlerts"
        Me.gvAlerts.ReadOnly = True
        Me.gvAlerts.Size = New System.Drawing.Size(1494, 283)
        Me.gvAlerts.TabIndex = 0
        '
        'txtId
        '
        Me.txtId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtId.Location = New System.Drawing.Point(99, 328)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 1
        '
        'txtCategory
        '
        Me.txtCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCategory.Enabled = False
        Me.txtCategory.Location = New System.Drawing.Point(99, 354)
        Me.txtCategory.MaxLength = 50
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(248, 20)
        Me.txtCategory.TabIndex = 2
        '
        'txtItem
        '
        Me.txtItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtItem.Enabled = False
        Me.txtItem.Location = New System.Drawing.Point(99, 380)
        Me.txtItem.MaxLength = 250
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(248, 20)
        Me.txtItem.TabIndex = 3
        '
        'chkEmailSpecialists
        '
        Me.chkEmailSpecialists.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkEmailSpecialists.AutoSize = True
        Me.chkEmailSpecialists.Location = New System.Drawing.Point(938, 355)
        Me.chkEmailSpecialists.Name = "chkEmailSpecialists"
        Me.chkEmailSpecialists.Size = New System.Drawing.Size(147, 17)
        Me.chkEmailSpecialists.TabIndex = 6
        Me.chkEmailSpecialists.Text = "Email Contract Specialists"
        Me.chkEmailSpecialists.UseVisualStyleBackColor = True
        '
        'chkEmailClient
        '
        Me.chkEmailClient.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkEmailClient.AutoSize = True
        Me.chkEmailClient.Location = New System.Drawing.Point(938, 378)
        Me.chkEmailClient.Name = "chkEmailClient"
        Me.chkEmailClient.Size = New System.Drawing.Size(80, 17)
        Me.chkEmailClient.TabIndex = 7
        Me.chkEmailClient.Text = "Email Client"
        Me.chkEmailClient.UseVisualStyleBackColor = True
        '
        'chkEmailDriver
        '
        Me.chkEmailDriver.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkEmailDriver.AutoSize = True
        Me.chkEmailDriver.Location = New System.Drawing.Point(938, 401)
        Me.chkEmailDriver.Name = "chkEmailDriver"
        Me.chkEmailDriver.Size = New System.Drawing.Size(82, 17)
        Me.chkEmailDriver.TabIndex = 8
        Me.chkEmailDriver.Text = "Email Driver"
        Me.chkEmailDriver.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 332)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "ID:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 357)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Category:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 383)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Item:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(935, 333)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Email Days In Advance:"
        '
        'chkAutoCreateIssue
        '
        Me.chkAutoCreateIssue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoCreateIssue.AutoSize = True
        Me.chkAutoCreateIssue.Location = New System.Drawing.Point(1216, 330)
        Me.chkAutoCreateIssue.Name = "chkAutoCreateIssue"
        Me.chkAutoCreateIssue.Size = New System.Drawing.Size(110, 17)
        Me.chkAutoCreateIssue.TabIndex = 14
        Me.chkAutoCreateIssue.Text = "Auto Create Issue"
        Me.chkAutoCreateIssue.UseVisualStyleBackColor = True
        '
        'chkAutoCloseIssue
        '
        Me.chkAutoCloseIssue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoCloseIssue.AutoSize = True
        Me.chkAutoCloseIssue.Location = New System.Drawing.Point(1216, 406)
        Me.chkAutoCloseIssue.Name = "chkAutoCloseIssue"
        Me.chkAutoCloseIssue.Size = New System.Drawing.Size(105, 17)
        Me.chkAutoCloseIssue.TabIndex = 17
        Me.chkAutoCloseIssue.Text = "Auto Close Issue"
        Me.chkAutoCloseIssue.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1219, 356)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Days In Advance:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1242, 382)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Issue Priority:"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(99, 458)
        Me.txtNotes.MaxLength = 500
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(819, 20)
        Me.txtNotes.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(55, 461)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Notes:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtEmailFooter)
        Me.GroupBox1.Controls.Add(Me.txtEmailPassword)
        Me.GroupBox1.Controls.Add(Me.txtEmailUser)
        Me.GroupBox1.Controls.Add(Me.chkEmailSSL)
        Me.GroupBox1.Controls.Add(Me.txtEmailPort)
        Me.GroupBox1.Controls.Add(Me.txtEmailServer)
        Me.GroupBox1.Controls.Add(Me.txtEmailFrom)
        Me.GroupBox1.Controls.Add(Me.txtDelay)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 505)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(790, 234)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Automation Server Configuration"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(45, 157)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Email Footer:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(29, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Email Password:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(53, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Email User:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(529, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 32)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "When these settings are changed, you must restart the automation server for the c" & _
    "hanges to take effect."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(225, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "(minutes)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Email Server:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(52, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Email From:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Delay Between Polls:"
        '
        'txtEmailFooter
        '
        Me.txtEmailFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailFooter.Location = New System.Drawing.Point(119, 154)
        Me.txtEmailFooter.MaxLength = 1000
        Me.txtEmailFooter.Multiline = True
        Me.txtEmailFooter.Name = "txtEmailFooter"
        Me.txtEmailFooter.Size = New System.Drawing.Size(665, 74)
        Me.txtEmailFooter.TabIndex = 7
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.Location = New System.Drawing.Point(119, 127)
        Me.txtEmailPassword.MaxLength = 250
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.Size = New System.Drawing.Size(248, 20)
        Me.txtEmailPassword.TabIndex = 6
        '
        'txtEmailUser
        '
        Me.txtEmailUser.Location = New System.Drawing.Point(119, 100)
        Me.txtEmailUser.MaxLength = 250
        Me.txtEmailUser.Name = "txtEmailUser"
        Me.txtEmailUser.Size = New System.Drawing.Size(248, 20)
        Me.txtEmailUser.TabIndex = 5
        '
        'chkEmailSSL
        '
        Me.chkEmailSSL.AutoSize = True
        Me.chkEmailSSL.Location = New System.Drawing.Point(479, 75)
        Me.chkEmailSSL.Name = "chkEmailSSL"
        Me.chkEmailSSL.Size = New System.Drawing.Size(164, 17)
        Me.chkEmailSSL.TabIndex = 4
        Me.chkEmailSSL.Text = "Use SSL (for example, GMail)"
        Me.chkEmailSSL.UseVisualStyleBackColor = True
        '
        'txtEmailServer
        '
        Me.txtEmailServer.Location = New System.Drawing.Point(119, 73)
        Me.txtEmailServer.MaxLength = 250
        Me.txtEmailServer.Name = "txtEmailServer"
        Me.txtEmailServer.Size = New System.Drawing.Size(248, 20)
        Me.txtEmailServer.TabIndex = 2
        '
        'txtEmailFrom
        '
        Me.txtEmailFrom.Location = New System.Drawing.Point(119, 46)
        Me.txtEmailFrom.MaxLength = 250
        Me.txtEmailFrom.Name = "txtEmailFrom"
        Me.txtEmailFrom.Size = New System.Drawing.Size(248, 20)
        Me.txtEmailFrom.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(1350, 751)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(1431, 751)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 24
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnSaveAutoIssueDueDays)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtAutoIssueDueDays)
        Me.GroupBox2.Controls.Add(Me.ddlAutoIssueDueDays)
        Me.GroupBox2.Controls.Add(Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(811, 505)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(689, 234)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Auto Issue Due Days"
        '
        'btnSaveAutoIssueDueDays
        '
        Me.btnSaveAutoIssueDueDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAutoIssueDueDays.Location = New System.Drawing.Point(104, 93)
        Me.btnSaveAutoIssueDueDays.Name = "btnSaveAutoIssueDueDays"
        Me.btnSaveAutoIssueDueDays.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveAutoIssueDueDays.TabIndex = 402
        Me.btnSaveAutoIssueDueDays.Text = "Save"
        Me.btnSaveAutoIssueDueDays.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(41, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 401
        Me.Label17.Text = "Due Days:"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(19, 409)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 13)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Email Subject:"
        '
        'txtEmailSubject
        '
        Me.txtEmailSubject.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEmailSubject.Location = New System.Drawing.Point(99, 406)
        Me.txtEmailSubject.MaxLength = 250
        Me.txtEmailSubject.Name = "txtEmailSubject"
        Me.txtEmailSubject.Size = New System.Drawing.Size(819, 20)
        Me.txtEmailSubject.TabIndex = 26
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(34, 435)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "Email Body"
        '
        'txtEmailBody
        '
        Me.txtEmailBody.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEmailBody.Location = New System.Drawing.Point(99, 432)
        Me.txtEmailBody.MaxLength = 250
        Me.txtEmailBody.Name = "txtEmailBody"
        Me.txtEmailBody.Size = New System.Drawing.Size(819, 20)
        Me.txtEmailBody.TabIndex = 28
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 178
        Me.Label20.Text = "Contract:"
        '
        'ddlSelect
        '
        Me.ddlSelect.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSelect.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSelect.FormattingEnabled = True
        Me.ddlSelect.Location = New System.Drawing.Point(68, 12)
        Me.ddlSelect.Name = "ddlSelect"
        Me.ddlSelect.Size = New System.Drawing.Size(524, 21)
        Me.ddlSelect.Strict = True
        Me.ddlSelect.TabIndex = 177
        '
        'txtAutoIssueDueDays
        '
        Me.txtAutoIssueDueDays.allowDecimals = False
        Me.txtAutoIssueDueDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoIssueDueDays.Location = New System.Drawing.Point(104, 49)
        Me.txtAutoIssueDueDays.Name = "txtAutoIssueDueDays"
        Me.txtAutoIssueDueDays.paddedLength = 0
        Me.txtAutoIssueDueDays.Size = New System.Drawing.Size(100, 20)
        Me.txtAutoIssueDueDays.TabIndex = 400
        '
        'ddlAutoIssueDueDays
        '
        Me.ddlAutoIssueDueDays.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlAutoIssueDueDays.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlAutoIssueDueDays.FormattingEnabled = True
        Me.ddlAutoIssueDueDays.Location = New System.Drawing.Point(104, 19)
        Me.ddlAutoIssueDueDays.Name = "ddlAutoIssueDueDays"
        Me.ddlAutoIssueDueDays.Size = New System.Drawing.Size(579, 21)
        Me.ddlAutoIssueDueDays.Strict = True
        Me.ddlAutoIssueDueDays.TabIndex = 398
        '
        'txtEmailPort
        '
        Me.txtEmailPort.allowDecimals = False
        Me.txtEmailPort.Location = New System.Drawing.Point(373, 73)
        Me.txtEmailPort.MaxLength = 50
        Me.txtEmailPort.Name = "txtEmailPort"
        Me.txtEmailPort.paddedLength = 0
        Me.txtEmailPort.Size = New System.Drawing.Size(100, 20)
        Me.txtEmailPort.TabIndex = 3
        '
        'txtDelay
        '
        Me.txtDelay.allowDecimals = False
        Me.txtDelay.Location = New System.Drawing.Point(119, 19)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.paddedLength = 0
        Me.txtDelay.Size = New System.Drawing.Size(100, 20)
        Me.txtDelay.TabIndex = 0
        '
        'ddlPriority
        '
        Me.ddlPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlPriority.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlPriority.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlPriority.FormattingEnabled = True
        Me.ddlPriority.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.ddlPriority.Location = New System.Drawing.Point(1317, 379)
        Me.ddlPriority.Name = "ddlPriority"
        Me.ddlPriority.Size = New System.Drawing.Size(121, 21)
        Me.ddlPriority.Strict = True
        Me.ddlPriority.TabIndex = 16
        '
        'txtCreateDaysInAdvance
        '
        Me.txtCreateDaysInAdvance.allowDecimals = False
        Me.txtCreateDaysInAdvance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCreateDaysInAdvance.Location = New System.Drawing.Point(1317, 353)
        Me.txtCreateDaysInAdvance.Name = "txtCreateDaysInAdvance"
        Me.txtCreateDaysInAdvance.paddedLength = 0
        Me.txtCreateDaysInAdvance.Size = New System.Drawing.Size(100, 20)
        Me.txtCreateDaysInAdvance.TabIndex = 15
        '
        'txtEmailDaysInAdvance
        '
        Me.txtEmailDaysInAdvance.allowDecimals = False
        Me.txtEmailDaysInAdvance.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtEmailDaysInAdvance.Location = New System.Drawing.Point(1061, 329)
        Me.txtEmailDaysInAdvance.Name = "txtEmailDaysInAdvance"
        Me.txtEmailDaysInAdvance.paddedLength = 0
        Me.txtEmailDaysInAdvance.Size = New System.Drawing.Size(100, 20)
        Me.txtEmailDaysInAdvance.TabIndex = 4
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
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
        'colEmailSpecialist
        '
        Me.colEmailSpecialist.HeaderText = "Email Contract Specialist"
        Me.colEmailSpecialist.Name = "colEmailSpecialist"
        Me.colEmailSpecialist.ReadOnly = True
        Me.colEmailSpecialist.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEmailSpecialist.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colEmailClient
        '
        Me.colEmailClient.HeaderText = "Email Client"
        Me.colEmailClient.Name = "colEmailClient"
        Me.colEmailClient.ReadOnly = True
        Me.colEmailClient.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEmailClient.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colEmailDriver
        '
        Me.colEmailDriver.HeaderText = "Email Driver"
        Me.colEmailDriver.Name = "colEmailDriver"
        Me.colEmailDriver.ReadOnly = True
        Me.colEmailDriver.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEmailDriver.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colEmailDaysInAdvance
        '
        Me.colEmailDaysInAdvance.HeaderText = "Email Days In Advance"
        Me.colEmailDaysInAdvance.Name = "colEmailDaysInAdvance"
        Me.colEmailDaysInAdvance.ReadOnly = True
        '
        'colCreateIssue
        '
        Me.colCreateIssue.HeaderText = "Create Issue"
        Me.colCreateIssue.Name = "colCreateIssue"
        Me.colCreateIssue.ReadOnly = True
        Me.colCreateIssue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCreateIssue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colIssueDaysInAdvance
        '
        Me.colIssueDaysInAdvance.HeaderText = "Create Issue Days In Advance"
        Me.colIssueDaysInAdvance.Name = "colIssueDaysInAdvance"
        Me.colIssueDaysInAdvance.ReadOnly = True
        '
        'colIssuePriority
        '
        Me.colIssuePriority.HeaderText = "Issue Priority"
        Me.colIssuePriority.Name = "colIssuePriority"
        Me.colIssuePriority.ReadOnly = True
        '
        'colAutoCloseIssue
        '
        Me.colAutoCloseIssue.HeaderText = "Auto Close Issue"
        Me.colAutoCloseIssue.Name = "colAutoCloseIssue"
        Me.colAutoCloseIssue.ReadOnly = True
        '
        'colEmailSubject
        '
        Me.colEmailSubject.HeaderText = "Email Subject"
        Me.colEmailSubject.Name = "colEmailSubject"
        Me.colEmailSubject.ReadOnly = True
        '
        'colEmailBody
        '
        Me.colEmailBody.HeaderText = "Email Body"
        Me.colEmailBody.Name = "colEmailBody"
        Me.colEmailBody.ReadOnly = True
        '
        'colNotes
        '
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        Me.colNotes.ReadOnly = True
        '
        'colLastEditedBy
        '
        Me.colLastEditedBy.HeaderText = "Last Edited By"
        Me.colLastEditedBy.Name = "colLastEditedBy"
        Me.colLastEditedBy.ReadOnly = True
        '
        'colLastEditedDate
        '
        Me.colLastEditedDate.HeaderText = "Last Edited Date"
        Me.colLastEditedDate.Name = "colLastEditedDate"
        Me.colLastEditedDate.ReadOnly = True
        '
        'AutomationServerSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1518, 786)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.ddlSelect)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtEmailBody)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtEmailSubject)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkAutoCloseIssue)
        Me.Controls.Add(Me.ddlPriority)
        Me.Controls.Add(Me.txtCreateDaysInAdvance)
        Me.Controls.Add(Me.chkAutoCreateIssue)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkEmailDriver)
        Me.Controls.Add(Me.chkEmailClient)
        Me.Controls.Add(Me.chkEmailSpecialists)
        Me.Controls.Add(Me.txtEmailDaysInAdvance)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.gvAlerts)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(830, 645)
        Me.Name = "AutomationServerSettings"
        Me.Text = "Automation Server Settings"
        CType(Me.gvAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gvAlerts As System.Windows.Forms.DataGridView
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailDaysInAdvance As NumericTextbox
    Friend WithEvents chkEmailSpecialists As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailClient As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailDriver As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAutoCreateIssue As System.Windows.Forms.CheckBox
    Friend WithEvents txtCreateDaysInAdvance As NumericTextbox
    Friend WithEvents ddlPriority As HintedComboBox
    Friend WithEvents chkAutoCloseIssue As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEmailFooter As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailUser As System.Windows.Forms.TextBox
    Friend WithEvents chkEmailSSL As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmailPort As NumericTextbox
    Friend WithEvents txtEmailServer As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtDelay As NumericTextbox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveAutoIssueDueDays As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents txtAutoIssueDueDays As NumericTextbox
    Friend WithEvents ddlAutoIssueDueDays As HintedComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtEmailSubject As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtEmailBody As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents ddlSelect As HintedComboBox
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colCategory As DataGridViewTextBoxColumn
    Friend WithEvents colItem As DataGridViewTextBoxColumn
    Friend WithEvents colEmailSpecialist As DataGridViewCheckBoxColumn
    Friend WithEvents colEmailClient As DataGridViewCheckBoxColumn
    Friend WithEvents colEmailDriver As DataGridViewCheckBoxColumn
    Friend WithEvents colEmailDaysInAdvance As DataGridViewTextBoxColumn
    Friend WithEvents colCreateIssue As DataGridViewCheckBoxColumn
    Friend WithEvents colIssueDaysInAdvance As DataGridViewTextBoxColumn
    Friend WithEvents colIssuePriority As DataGridViewTextBoxColumn
    Friend WithEvents colAutoCloseIssue As DataGridViewTextBoxColumn
    Friend WithEvents colEmailSubject As DataGridViewTextBoxColumn
    Friend WithEvents colEmailBody As DataGridViewTextBoxColumn
    Friend WithEvents colNotes As DataGridViewTextBoxColumn
    Friend WithEvents colLastEditedBy As DataGridViewTextBoxColumn
    Friend WithEvents colLastEditedDate As DataGridViewTextBoxColumn
End Class
