<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerMultipleSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrugRandomizerMultipleSelection))
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.dtTestDate = New System.Windows.Forms.DateTimePicker()
        Me.txtNextOccurrence = New System.Windows.Forms.TextBox()
        Me.txtDrugTest = New System.Windows.Forms.TextBox()
        Me.dtDueDate = New System.Windows.Forms.DateTimePicker()
        Me.txtOccurrence = New System.Windows.Forms.TextBox()
        Me.txtAlcoholTest = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lstProfiles = New System.Windows.Forms.CheckedListBox()
        Me.txtAlcoholAlternates = New GUI.NumericTextbox()
        Me.txtAlcoholRatePercent = New GUI.NumericTextbox()
        Me.txtDrugAlternates = New GUI.NumericTextbox()
        Me.txtDrugRatePercent = New GUI.NumericTextbox()
        Me.grpSettings = New System.Windows.Forms.GroupBox()
        Me.grpSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Location = New System.Drawing.Point(574, 12)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 1
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectNone.Location = New System.Drawing.Point(574, 41)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectNone.TabIndex = 2
        Me.btnSelectNone.Text = "Select None"
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'dtTestDate
        '
        Me.dtTestDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtTestDate.Enabled = False
        Me.dtTestDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTestDate.Location = New System.Drawing.Point(157, 19)
        Me.dtTestDate.Name = "dtTestDate"
        Me.dtTestDate.Size = New System.Drawing.Size(100, 20)
        Me.dtTestDate.TabIndex = 3
        '
        'txtNextOccurrence
        '
        Me.txtNextOccurrence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNextOccurrence.Location = New System.Drawing.Point(157, 45)
        Me.txtNextOccurrence.Name = "txtNextOccurrence"
        Me.txtNextOccurrence.ReadOnly = True
        Me.txtNextOccurrence.Size = New System.Drawing.Size(100, 20)
        Me.txtNextOccurrence.TabIndex = 4
        '
        'txtDrugTest
        '
        Me.txtDrugTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDrugTest.Location = New System.Drawing.Point(157, 123)
        Me.txtDrugTest.Name = "txtDrugTest"
        Me.txtDrugTest.ReadOnly = True
        Me.txtDrugTest.Size = New System.Drawing.Size(156, 20)
        Me.txtDrugTest.TabIndex = 8
        '
        'dtDueDate
        '
        Me.dtDueDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDueDate.Location = New System.Drawing.Point(160, 132)
        Me.dtDueDate.Name = "dtDueDate"
        Me.dtDueDate.Size = New System.Drawing.Size(100, 20)
        Me.dtDueDate.TabIndex = 9
        '
        'txtOccurrence
        '
        Me.txtOccurrence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOccurrence.Location = New System.Drawing.Point(469, 45)
        Me.txtOccurrence.Name = "txtOccurrence"
        Me.txtOccurrence.ReadOnly = True
        Me.txtOccurrence.Size = New System.Drawing.Size(100, 20)
        Me.txtOccurrence.TabIndex = 10
        '
        'txtAlcoholTest
        '
        Me.txtAlcoholTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAlcoholTest.Location = New System.Drawing.Point(469, 123)
        Me.txtAlcoholTest.Name = "txtAlcoholTest"
        Me.txtAlcoholTest.ReadOnly = True
        Me.txtAlcoholTest.Size = New System.Drawing.Size(162, 20)
        Me.txtAlcoholTest.TabIndex = 14
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(157, 155)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.Size = New System.Drawing.Size(474, 20)
        Me.txtNotes.TabIndex = 15
        Me.txtNotes.Text = "DRUG RANDOMIZER"
        '
        'btnProcess
        '
        Me.btnProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProcess.Location = New System.Drawing.Point(493, 351)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(75, 23)
        Me.btnProcess.TabIndex = 16
        Me.btnProcess.Text = "Process"
        Me.btnProcess.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(574, 351)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 17
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Select Profile(s):"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Test Date:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Next Scheduled Occurrence:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Drug Selection Rate %:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Drug Selection Alternates:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(92, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Drug Test:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(113, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Notes:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(98, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Due Date:"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(397, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Occurrence:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(334, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Alcohol Selection Rate %:"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(313, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Alcohol Selection Alternatives:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(394, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Alcohol Test:"
        '
        'lstProfiles
        '
        Me.lstProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProfiles.FormattingEnabled = True
        Me.lstProfiles.IntegralHeight = False
        Me.lstProfiles.Location = New System.Drawing.Point(101, 12)
        Me.lstProfiles.Name = "lstProfiles"
        Me.lstProfiles.Size = New System.Drawing.Size(467, 114)
        Me.lstProfiles.TabIndex = 0
        '
        'txtAlcoholAlternates
        '
        Me.txtAlcoholAlternates.allowDecimals = False
        Me.txtAlcoholAlternates.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAlcoholAlternates.Location = New System.Drawing.Point(469, 97)
        Me.txtAlcoholAlternates.Name = "txtAlcoholAlternates"
        Me.txtAlcoholAlternates.paddedLength = 0
        Me.txtAlcoholAlternates.ReadOnly = True
        Me.txtAlcoholAlternates.Size = New System.Drawing.Size(100, 20)
        Me.txtAlcoholAlternates.TabIndex = 13
        '
        'txtAlcoholRatePercent
        '
        Me.txtAlcoholRatePercent.allowDecimals = False
        Me.txtAlcoholRatePercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAlcoholRatePercent.Location = New System.Drawing.Point(469, 71)
        Me.txtAlcoholRatePercent.Name = "txtAlcoholRatePercent"
        Me.txtAlcoholRatePercent.paddedLength = 0
        Me.txtAlcoholRatePercent.ReadOnly = True
        Me.txtAlcoholRatePercent.Size = New System.Drawing.Size(75, 20)
        Me.txtAlcoholRatePercent.TabIndex = 11
        '
        'txtDrugAlternates
        '
        Me.txtDrugAlternates.allowDecimals = False
        Me.txtDrugAlternates.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDrugAlternates.Location = New System.Drawing.Point(157, 97)
        Me.txtDrugAlternates.Name = "txtDrugAlternates"
        Me.txtDrugAlternates.paddedLength = 0
        Me.txtDrugAlternates.ReadOnly = True
        Me.txtDrugAlternates.Size = New System.Drawing.Size(100, 20)
        Me.txtDrugAlternates.TabIndex = 7
        '
        'txtDrugRatePercent
        '
        Me.txtDrugRatePercent.allowDecimals = False
        Me.txtDrugRatePercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDrugRatePercent.Location = New System.Drawing.Point(157, 71)
        Me.txtDrugRatePercent.Name = "txtDrugRatePercent"
        Me.txtDrugRatePercent.paddedLength = 0
        Me.txtDrugRatePercent.ReadOnly = True
        Me.txtDrugRatePercent.Size = New System.Drawing.Size(75, 20)
        Me.txtDrugRatePercent.TabIndex = 5
        '
        'grpSettings
        '
        Me.grpSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSettings.Controls.Add(Me.Label3)
        Me.grpSettings.Controls.Add(Me.dtTestDate)
        Me.grpSettings.Controls.Add(Me.Label12)
        Me.grpSettings.Controls.Add(Me.txtNextOccurrence)
        Me.grpSettings.Controls.Add(Me.Label11)
        Me.grpSettings.Controls.Add(Me.txtDrugRatePercent)
        Me.grpSettings.Controls.Add(Me.Label10)
        Me.grpSettings.Controls.Add(Me.txtDrugAlternates)
        Me.grpSettings.Controls.Add(Me.Label9)
        Me.grpSettings.Controls.Add(Me.txtDrugTest)
        Me.grpSettings.Controls.Add(Me.txtOccurrence)
        Me.grpSettings.Controls.Add(Me.Label7)
        Me.grpSettings.Controls.Add(Me.txtAlcoholRatePercent)
        Me.grpSettings.Controls.Add(Me.Label6)
        Me.grpSettings.Controls.Add(Me.txtAlcoholAlternates)
        Me.grpSettings.Controls.Add(Me.Label5)
        Me.grpSettings.Controls.Add(Me.txtAlcoholTest)
        Me.grpSettings.Controls.Add(Me.Label4)
        Me.grpSettings.Controls.Add(Me.txtNotes)
        Me.grpSettings.Controls.Add(Me.Label2)
        Me.grpSettings.Location = New System.Drawing.Point(12, 158)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(637, 187)
        Me.grpSettings.TabIndex = 10
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Profile Settings: "
        '
        'DrugRandomizerMultipleSelection
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(661, 386)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.lstProfiles)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.dtDueDate)
        Me.Controls.Add(Me.btnSelectNone)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(677, 361)
        Me.Name = "DrugRandomizerMultipleSelection"
        Me.Text = "Drug Randomizer Multiple Selection"
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone As System.Windows.Forms.Button
    Friend WithEvents dtTestDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNextOccurrence As System.Windows.Forms.TextBox
    Friend WithEvents txtDrugRatePercent As NumericTextbox
    Friend WithEvents txtDrugAlternates As NumericTextbox
    Friend WithEvents txtDrugTest As System.Windows.Forms.TextBox
    Friend WithEvents dtDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtOccurrence As System.Windows.Forms.TextBox
    Friend WithEvents txtAlcoholRatePercent As NumericTextbox
    Friend WithEvents txtAlcoholAlternates As NumericTextbox
    Friend WithEvents txtAlcoholTest As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lstProfiles As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
End Class
