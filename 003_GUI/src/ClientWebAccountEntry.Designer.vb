<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientWebAccountEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientWebAccountEntry))
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtNameFirst = New System.Windows.Forms.TextBox()
        Me.txtNameMiddle = New System.Windows.Forms.TextBox()
        Me.txtNameLast = New System.Windows.Forms.TextBox()
        Me.txtNameSuffix = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.grpAccountInfo = New System.Windows.Forms.GroupBox()
        Me.cmbCAMSLogins = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.txtLastLogin = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grpUserInfo = New System.Windows.Forms.GroupBox()
        Me.clbPerms = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnSelectContractMgr = New GUI.PermissionButton()
        Me.btnSelectNone = New GUI.PermissionButton()
        Me.btnSelectAll = New GUI.PermissionButton()
        Me.lstContracts = New System.Windows.Forms.TreeView()
        Me.ddlPrimary = New GUI.HintedComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.gvEditLog = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ddlAccount = New GUI.HintedComboBox()
        Me.btnNew = New GUI.PermissionButton()
        Me.btnDelete = New GUI.PermissionButton()
        Me.btnSave = New GUI.PermissionButton()
        Me.reminder = New GUI.Reminder()
        Me.chkAccessSuspended = New System.Windows.Forms.CheckBox()
        Me.grpAccountInfo.SuspendLayout()
        Me.grpUserInfo.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.gvEditLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsername
        '
        Me.txtUsername.Enabled = False
        Me.txtUsername.Location = New System.Drawing.Point(93, 45)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(239, 20)
        Me.txtUsername.TabIndex = 2
        '
        'txtNameFirst
        '
        Me.txtNameFirst.Location = New System.Drawing.Point(84, 19)
        Me.txtNameFirst.MaxLength = 50
        Me.txtNameFirst.Name = "txtNameFirst"
        Me.txtNameFirst.Size = New System.Drawing.Size(248, 20)
        Me.txtNameFirst.TabIndex = 5
        '
        'txtNameMiddle
        '
        Me.txtNameMiddle.Location = New System.Drawing.Point(83, 45)
        Me.txtNameMiddle.MaxLength = 50
        Me.txtNameMiddle.Name = "txtNameMiddle"
        Me.txtNameMiddle.Size = New System.Drawing.Size(249, 20)
        Me.txtNameMiddle.TabIndex = 6
        '
        'txtNameLast
        '
        Me.txtNameLast.Location = New System.Drawing.Point(83, 71)
        Me.txtNameLast.MaxLength = 50
        Me.txtNameLast.Name = "txtNameLast"
        Me.txtNameLast.Size = New System.Drawing.Size(249, 20)
        Me.txtNameLast.TabIndex = 7
        '
        'txtNameSuffix
        '
        Me.txtNameSuffix.Location = New System.Drawing.Point(83, 97)
        Me.txtNameSuffix.MaxLength = 50
        Me.txtNameSuffix.Name = "txtNameSuffix"
        Me.txtNameSuffix.Size = New System.Drawing.Size(100, 20)
        Me.txtNameSuffix.TabIndex = 8
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(93, 19)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 1
        '
        'grpAccountInfo
        '
        Me.grpAccountInfo.Controls.Add(Me.chkAccessSuspended)
        Me.grpAccountInfo.Controls.Add(Me.cmbCAMSLogins)
        Me.grpAccountInfo.Controls.Add(Me.Label11)
        Me.grpAccountInfo.Controls.Add(Me.Label2)
        Me.grpAccountInfo.Controls.Add(Me.txtPassword)
        Me.grpAccountInfo.Controls.Add(Me.lblLogin)
        Me.grpAccountInfo.Controls.Add(Me.txtLastLogin)
        Me.grpAccountInfo.Controls.Add(Me.Label4)
        Me.grpAccountInfo.Controls.Add(Me.Label3)
        Me.grpAccountInfo.Controls.Add(Me.txtId)
        Me.grpAccountInfo.Controls.Add(Me.txtUsername)
        Me.grpAccountInfo.Location = New System.Drawing.Point(6, 6)
        Me.grpAccountInfo.Name = "grpAccountInfo"
        Me.grpAccountInfo.Size = New System.Drawing.Size(338, 181)
        Me.grpAccountInfo.TabIndex = 10
        Me.grpAccountInfo.TabStop = False
        Me.grpAccountInfo.Text = "Account Info"
        '
        'cmbCAMSLogins
        '
        Me.cmbCAMSLogins.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCAMSLogins.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCAMSLogins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCAMSLogins.FormattingEnabled = True
        Me.cmbCAMSLogins.Location = New System.Drawing.Point(93, 135)
        Me.cmbCAMSLogins.Name = "cmbCAMSLogins"
        Me.cmbCAMSLogins.Size = New System.Drawing.Size(239, 21)
        Me.cmbCAMSLogins.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 138)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "CAMS Account:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "New Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(93, 71)
        Me.txtPassword.MaxLength = 70
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(239, 20)
        Me.txtPassword.TabIndex = 3
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.Location = New System.Drawing.Point(28, 100)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(59, 13)
        Me.lblLogin.TabIndex = 19
        Me.lblLogin.Text = "Last Login:"
        '
        'txtLastLogin
        '
        Me.txtLastLogin.Enabled = False
        Me.txtLastLogin.Location = New System.Drawing.Point(93, 97)
        Me.txtLastLogin.Name = "txtLastLogin"
        Me.txtLastLogin.Size = New System.Drawing.Size(239, 20)
        Me.txtLastLogin.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Username:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Account ID:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "First Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Last Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Middle Name:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(41, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Suffix:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Email:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(83, 123)
        Me.txtEmail.MaxLength = 128
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(249, 20)
        Me.txtEmail.TabIndex = 9
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(327, 425)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 22
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'grpUserInfo
        '
        Me.grpUserInfo.Controls.Add(Me.txtNameFirst)
        Me.grpUserInfo.Controls.Add(Me.txtNameSuffix)
        Me.grpUserInfo.Controls.Add(Me.txtNameLast)
        Me.grpUserInfo.Controls.Add(Me.txtEmail)
        Me.grpUserInfo.Controls.Add(Me.txtNameMiddle)
        Me.grpUserInfo.Controls.Add(Me.Label5)
        Me.grpUserInfo.Controls.Add(Me.Label9)
        Me.grpUserInfo.Controls.Add(Me.Label6)
        Me.grpUserInfo.Controls.Add(Me.Label7)
        Me.grpUserInfo.Controls.Add(Me.Label8)
        Me.grpUserInfo.Location = New System.Drawing.Point(6, 193)
        Me.grpUserInfo.Name = "grpUserInfo"
        Me.grpUserInfo.Size = New System.Drawing.Size(338, 149)
        Me.grpUserInfo.TabIndex = 18
        Me.grpUserInfo.TabStop = False
        Me.grpUserInfo.Text = "User Info"
        '
        'clbPerms
        '
        Me.clbPerms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.clbPerms.FormattingEnabled = True
        Me.clbPerms.IntegralHeight = False
        Me.clbPerms.Location = New System.Drawing.Point(6, 6)
        Me.clbPerms.Name = "clbPerms"
        Me.clbPerms.Size = New System.Drawing.Size(338, 336)
        Me.clbPerms.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Account:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnSelectContractMgr)
        Me.TabPage3.Controls.Add(Me.btnSelectNone)
        Me.TabPage3.Controls.Add(Me.btnSelectAll)
        Me.TabPage3.Controls.Add(Me.lstContracts)
        Me.TabPage3.Controls.Add(Me.ddlPrimary)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(382, 348)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Contracts"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnSelectContractMgr
        '
        Me.btnSelectContractMgr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectContractMgr.HasPermission = True
        Me.btnSelectContractMgr.Location = New System.Drawing.Point(188, 313)
        Me.btnSelectContractMgr.Name = "btnSelectContractMgr"
        Me.btnSelectContractMgr.Size = New System.Drawing.Size(117, 23)
        Me.btnSelectContractMgr.TabIndex = 22
        Me.btnSelectContractMgr.Text = "Select Contract Mgr"
        Me.btnSelectContractMgr.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectNone.HasPermission = True
        Me.btnSelectNone.Location = New System.Drawing.Point(97, 313)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(85, 23)
        Me.btnSelectNone.TabIndex = 21
        Me.btnSelectNone.Text = "Select None"
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.HasPermission = True
        Me.btnSelectAll.Location = New System.Drawing.Point(6, 313)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(85, 23)
        Me.btnSelectAll.TabIndex = 20
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'lstContracts
        '
        Me.lstContracts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstContracts.CheckBoxes = True
        Me.lstContracts.Location = New System.Drawing.Point(6, 33)
        Me.lstContracts.Name = "lstContracts"
        Me.lstContracts.ShowPlusMinus = False
        Me.lstContracts.ShowRootLines = False
        Me.lstContracts.Size = New System.Drawing.Size(370, 274)
        Me.lstContracts.TabIndex = 3
        '
        'ddlPrimary
        '
        Me.ddlPrimary.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlPrimary.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlPrimary.FormattingEnabled = True
        Me.ddlPrimary.Location = New System.Drawing.Point(56, 6)
        Me.ddlPrimary.Name = "ddlPrimary"
        Me.ddlPrimary.Size = New System.Drawing.Size(288, 21)
        Me.ddlPrimary.Strict = True
        Me.ddlPrimary.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Primary:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.clbPerms)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(382, 348)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Permissions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpAccountInfo)
        Me.TabPage1.Controls.Add(Me.grpUserInfo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(382, 348)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.TabPage1)
        Me.tabs.Controls.Add(Me.TabPage2)
        Me.tabs.Controls.Add(Me.TabPage3)
        Me.tabs.Controls.Add(Me.TabPage4)
        Me.tabs.Location = New System.Drawing.Point(12, 39)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(390, 374)
        Me.tabs.TabIndex = 23
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.gvEditLog)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(382, 348)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Edit Log"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'gvEditLog
        '
        Me.gvEditLog.AllowUserToAddRows = False
        Me.gvEditLog.AllowUserToDeleteRows = False
        Me.gvEditLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvEditLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvEditLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.gvEditLog.Location = New System.Drawing.Point(6, 6)
        Me.gvEditLog.Name = "gvEditLog"
        Me.gvEditLog.ReadOnly = True
        Me.gvEditLog.Size = New System.Drawing.Size(370, 336)
        Me.gvEditLog.TabIndex = 1
        '
        'Column2
        '
        Me.Column2.HeaderText = "Fieldname"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Old Value"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "New Value"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Edit Date/By"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'ddlAccount
        '
        Me.ddlAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlAccount.FormattingEnabled = True
        Me.ddlAccount.Location = New System.Drawing.Point(71, 12)
        Me.ddlAccount.Name = "ddlAccount"
        Me.ddlAccount.Size = New System.Drawing.Size(248, 21)
        Me.ddlAccount.Strict = True
        Me.ddlAccount.TabIndex = 0
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Enabled = False
        Me.btnNew.HasPermission = True
        Me.btnNew.Location = New System.Drawing.Point(84, 425)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 19
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.HasPermission = True
        Me.btnDelete.Location = New System.Drawing.Point(246, 425)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 21
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(165, 425)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'reminder
        '
        Me.reminder.ContainerControl = Me
        Me.reminder.Icon = CType(resources.GetObject("reminder.Icon"), System.Drawing.Icon)
        '
        'chkAccessSuspended
        '
        Me.chkAccessSuspended.AutoSize = True
        Me.chkAccessSuspended.Location = New System.Drawing.Point(214, 21)
        Me.chkAccessSuspended.Name = "chkAccessSuspended"
        Me.chkAccessSuspended.Size = New System.Drawing.Size(118, 17)
        Me.chkAccessSuspended.TabIndex = 24
        Me.chkAccessSuspended.Text = "Access Suspended"
        Me.chkAccessSuspended.UseVisualStyleBackColor = True
        '
        'ClientWebAccountEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(414, 460)
        Me.Controls.Add(Me.ddlAccount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabs)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(398, 414)
        Me.Name = "ClientWebAccountEntry"
        Me.Text = "Client Web Account Entry"
        Me.grpAccountInfo.ResumeLayout(false)
        Me.grpAccountInfo.PerformLayout
        Me.grpUserInfo.ResumeLayout(false)
        Me.grpUserInfo.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.tabs.ResumeLayout(false)
        Me.TabPage4.ResumeLayout(false)
        CType(Me.gvEditLog,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.reminder,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents txtNameMiddle As System.Windows.Forms.TextBox
    Friend WithEvents txtNameLast As System.Windows.Forms.TextBox
    Friend WithEvents txtNameSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents grpAccountInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As GUI.PermissionButton
    Friend WithEvents btnDelete As GUI.PermissionButton
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpUserInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnNew As GUI.PermissionButton
    Friend WithEvents clbPerms As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblLogin As System.Windows.Forms.Label
    Friend WithEvents txtLastLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddlAccount As GUI.HintedComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents gvEditLog As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents reminder As Reminder
    Friend WithEvents ddlPrimary As HintedComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lstContracts As TreeView
    Friend WithEvents btnSelectNone As PermissionButton
    Friend WithEvents btnSelectAll As PermissionButton
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbCAMSLogins As ComboBox
    Friend WithEvents btnSelectContractMgr As PermissionButton
    Friend WithEvents chkAccessSuspended As CheckBox
End Class
