<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanySettings_Emails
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
        Me.components = New System.ComponentModel.Container()
        Me.lstTemplates = New System.Windows.Forms.ListBox()
        Me.chkSend = New System.Windows.Forms.CheckBox()
        Me.lblVariables = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.hecBody = New Zoople.HTMLEditControl()
        Me.chkSendAsHTML = New System.Windows.Forms.CheckBox()
        Me.btnSendTest = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.txtTestTo = New System.Windows.Forms.TextBox()
        Me.ddlEmail = New GUI.HintedComboBox()
        Me.SuspendLayout()
        '
        'lstTemplates
        '
        Me.lstTemplates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstTemplates.FormattingEnabled = True
        Me.lstTemplates.IntegralHeight = False
        Me.lstTemplates.Items.AddRange(New Object() {"DPQ Complete", "DPQ Status", "Positive Test", "Positive Test - Non-DOT", "Drug Selection Summary", "Drug Selection Details", "Application Submission", "Contract Services Changed", "Contract Services Changed (BMS Increase)", "Contract Services Changed (BMS Decrease)", "Driver Moved to Contract", "Driver Signed Transfer", "Drug Test Scheduled", "Email Driver App Link", "New Driver", "SPH Request", "SPH Response Review", "FMCSA Roadside Inspection Posted", "FMCSA Accident Posted", "FMCSA Safety Score Posted", "Driver DACH Prohibited", "Driver DACH E-Consent Requested", "Client Portal Invite", "HTML Editor Test", "Vehicle Maintenance", "Driver Training Assigned", "Driver Training Completed"})
        Me.lstTemplates.Location = New System.Drawing.Point(3, 3)
        Me.lstTemplates.Name = "lstTemplates"
        Me.lstTemplates.Size = New System.Drawing.Size(201, 416)
        Me.lstTemplates.TabIndex = 0
        '
        'chkSend
        '
        Me.chkSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSend.AutoSize = True
        Me.chkSend.Location = New System.Drawing.Point(948, 7)
        Me.chkSend.Name = "chkSend"
        Me.chkSend.Size = New System.Drawing.Size(79, 17)
        Me.chkSend.TabIndex = 4
        Me.chkSend.Text = "Send Email"
        Me.chkSend.UseVisualStyleBackColor = True
        '
        'lblVariables
        '
        Me.lblVariables.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVariables.Location = New System.Drawing.Point(227, 387)
        Me.lblVariables.Name = "lblVariables"
        Me.lblVariables.Size = New System.Drawing.Size(828, 32)
        Me.lblVariables.TabIndex = 4
        Me.lblVariables.Text = "Use the following variables:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Email Body:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(212, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Email Subject:"
        '
        'txtBody
        '
        Me.txtBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.Location = New System.Drawing.Point(578, 53)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(468, 328)
        Me.txtBody.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(292, 30)
        Me.txtSubject.MaxLength = 255
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(234, 20)
        Me.txtSubject.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(210, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Email Address:"
        '
        'hecBody
        '
        Me.hecBody.AcceptsReturn = True
        Me.hecBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hecBody.BaseURL = Nothing
        Me.hecBody.CleanMSWordHTMLOnPaste = True
        Me.hecBody.CodeEditor.Enabled = True
        Me.hecBody.CodeEditor.Locked = False
        Me.hecBody.CodeEditor.TabWidth = 720
        Me.hecBody.CodeEditor.WordWrap = False
        Me.hecBody.CSSText = Nothing
        Me.hecBody.DocumentHTML = Nothing
        Me.hecBody.EnableInlineSpelling = False
        Me.hecBody.FontSizesList = Nothing
        Me.hecBody.FontsList = Nothing
        Me.hecBody.HiddenButtons = Nothing
        Me.hecBody.ImageStorageLocation = Nothing
        Me.hecBody.InCodeView = False
        Me.hecBody.IndentAmount = 2
        Me.hecBody.IndentsUseBlockuote = False
        Me.hecBody.LanguageFile = Nothing
        Me.hecBody.LicenceActivationKey = Nothing
        Me.hecBody.LicenceKey = Nothing
        Me.hecBody.LicenceKeyInlineSpelling = Nothing
        Me.hecBody.Location = New System.Drawing.Point(292, 55)
        Me.hecBody.Name = "hecBody"
        Me.hecBody.Size = New System.Drawing.Size(280, 326)
        Me.hecBody.TabIndex = 7
        Me.hecBody.ToolstripImageScalingSize = New System.Drawing.Size(16, 16)
        Me.hecBody.UseParagraphAsDefault = True
        '
        'chkSendAsHTML
        '
        Me.chkSendAsHTML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSendAsHTML.AutoSize = True
        Me.chkSendAsHTML.Location = New System.Drawing.Point(948, 30)
        Me.chkSendAsHTML.Name = "chkSendAsHTML"
        Me.chkSendAsHTML.Size = New System.Drawing.Size(98, 17)
        Me.chkSendAsHTML.TabIndex = 8
        Me.chkSendAsHTML.Text = "Send as HTML"
        Me.chkSendAsHTML.UseVisualStyleBackColor = True
        '
        'btnSendTest
        '
        Me.btnSendTest.Location = New System.Drawing.Point(548, 6)
        Me.btnSendTest.Name = "btnSendTest"
        Me.btnSendTest.Size = New System.Drawing.Size(61, 29)
        Me.btnSendTest.TabIndex = 9
        Me.btnSendTest.Text = "Test ->"
        Me.btnSendTest.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(224, 93)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(62, 27)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'txtTestTo
        '
        Me.txtTestTo.Location = New System.Drawing.Point(615, 11)
        Me.txtTestTo.MaxLength = 255
        Me.txtTestTo.Name = "txtTestTo"
        Me.txtTestTo.Size = New System.Drawing.Size(234, 20)
        Me.txtTestTo.TabIndex = 11
        '
        'ddlEmail
        '
        Me.ddlEmail.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlEmail.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlEmail.FormattingEnabled = True
        Me.ddlEmail.Location = New System.Drawing.Point(292, 3)
        Me.ddlEmail.Name = "ddlEmail"
        Me.ddlEmail.Size = New System.Drawing.Size(234, 21)
        Me.ddlEmail.Strict = True
        Me.ddlEmail.TabIndex = 1
        '
        'CompanySettings_Emails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtTestTo)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSendTest)
        Me.Controls.Add(Me.chkSendAsHTML)
        Me.Controls.Add(Me.hecBody)
        Me.Controls.Add(Me.ddlEmail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblVariables)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkSend)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstTemplates)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.txtSubject)
        Me.Name = "CompanySettings_Emails"
        Me.Size = New System.Drawing.Size(1058, 422)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstTemplates As System.Windows.Forms.ListBox
    Friend WithEvents chkSend As System.Windows.Forms.CheckBox
    Friend WithEvents lblVariables As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddlEmail As GUI.HintedComboBox
    Friend WithEvents hecBody As Zoople.HTMLEditControl
    Friend WithEvents chkSendAsHTML As System.Windows.Forms.CheckBox
    Friend WithEvents btnSendTest As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtTestTo As System.Windows.Forms.TextBox

End Class
