<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanySettings_OBDAVIO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompanySettings_OBDAVIO))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCompanyInfo = New System.Windows.Forms.TabPage()
        Me.btnSaveSettings = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDownloadsFolder = New System.Windows.Forms.TextBox()
        Me.tabSettings = New System.Windows.Forms.TabPage()
        Me.tabLogo = New System.Windows.Forms.TabPage()
        Me.tabSafetyScores = New System.Windows.Forms.TabPage()
        Me.tabEmails = New System.Windows.Forms.TabPage()
        Me.tabDriverApp = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtApplicationInstructions = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tabContents_CompanyInfo = New GUI.CompanySettings_CompanyInfo()
        Me.tabContents_Settings = New GUI.CompanySettings_Settings()
        Me.tabContents_Logo = New GUI.CompanySettings_Logo()
        Me.tabContents_SafetyScoreSetup = New GUI.CompanySettings_SafetyScoreSetup()
        Me.tabContents_Emails = New GUI.CompanySettings_Emails()
        Me.validator = New GUI.Validator()
        Me.TabControl1.SuspendLayout()
        Me.tabCompanyInfo.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabLogo.SuspendLayout()
        Me.tabSafetyScores.SuspendLayout()
        Me.tabEmails.SuspendLayout()
        Me.tabDriverApp.SuspendLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabCompanyInfo)
        Me.TabControl1.Controls.Add(Me.tabSettings)
        Me.TabControl1.Controls.Add(Me.tabLogo)
        Me.TabControl1.Controls.Add(Me.tabSafetyScores)
        Me.TabControl1.Controls.Add(Me.tabEmails)
        Me.TabControl1.Controls.Add(Me.tabDriverApp)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(699, 316)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1083, 408)
        Me.TabControl1.TabIndex = 0
        '
        'tabCompanyInfo
        '
        Me.tabCompanyInfo.Controls.Add(Me.Button1)
        Me.tabCompanyInfo.Controls.Add(Me.btnSaveSettings)
        Me.tabCompanyInfo.Controls.Add(Me.Label1)
        Me.tabCompanyInfo.Controls.Add(Me.txtDownloadsFolder)
        Me.tabCompanyInfo.Controls.Add(Me.tabContents_CompanyInfo)
        Me.tabCompanyInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabCompanyInfo.Name = "tabCompanyInfo"
        Me.tabCompanyInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCompanyInfo.Size = New System.Drawing.Size(1075, 382)
        Me.tabCompanyInfo.TabIndex = 0
        Me.tabCompanyInfo.Text = "Company Info"
        Me.tabCompanyInfo.UseVisualStyleBackColor = True
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Location = New System.Drawing.Point(518, 202)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(70, 24)
        Me.btnSaveSettings.TabIndex = 4
        Me.btnSaveSettings.Text = "Save"
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Downloads Folder:"
        '
        'txtDownloadsFolder
        '
        Me.txtDownloadsFolder.Location = New System.Drawing.Point(115, 205)
        Me.txtDownloadsFolder.Name = "txtDownloadsFolder"
        Me.txtDownloadsFolder.Size = New System.Drawing.Size(397, 20)
        Me.txtDownloadsFolder.TabIndex = 2
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.tabContents_Settings)
        Me.tabSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettings.Size = New System.Drawing.Size(1075, 382)
        Me.tabSettings.TabIndex = 1
        Me.tabSettings.Text = "Settings"
        Me.tabSettings.UseVisualStyleBackColor = True
        '
        'tabLogo
        '
        Me.tabLogo.Controls.Add(Me.tabContents_Logo)
        Me.tabLogo.Location = New System.Drawing.Point(4, 22)
        Me.tabLogo.Name = "tabLogo"
        Me.tabLogo.Size = New System.Drawing.Size(1075, 382)
        Me.tabLogo.TabIndex = 2
        Me.tabLogo.Text = "Logo"
        Me.tabLogo.UseVisualStyleBackColor = True
        '
        'tabSafetyScores
        '
        Me.tabSafetyScores.Controls.Add(Me.tabContents_SafetyScoreSetup)
        Me.tabSafetyScores.Location = New System.Drawing.Point(4, 22)
        Me.tabSafetyScores.Name = "tabSafetyScores"
        Me.tabSafetyScores.Size = New System.Drawing.Size(1075, 382)
        Me.tabSafetyScores.TabIndex = 3
        Me.tabSafetyScores.Text = "Safety Score Setup"
        Me.tabSafetyScores.UseVisualStyleBackColor = True
        '
        'tabEmails
        '
        Me.tabEmails.Controls.Add(Me.tabContents_Emails)
        Me.tabEmails.Location = New System.Drawing.Point(4, 22)
        Me.tabEmails.Name = "tabEmails"
        Me.tabEmails.Size = New System.Drawing.Size(1075, 382)
        Me.tabEmails.TabIndex = 4
        Me.tabEmails.Text = "Emails"
        Me.tabEmails.UseVisualStyleBackColor = True
        '
        'tabDriverApp
        '
        Me.tabDriverApp.Controls.Add(Me.Label2)
        Me.tabDriverApp.Controls.Add(Me.txtApplicationInstructions)
        Me.tabDriverApp.Location = New System.Drawing.Point(4, 22)
        Me.tabDriverApp.Name = "tabDriverApp"
        Me.tabDriverApp.Size = New System.Drawing.Size(1075, 382)
        Me.tabDriverApp.TabIndex = 5
        Me.tabDriverApp.Text = "Driver app"
        Me.tabDriverApp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 411
        Me.Label2.Text = "Application Instructions"
        '
        'txtApplicationInstructions
        '
        Me.txtApplicationInstructions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApplicationInstructions.Location = New System.Drawing.Point(16, 29)
        Me.txtApplicationInstructions.MaxLength = 3000
        Me.txtApplicationInstructions.Multiline = True
        Me.txtApplicationInstructions.Name = "txtApplicationInstructions"
        Me.txtApplicationInstructions.Size = New System.Drawing.Size(511, 245)
        Me.txtApplicationInstructions.TabIndex = 412
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(914, 426)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(1020, 426)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(872, 202)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 97)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "upload postive test pdf"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'tabContents_CompanyInfo
        '
        Me.tabContents_CompanyInfo.Location = New System.Drawing.Point(3, 3)
        Me.tabContents_CompanyInfo.Name = "tabContents_CompanyInfo"
        Me.tabContents_CompanyInfo.onValidation = Nothing
        Me.tabContents_CompanyInfo.Size = New System.Drawing.Size(658, 135)
        Me.tabContents_CompanyInfo.TabIndex = 1
        '
        'tabContents_Settings
        '
        Me.tabContents_Settings.Location = New System.Drawing.Point(3, 3)
        Me.tabContents_Settings.Name = "tabContents_Settings"
        Me.tabContents_Settings.Size = New System.Drawing.Size(695, 80)
        Me.tabContents_Settings.TabIndex = 1
        '
        'tabContents_Logo
        '
        Me.tabContents_Logo.Location = New System.Drawing.Point(3, 3)
        Me.tabContents_Logo.Name = "tabContents_Logo"
        Me.tabContents_Logo.Size = New System.Drawing.Size(404, 135)
        Me.tabContents_Logo.TabIndex = 1
        '
        'tabContents_SafetyScoreSetup
        '
        Me.tabContents_SafetyScoreSetup.Location = New System.Drawing.Point(3, 3)
        Me.tabContents_SafetyScoreSetup.Name = "tabContents_SafetyScoreSetup"
        Me.tabContents_SafetyScoreSetup.Size = New System.Drawing.Size(636, 376)
        Me.tabContents_SafetyScoreSetup.TabIndex = 1
        '
        'tabContents_Emails
        '
        Me.tabContents_Emails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabContents_Emails.Location = New System.Drawing.Point(3, 3)
        Me.tabContents_Emails.Name = "tabContents_Emails"
        Me.tabContents_Emails.Size = New System.Drawing.Size(1069, 366)
        Me.tabContents_Emails.TabIndex = 0
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'CompanySettings_OBDAVIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 461)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CompanySettings_OBDAVIO"
        Me.Text = "Company Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.tabCompanyInfo.ResumeLayout(False)
        Me.tabCompanyInfo.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        Me.tabLogo.ResumeLayout(False)
        Me.tabSafetyScores.ResumeLayout(False)
        Me.tabEmails.ResumeLayout(False)
        Me.tabDriverApp.ResumeLayout(False)
        Me.tabDriverApp.PerformLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabCompanyInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabSettings As System.Windows.Forms.TabPage
    Friend WithEvents tabLogo As System.Windows.Forms.TabPage
    Friend WithEvents tabSafetyScores As System.Windows.Forms.TabPage
    Friend WithEvents tabEmails As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tabContents_CompanyInfo As CompanySettings_CompanyInfo
    Friend WithEvents tabContents_Settings As CompanySettings_Settings
    Friend WithEvents tabContents_Logo As CompanySettings_Logo
    Friend WithEvents tabContents_SafetyScoreSetup As CompanySettings_SafetyScoreSetup
    Friend WithEvents validator As Validator
    Friend WithEvents tabContents_Emails As CompanySettings_Emails

    Friend WithEvents tabDriverApp As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents txtApplicationInstructions As TextBox
    Friend WithEvents btnSaveSettings As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDownloadsFolder As TextBox
    Friend WithEvents Button1 As Button
End Class
