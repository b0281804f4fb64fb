<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriverWebAccountEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DriverWebAccountEdit))
        Me.ddlAccount = New GUI.HintedComboBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grpAccountInfo = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.txtLastLogin = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.grpUserInfo = New System.Windows.Forms.GroupBox()
        Me.txtNameFirst = New System.Windows.Forms.TextBox()
        Me.txtNameSuffix = New System.Windows.Forms.TextBox()
        Me.txtNameLast = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtNameMiddle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.reminder = New GUI.Reminder()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New GUI.PermissionButton()
        Me.TabPage1.SuspendLayout()
        Me.grpAccountInfo.SuspendLayout()
        Me.grpUserInfo.SuspendLayout()
        Me.tabs.SuspendLayout()
        CType(Me.reminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ddlAccount
        '
        Me.ddlAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlAccount.FormattingEnabled = True
        Me.ddlAccount.Location = New System.Drawing.Point(71, 12)
        Me.ddlAccount.Name = "ddlAccount"
        Me.ddlAccount.Size = New System.Drawing.Size(327, 21)
        Me.ddlAccount.Strict = True
        Me.ddlAccount.TabIndex = 25
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpAccountInfo)
        Me.TabPage1.Controls.Add(Me.grpUserInfo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(382, 307)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpAccountInfo
        '
        Me.grpAccountInfo.Controls.Add(Me.Label2)
        Me.grpAccountInfo.Controls.Add(Me.txtPassword)
        Me.grpAccountInfo.Controls.Add(Me.lblLogin)
        Me.grpAccountInfo.Controls.Add(Me.txtLastLogin)
        Me.grpAccountInfo.Controls.Add(Me.Label4)
        Me.grpAccountInfo.Controls.Add(Me.Label3)
        Me.grpAccountInfo.Controls.Add(Me.txtId)
        Me.grpAccountInfo.Controls.Add(Me.txtEmail)
        Me.grpAccountInfo.Location = New System.Drawing.Point(6, 6)
        Me.grpAccountInfo.Name = "grpAccountInfo"
        Me.grpAccountInfo.Size = New System.Drawing.Size(338, 131)
        Me.grpAccountInfo.TabIndex = 10
        Me.grpAccountInfo.TabStop = False
        Me.grpAccountInfo.Text = "Account Info"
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
        Me.Label4.Location = New System.Drawing.Point(52, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Email:"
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
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(93, 19)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 1
        '
        'txtEmail
        '
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(93, 45)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(239, 20)
        Me.txtEmail.TabIndex = 2
        '
        'grpUserInfo
        '
        Me.grpUserInfo.Controls.Add(Me.txtNameFirst)
        Me.grpUserInfo.Controls.Add(Me.txtNameSuffix)
        Me.grpUserInfo.Controls.Add(Me.txtNameLast)
        Me.grpUserInfo.Controls.Add(Me.txtPhone)
        Me.grpUserInfo.Controls.Add(Me.txtNameMiddle)
        Me.grpUserInfo.Controls.Add(Me.Label5)
        Me.grpUserInfo.Controls.Add(Me.Label9)
        Me.grpUserInfo.Controls.Add(Me.Label6)
        Me.grpUserInfo.Controls.Add(Me.Label7)
        Me.grpUserInfo.Controls.Add(Me.Label8)
        Me.grpUserInfo.Location = New System.Drawing.Point(6, 143)
        Me.grpUserInfo.Name = "grpUserInfo"
        Me.grpUserInfo.Size = New System.Drawing.Size(338, 152)
        Me.grpUserInfo.TabIndex = 18
        Me.grpUserInfo.TabStop = False
        Me.grpUserInfo.Text = "User Info"
        '
        'txtNameFirst
        '
        Me.txtNameFirst.Location = New System.Drawing.Point(84, 19)
        Me.txtNameFirst.MaxLength = 50
        Me.txtNameFirst.Name = "txtNameFirst"
        Me.txtNameFirst.Size = New System.Drawing.Size(248, 20)
        Me.txtNameFirst.TabIndex = 5
        '
        'txtNameSuffix
        '
        Me.txtNameSuffix.Location = New System.Drawing.Point(83, 97)
        Me.txtNameSuffix.MaxLength = 50
        Me.txtNameSuffix.Name = "txtNameSuffix"
        Me.txtNameSuffix.Size = New System.Drawing.Size(100, 20)
        Me.txtNameSuffix.TabIndex = 8
        '
        'txtNameLast
        '
        Me.txtNameLast.Location = New System.Drawing.Point(83, 71)
        Me.txtNameLast.MaxLength = 50
        Me.txtNameLast.Name = "txtNameLast"
        Me.txtNameLast.Size = New System.Drawing.Size(249, 20)
        Me.txtNameLast.TabIndex = 7
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(83, 123)
        Me.txtPhone.MaxLength = 128
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(249, 20)
        Me.txtPhone.TabIndex = 9
        '
        'txtNameMiddle
        '
        Me.txtNameMiddle.Location = New System.Drawing.Point(83, 45)
        Me.txtNameMiddle.MaxLength = 50
        Me.txtNameMiddle.Name = "txtNameMiddle"
        Me.txtNameMiddle.Size = New System.Drawing.Size(249, 20)
        Me.txtNameMiddle.TabIndex = 6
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Phone:"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Account:"
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.TabPage1)
        Me.tabs.Location = New System.Drawing.Point(12, 39)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(390, 333)
        Me.tabs.TabIndex = 30
        '
        'reminder
        '
        Me.reminder.ContainerControl = Me
        Me.reminder.Icon = CType(resources.GetObject("reminder.Icon"), System.Drawing.Icon)
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(327, 378)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 29
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(246, 378)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 27
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'DriverWebAccountEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 413)
        Me.Controls.Add(Me.ddlAccount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabs)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DriverWebAccountEdit"
        Me.Text = "Driver Web Account Edit"
        Me.TabPage1.ResumeLayout(False)
        Me.grpAccountInfo.ResumeLayout(False)
        Me.grpAccountInfo.PerformLayout()
        Me.grpUserInfo.ResumeLayout(False)
        Me.grpUserInfo.PerformLayout()
        Me.tabs.ResumeLayout(False)
        CType(Me.reminder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlAccount As HintedComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grpAccountInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblLogin As System.Windows.Forms.Label
    Friend WithEvents txtLastLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents grpUserInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents txtNameSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtNameLast As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtNameMiddle As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents reminder As Reminder
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As GUI.PermissionButton
End Class
