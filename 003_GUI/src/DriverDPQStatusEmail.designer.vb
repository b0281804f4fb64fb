<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriverDPQStatusEmail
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DriverDPQStatusEmail))
        Me.hecBody = New Zoople.HTMLEditControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.dgClientStaff = New System.Windows.Forms.DataGridView()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.txtAttachment1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnBrowse1 = New System.Windows.Forms.Button()
        Me.txtAttachment2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnBrowse2 = New System.Windows.Forms.Button()
        Me.txtAttachment3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnBrowse3 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.txtAttachment4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnBrowse4 = New System.Windows.Forms.Button()
        Me.txtAttachment5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnBrowse5 = New System.Windows.Forms.Button()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog5 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'hecBody
        '
        Me.hecBody.AcceptsReturn = True
        Me.hecBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.hecBody.LicenceActivationKey = resources.GetString("hecBody.LicenceActivationKey")
        Me.hecBody.LicenceKey = "YOUR-HTMLEDITOR-LICENCE-KEY"
        Me.hecBody.LicenceKeyInlineSpelling = Nothing
        Me.hecBody.Location = New System.Drawing.Point(124, 176)
        Me.hecBody.Name = "hecBody"
        Me.hecBody.Size = New System.Drawing.Size(993, 359)
        Me.hecBody.TabIndex = 8
        Me.hecBody.ToolstripImageScalingSize = New System.Drawing.Size(16, 16)
        Me.hecBody.UseParagraphAsDefault = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Email Subject:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(124, 150)
        Me.txtSubject.MaxLength = 255
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(659, 20)
        Me.txtSubject.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(44, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Email Body:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Email To:"
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Location = New System.Drawing.Point(921, 679)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(108, 25)
        Me.btnSend.TabIndex = 14
        Me.btnSend.Text = "Send It"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'dgClientStaff
        '
        Me.dgClientStaff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClientStaff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClientStaff.Location = New System.Drawing.Point(124, 8)
        Me.dgClientStaff.Name = "dgClientStaff"
        Me.dgClientStaff.Size = New System.Drawing.Size(993, 136)
        Me.dgClientStaff.TabIndex = 287
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(1035, 679)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 23)
        Me.btnExit.TabIndex = 288
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'txtAttachment1
        '
        Me.txtAttachment1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAttachment1.Location = New System.Drawing.Point(119, 542)
        Me.txtAttachment1.Name = "txtAttachment1"
        Me.txtAttachment1.Size = New System.Drawing.Size(664, 20)
        Me.txtAttachment1.TabIndex = 455
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 545)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 454
        Me.Label4.Text = "Attachment 1:"
        '
        'btnBrowse1
        '
        Me.btnBrowse1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse1.Location = New System.Drawing.Point(789, 541)
        Me.btnBrowse1.Name = "btnBrowse1"
        Me.btnBrowse1.Size = New System.Drawing.Size(96, 21)
        Me.btnBrowse1.TabIndex = 453
        Me.btnBrowse1.Text = "Browse"
        Me.btnBrowse1.UseVisualStyleBackColor = True
        '
        'txtAttachment2
        '
        Me.txtAttachment2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAttachment2.Location = New System.Drawing.Point(119, 569)
        Me.txtAttachment2.Name = "txtAttachment2"
        Me.txtAttachment2.Size = New System.Drawing.Size(664, 20)
        Me.txtAttachment2.TabIndex = 458
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 572)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 457
        Me.Label5.Text = "Attachment 2:"
        '
        'btnBrowse2
        '
        Me.btnBrowse2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse2.Location = New System.Drawing.Point(789, 568)
        Me.btnBrowse2.Name = "btnBrowse2"
        Me.btnBrowse2.Size = New System.Drawing.Size(96, 21)
        Me.btnBrowse2.TabIndex = 456
        Me.btnBrowse2.Text = "Browse"
        Me.btnBrowse2.UseVisualStyleBackColor = True
        '
        'txtAttachment3
        '
        Me.txtAttachment3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAttachment3.Location = New System.Drawing.Point(119, 596)
        Me.txtAttachment3.Name = "txtAttachment3"
        Me.txtAttachment3.Size = New System.Drawing.Size(664, 20)
        Me.txtAttachment3.TabIndex = 461
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 599)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 460
        Me.Label6.Text = "Attachment 3:"
        '
        'btnBrowse3
        '
        Me.btnBrowse3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse3.Location = New System.Drawing.Point(789, 595)
        Me.btnBrowse3.Name = "btnBrowse3"
        Me.btnBrowse3.Size = New System.Drawing.Size(96, 21)
        Me.btnBrowse3.TabIndex = 459
        Me.btnBrowse3.Text = "Browse"
        Me.btnBrowse3.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog1"
        '
        'txtAttachment4
        '
        Me.txtAttachment4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAttachment4.Location = New System.Drawing.Point(119, 622)
        Me.txtAttachment4.Name = "txtAttachment4"
        Me.txtAttachment4.Size = New System.Drawing.Size(664, 20)
        Me.txtAttachment4.TabIndex = 464
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 625)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 463
        Me.Label7.Text = "Attachment 4:"
        '
        'btnBrowse4
        '
        Me.btnBrowse4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse4.Location = New System.Drawing.Point(789, 621)
        Me.btnBrowse4.Name = "btnBrowse4"
        Me.btnBrowse4.Size = New System.Drawing.Size(96, 21)
        Me.btnBrowse4.TabIndex = 462
        Me.btnBrowse4.Text = "Browse"
        Me.btnBrowse4.UseVisualStyleBackColor = True
        '
        'txtAttachment5
        '
        Me.txtAttachment5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAttachment5.Location = New System.Drawing.Point(119, 648)
        Me.txtAttachment5.Name = "txtAttachment5"
        Me.txtAttachment5.Size = New System.Drawing.Size(664, 20)
        Me.txtAttachment5.TabIndex = 467
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 651)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 466
        Me.Label8.Text = "Attachment 5:"
        '
        'btnBrowse5
        '
        Me.btnBrowse5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse5.Location = New System.Drawing.Point(789, 647)
        Me.btnBrowse5.Name = "btnBrowse5"
        Me.btnBrowse5.Size = New System.Drawing.Size(96, 21)
        Me.btnBrowse5.TabIndex = 465
        Me.btnBrowse5.Text = "Browse"
        Me.btnBrowse5.UseVisualStyleBackColor = True
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog5
        '
        Me.OpenFileDialog5.FileName = "OpenFileDialog1"
        '
        'DriverDPQStatusEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1129, 716)
        Me.Controls.Add(Me.txtAttachment5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnBrowse5)
        Me.Controls.Add(Me.txtAttachment4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnBrowse4)
        Me.Controls.Add(Me.txtAttachment3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnBrowse3)
        Me.Controls.Add(Me.txtAttachment2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnBrowse2)
        Me.Controls.Add(Me.txtAttachment1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnBrowse1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dgClientStaff)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.hecBody)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DriverDPQStatusEmail"
        Me.Text = "Driver DPQ Status Email"
        CType(Me.dgClientStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents hecBody As Zoople.HTMLEditControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents dgClientStaff As System.Windows.Forms.DataGridView
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtAttachment1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse1 As System.Windows.Forms.Button
    Friend WithEvents txtAttachment2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse2 As System.Windows.Forms.Button
    Friend WithEvents txtAttachment3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog3 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtAttachment4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse4 As System.Windows.Forms.Button
    Friend WithEvents txtAttachment5 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse5 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog4 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog5 As System.Windows.Forms.OpenFileDialog
End Class
