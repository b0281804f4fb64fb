<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMCSAProcessor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMCSAProcessor))
    Me.btnExit = New System.Windows.Forms.Button()
    Me.txtFileNameSMS = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.btnBrowseSMS = New System.Windows.Forms.Button()
    Me.btnProcessSMS = New System.Windows.Forms.Button()
    Me.OpenFileDialogSMS = New System.Windows.Forms.OpenFileDialog()
    Me.dtSMSDate = New System.Windows.Forms.DateTimePicker()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.btnProcessInspections = New System.Windows.Forms.Button()
    Me.txtFileNameInspections = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.btnBrowseInsepctions = New System.Windows.Forms.Button()
    Me.btnProcessViolations = New System.Windows.Forms.Button()
    Me.txtFileNameViolations = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.btnBrowseViolations = New System.Windows.Forms.Button()
    Me.btnProcessAccidents = New System.Windows.Forms.Button()
    Me.txtFileNameAccidents = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.btnBrowseAccidents = New System.Windows.Forms.Button()
    Me.OpenFileDialogInsptections = New System.Windows.Forms.OpenFileDialog()
    Me.OpenFileDialogViolations = New System.Windows.Forms.OpenFileDialog()
    Me.OpenFileDialogAccidents = New System.Windows.Forms.OpenFileDialog()
    Me.cmbContract = New System.Windows.Forms.ComboBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.dtStartDate = New System.Windows.Forms.DateTimePicker()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.txtFileNameXML = New System.Windows.Forms.TextBox()
    Me.btnBrowseXML = New System.Windows.Forms.Button()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.btnProcessXML = New System.Windows.Forms.Button()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.txtISSScore = New System.Windows.Forms.TextBox()
    Me.OpenFileDialogXML = New System.Windows.Forms.OpenFileDialog()
    Me.chkDisableEmail = New System.Windows.Forms.CheckBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnExit
    '
    Me.btnExit.Location = New System.Drawing.Point(797, 11)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(97, 28)
    Me.btnExit.TabIndex = 6
    Me.btnExit.Text = "Exit"
    Me.btnExit.UseVisualStyleBackColor = True
    '
    'txtFileNameSMS
    '
    Me.txtFileNameSMS.Location = New System.Drawing.Point(105, 19)
    Me.txtFileNameSMS.Name = "txtFileNameSMS"
    Me.txtFileNameSMS.Size = New System.Drawing.Size(349, 20)
    Me.txtFileNameSMS.TabIndex = 458
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(16, 23)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(52, 13)
    Me.Label1.TabIndex = 457
    Me.Label1.Text = "SMS File:"
    '
    'btnBrowseSMS
    '
    Me.btnBrowseSMS.Location = New System.Drawing.Point(460, 15)
    Me.btnBrowseSMS.Name = "btnBrowseSMS"
    Me.btnBrowseSMS.Size = New System.Drawing.Size(96, 28)
    Me.btnBrowseSMS.TabIndex = 456
    Me.btnBrowseSMS.Text = "Browse"
    Me.btnBrowseSMS.UseVisualStyleBackColor = True
    '
    'btnProcessSMS
    '
    Me.btnProcessSMS.Location = New System.Drawing.Point(744, 15)
    Me.btnProcessSMS.Name = "btnProcessSMS"
    Me.btnProcessSMS.Size = New System.Drawing.Size(122, 28)
    Me.btnProcessSMS.TabIndex = 459
    Me.btnProcessSMS.Text = "Process SMS"
    Me.btnProcessSMS.UseVisualStyleBackColor = True
    '
    'OpenFileDialogSMS
    '
    Me.OpenFileDialogSMS.FileName = "OpenFileDialog1"
    '
    'dtSMSDate
    '
    Me.dtSMSDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtSMSDate.Location = New System.Drawing.Point(632, 19)
    Me.dtSMSDate.Name = "dtSMSDate"
    Me.dtSMSDate.Size = New System.Drawing.Size(95, 20)
    Me.dtSMSDate.TabIndex = 460
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(562, 23)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(64, 13)
    Me.Label2.TabIndex = 461
    Me.Label2.Text = "Score Date:"
    '
    'btnProcessInspections
    '
    Me.btnProcessInspections.Location = New System.Drawing.Point(744, 49)
    Me.btnProcessInspections.Name = "btnProcessInspections"
    Me.btnProcessInspections.Size = New System.Drawing.Size(122, 28)
    Me.btnProcessInspections.TabIndex = 465
    Me.btnProcessInspections.Text = "Process Inspections"
    Me.btnProcessInspections.UseVisualStyleBackColor = True
    '
    'txtFileNameInspections
    '
    Me.txtFileNameInspections.Location = New System.Drawing.Point(105, 53)
    Me.txtFileNameInspections.Name = "txtFileNameInspections"
    Me.txtFileNameInspections.Size = New System.Drawing.Size(349, 20)
    Me.txtFileNameInspections.TabIndex = 464
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(16, 57)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(83, 13)
    Me.Label4.TabIndex = 463
    Me.Label4.Text = "Inspections File:"
    '
    'btnBrowseInsepctions
    '
    Me.btnBrowseInsepctions.Location = New System.Drawing.Point(460, 49)
    Me.btnBrowseInsepctions.Name = "btnBrowseInsepctions"
    Me.btnBrowseInsepctions.Size = New System.Drawing.Size(96, 28)
    Me.btnBrowseInsepctions.TabIndex = 462
    Me.btnBrowseInsepctions.Text = "Browse"
    Me.btnBrowseInsepctions.UseVisualStyleBackColor = True
    '
    'btnProcessViolations
    '
    Me.btnProcessViolations.Location = New System.Drawing.Point(744, 83)
    Me.btnProcessViolations.Name = "btnProcessViolations"
    Me.btnProcessViolations.Size = New System.Drawing.Size(122, 28)
    Me.btnProcessViolations.TabIndex = 469
    Me.btnProcessViolations.Text = "Process Violations"
    Me.btnProcessViolations.UseVisualStyleBackColor = True
    '
    'txtFileNameViolations
    '
    Me.txtFileNameViolations.Location = New System.Drawing.Point(105, 87)
    Me.txtFileNameViolations.Name = "txtFileNameViolations"
    Me.txtFileNameViolations.Size = New System.Drawing.Size(349, 20)
    Me.txtFileNameViolations.TabIndex = 468
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(16, 91)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(74, 13)
    Me.Label3.TabIndex = 467
    Me.Label3.Text = "Violations File:"
    '
    'btnBrowseViolations
    '
    Me.btnBrowseViolations.Location = New System.Drawing.Point(460, 83)
    Me.btnBrowseViolations.Name = "btnBrowseViolations"
    Me.btnBrowseViolations.Size = New System.Drawing.Size(96, 28)
    Me.btnBrowseViolations.TabIndex = 466
    Me.btnBrowseViolations.Text = "Browse"
    Me.btnBrowseViolations.UseVisualStyleBackColor = True
    '
    'btnProcessAccidents
    '
    Me.btnProcessAccidents.Location = New System.Drawing.Point(744, 117)
    Me.btnProcessAccidents.Name = "btnProcessAccidents"
    Me.btnProcessAccidents.Size = New System.Drawing.Size(122, 28)
    Me.btnProcessAccidents.TabIndex = 473
    Me.btnProcessAccidents.Text = "Process Accidents"
    Me.btnProcessAccidents.UseVisualStyleBackColor = True
    '
    'txtFileNameAccidents
    '
    Me.txtFileNameAccidents.Location = New System.Drawing.Point(105, 121)
    Me.txtFileNameAccidents.Name = "txtFileNameAccidents"
    Me.txtFileNameAccidents.Size = New System.Drawing.Size(349, 20)
    Me.txtFileNameAccidents.TabIndex = 472
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(16, 125)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(76, 13)
    Me.Label5.TabIndex = 471
    Me.Label5.Text = "Accidents File:"
    '
    'btnBrowseAccidents
    '
    Me.btnBrowseAccidents.Location = New System.Drawing.Point(460, 117)
    Me.btnBrowseAccidents.Name = "btnBrowseAccidents"
    Me.btnBrowseAccidents.Size = New System.Drawing.Size(96, 28)
    Me.btnBrowseAccidents.TabIndex = 470
    Me.btnBrowseAccidents.Text = "Browse"
    Me.btnBrowseAccidents.UseVisualStyleBackColor = True
    '
    'OpenFileDialogInsptections
    '
    Me.OpenFileDialogInsptections.FileName = "OpenFileDialog1"
    '
    'OpenFileDialogViolations
    '
    Me.OpenFileDialogViolations.FileName = "OpenFileDialog1"
    '
    'OpenFileDialogAccidents
    '
    Me.OpenFileDialogAccidents.FileName = "OpenFileDialog1"
    '
    'cmbContract
    '
    Me.cmbContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.cmbContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cmbContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbContract.FormattingEnabled = True
    Me.cmbContract.Location = New System.Drawing.Point(105, 12)
    Me.cmbContract.Name = "cmbContract"
    Me.cmbContract.Size = New System.Drawing.Size(451, 21)
    Me.cmbContract.TabIndex = 474
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(568, 16)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(58, 13)
    Me.Label6.TabIndex = 476
    Me.Label6.Text = "Start Date:"
    '
    'dtStartDate
    '
    Me.dtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtStartDate.Location = New System.Drawing.Point(632, 13)
    Me.dtStartDate.Name = "dtStartDate"
    Me.dtStartDate.Size = New System.Drawing.Size(95, 20)
    Me.dtStartDate.TabIndex = 475
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(16, 15)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(50, 13)
    Me.Label7.TabIndex = 477
    Me.Label7.Text = "Contract:"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txtFileNameSMS)
    Me.GroupBox1.Controls.Add(Me.btnBrowseSMS)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.btnProcessSMS)
    Me.GroupBox1.Controls.Add(Me.dtSMSDate)
    Me.GroupBox1.Controls.Add(Me.btnProcessAccidents)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.txtFileNameAccidents)
    Me.GroupBox1.Controls.Add(Me.btnBrowseInsepctions)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.btnBrowseAccidents)
    Me.GroupBox1.Controls.Add(Me.txtFileNameInspections)
    Me.GroupBox1.Controls.Add(Me.btnProcessViolations)
    Me.GroupBox1.Controls.Add(Me.btnProcessInspections)
    Me.GroupBox1.Controls.Add(Me.txtFileNameViolations)
    Me.GroupBox1.Controls.Add(Me.btnBrowseViolations)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 59)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(882, 159)
    Me.GroupBox1.TabIndex = 478
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Bulk FMCSA File Processing"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.Label10)
    Me.GroupBox2.Controls.Add(Me.chkDisableEmail)
    Me.GroupBox2.Controls.Add(Me.txtISSScore)
    Me.GroupBox2.Controls.Add(Me.Label9)
    Me.GroupBox2.Controls.Add(Me.txtFileNameXML)
    Me.GroupBox2.Controls.Add(Me.btnBrowseXML)
    Me.GroupBox2.Controls.Add(Me.Label8)
    Me.GroupBox2.Controls.Add(Me.btnProcessXML)
    Me.GroupBox2.Location = New System.Drawing.Point(12, 224)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(882, 95)
    Me.GroupBox2.TabIndex = 479
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Single DOT Detail File Processing"
    '
    'txtFileNameXML
    '
    Me.txtFileNameXML.Location = New System.Drawing.Point(105, 23)
    Me.txtFileNameXML.Name = "txtFileNameXML"
    Me.txtFileNameXML.Size = New System.Drawing.Size(349, 20)
    Me.txtFileNameXML.TabIndex = 462
    '
    'btnBrowseXML
    '
    Me.btnBrowseXML.Location = New System.Drawing.Point(460, 19)
    Me.btnBrowseXML.Name = "btnBrowseXML"
    Me.btnBrowseXML.Size = New System.Drawing.Size(96, 28)
    Me.btnBrowseXML.TabIndex = 460
    Me.btnBrowseXML.Text = "Browse"
    Me.btnBrowseXML.UseVisualStyleBackColor = True
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(16, 27)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(51, 13)
    Me.Label8.TabIndex = 461
    Me.Label8.Text = "XML File:"
    '
    'btnProcessXML
    '
    Me.btnProcessXML.Location = New System.Drawing.Point(744, 19)
    Me.btnProcessXML.Name = "btnProcessXML"
    Me.btnProcessXML.Size = New System.Drawing.Size(122, 28)
    Me.btnProcessXML.TabIndex = 463
    Me.btnProcessXML.Text = "Process XML"
    Me.btnProcessXML.UseVisualStyleBackColor = True
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(17, 63)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(58, 13)
    Me.Label9.TabIndex = 464
    Me.Label9.Text = "ISS Score:"
    '
    'txtISSScore
    '
    Me.txtISSScore.Location = New System.Drawing.Point(105, 60)
    Me.txtISSScore.Name = "txtISSScore"
    Me.txtISSScore.Size = New System.Drawing.Size(92, 20)
    Me.txtISSScore.TabIndex = 465
    '
    'OpenFileDialogXML
    '
    Me.OpenFileDialogXML.FileName = "OpenFileDialog1"
    '
    'chkDisableEmail
    '
    Me.chkDisableEmail.AutoSize = True
    Me.chkDisableEmail.Checked = True
    Me.chkDisableEmail.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkDisableEmail.Location = New System.Drawing.Point(307, 63)
    Me.chkDisableEmail.Name = "chkDisableEmail"
    Me.chkDisableEmail.Size = New System.Drawing.Size(89, 17)
    Me.chkDisableEmail.TabIndex = 466
    Me.chkDisableEmail.Text = "Disable Email"
    Me.chkDisableEmail.UseVisualStyleBackColor = True
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(447, 64)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(419, 13)
    Me.Label10.TabIndex = 467
    Me.Label10.Text = "Contract is required, ISS Score is required, will only process items after Start " & _
    "Date value."
    '
    'FMCSAProcessor
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(904, 329)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.dtStartDate)
    Me.Controls.Add(Me.cmbContract)
    Me.Controls.Add(Me.btnExit)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FMCSAProcessor"
    Me.Text = "FMCSA File Processor"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout

End Sub

    Friend WithEvents btnExit As Button
    Friend WithEvents txtFileNameSMS As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnBrowseSMS As Button
    Friend WithEvents btnProcessSMS As Button
    Friend WithEvents OpenFileDialogSMS As OpenFileDialog
    Friend WithEvents dtSMSDate As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents btnProcessInspections As Button
    Friend WithEvents txtFileNameInspections As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnBrowseInsepctions As Button
    Friend WithEvents btnProcessViolations As Button
    Friend WithEvents txtFileNameViolations As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnBrowseViolations As Button
    Friend WithEvents btnProcessAccidents As Button
    Friend WithEvents txtFileNameAccidents As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnBrowseAccidents As Button
    Friend WithEvents OpenFileDialogInsptections As OpenFileDialog
    Friend WithEvents OpenFileDialogViolations As OpenFileDialog
    Friend WithEvents OpenFileDialogAccidents As OpenFileDialog
    Friend WithEvents cmbContract As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents dtStartDate As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtFileNameXML As TextBox
    Friend WithEvents btnBrowseXML As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents btnProcessXML As Button
    Friend WithEvents txtISSScore As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents OpenFileDialogXML As OpenFileDialog
    Friend WithEvents chkDisableEmail As CheckBox
    Friend WithEvents Label10 As Label

    Dim mDOTNumber() As String
    Dim mContractID() As Long
End Class
