<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerProfileEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrugRandomizerProfileEntry))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtNextOccurrence = New System.Windows.Forms.DateTimePicker()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.chkActiveOnly = New System.Windows.Forms.CheckBox()
        Me.btnDelete = New GUI.PermissionButton()
        Me.txtAlcoholSelectionAlternates = New GUI.NumericTextbox()
        Me.ddlAlcoholTestType = New GUI.HintedComboBox()
        Me.txtAnnualAlcoholSelectionRate = New GUI.NumericTextbox()
        Me.txtDrugSelectionAlternates = New GUI.NumericTextbox()
        Me.ddlDrugTestType = New GUI.HintedComboBox()
        Me.txtAnnualDrugSelectionRate = New GUI.NumericTextbox()
        Me.ddlOccurrence = New GUI.HintedComboBox()
        Me.ddlProfile = New GUI.HintedComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkInactive)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAlcoholSelectionAlternates)
        Me.GroupBox1.Controls.Add(Me.ddlAlcoholTestType)
        Me.GroupBox1.Controls.Add(Me.txtAnnualAlcoholSelectionRate)
        Me.GroupBox1.Controls.Add(Me.txtDrugSelectionAlternates)
        Me.GroupBox1.Controls.Add(Me.ddlDrugTestType)
        Me.GroupBox1.Controls.Add(Me.txtAnnualDrugSelectionRate)
        Me.GroupBox1.Controls.Add(Me.dtNextOccurrence)
        Me.GroupBox1.Controls.Add(Me.ddlOccurrence)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.txtId)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 329)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details:"
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.Location = New System.Drawing.Point(166, 300)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(64, 17)
        Me.chkInactive.TabIndex = 20
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 271)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Alcohol Selection Alternates:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(64, 244)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Alcohol Test Type:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Drug Selection Alternates:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(76, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Drug Test Type:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Annual Drug Selection Rate:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Next Occurrence:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(94, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Occurrence:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(122, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 218)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Annual Alcohol Selection Rate:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(139, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "ID:"
        '
        'dtNextOccurrence
        '
        Me.dtNextOccurrence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtNextOccurrence.Location = New System.Drawing.Point(166, 98)
        Me.dtNextOccurrence.Name = "dtNextOccurrence"
        Me.dtNextOccurrence.Size = New System.Drawing.Size(100, 20)
        Me.dtNextOccurrence.TabIndex = 3
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(166, 45)
        Me.txtName.MaxLength = 250
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(248, 20)
        Me.txtName.TabIndex = 1
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(166, 19)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(100, 20)
        Me.txtId.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Profile:"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(255, 380)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(336, 380)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(417, 380)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'chkActiveOnly
        '
        Me.chkActiveOnly.AutoSize = True
        Me.chkActiveOnly.Checked = True
        Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveOnly.Location = New System.Drawing.Point(412, 14)
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.Size = New System.Drawing.Size(80, 17)
        Me.chkActiveOnly.TabIndex = 21
        Me.chkActiveOnly.Text = "Active Only"
        Me.chkActiveOnly.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.HasPermission = True
        Me.btnDelete.Location = New System.Drawing.Point(174, 380)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtAlcoholSelectionAlternates
        '
        Me.txtAlcoholSelectionAlternates.allowDecimals = True
        Me.txtAlcoholSelectionAlternates.Location = New System.Drawing.Point(166, 268)
        Me.txtAlcoholSelectionAlternates.Name = "txtAlcoholSelectionAlternates"
        Me.txtAlcoholSelectionAlternates.paddedLength = 0
        Me.txtAlcoholSelectionAlternates.Size = New System.Drawing.Size(100, 20)
        Me.txtAlcoholSelectionAlternates.TabIndex = 9
        '
        'ddlAlcoholTestType
        '
        Me.ddlAlcoholTestType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlAlcoholTestType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlAlcoholTestType.FormattingEnabled = True
        Me.ddlAlcoholTestType.Location = New System.Drawing.Point(166, 241)
        Me.ddlAlcoholTestType.Name = "ddlAlcoholTestType"
        Me.ddlAlcoholTestType.Size = New System.Drawing.Size(248, 21)
        Me.ddlAlcoholTestType.Strict = True
        Me.ddlAlcoholTestType.TabIndex = 8
        '
        'txtAnnualAlcoholSelectionRate
        '
        Me.txtAnnualAlcoholSelectionRate.allowDecimals = True
        Me.txtAnnualAlcoholSelectionRate.Location = New System.Drawing.Point(166, 215)
        Me.txtAnnualAlcoholSelectionRate.Name = "txtAnnualAlcoholSelectionRate"
        Me.txtAnnualAlcoholSelectionRate.paddedLength = 0
        Me.txtAnnualAlcoholSelectionRate.Size = New System.Drawing.Size(100, 20)
        Me.txtAnnualAlcoholSelectionRate.TabIndex = 7
        '
        'txtDrugSelectionAlternates
        '
        Me.txtDrugSelectionAlternates.allowDecimals = True
        Me.txtDrugSelectionAlternates.Location = New System.Drawing.Point(166, 183)
        Me.txtDrugSelectionAlternates.Name = "txtDrugSelectionAlternates"
        Me.txtDrugSelectionAlternates.paddedLength = 0
        Me.txtDrugSelectionAlternates.Size = New System.Drawing.Size(100, 20)
        Me.txtDrugSelectionAlternates.TabIndex = 6
        '
        'ddlDrugTestType
        '
        Me.ddlDrugTestType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlDrugTestType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlDrugTestType.FormattingEnabled = True
        Me.ddlDrugTestType.Location = New System.Drawing.Point(166, 156)
        Me.ddlDrugTestType.Name = "ddlDrugTestType"
        Me.ddlDrugTestType.Size = New System.Drawing.Size(248, 21)
        Me.ddlDrugTestType.Strict = True
        Me.ddlDrugTestType.TabIndex = 5
        '
        'txtAnnualDrugSelectionRate
        '
        Me.txtAnnualDrugSelectionRate.allowDecimals = True
        Me.txtAnnualDrugSelectionRate.Location = New System.Drawing.Point(166, 130)
        Me.txtAnnualDrugSelectionRate.Name = "txtAnnualDrugSelectionRate"
        Me.txtAnnualDrugSelectionRate.paddedLength = 0
        Me.txtAnnualDrugSelectionRate.Size = New System.Drawing.Size(100, 20)
        Me.txtAnnualDrugSelectionRate.TabIndex = 4
        '
        'ddlOccurrence
        '
        Me.ddlOccurrence.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlOccurrence.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlOccurrence.FormattingEnabled = True
        Me.ddlOccurrence.Items.AddRange(New Object() {"Quarterly"})
        Me.ddlOccurrence.Location = New System.Drawing.Point(166, 71)
        Me.ddlOccurrence.Name = "ddlOccurrence"
        Me.ddlOccurrence.Size = New System.Drawing.Size(121, 21)
        Me.ddlOccurrence.Strict = True
        Me.ddlOccurrence.TabIndex = 2
        '
        'ddlProfile
        '
        Me.ddlProfile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlProfile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlProfile.FormattingEnabled = True
        Me.ddlProfile.Location = New System.Drawing.Point(57, 12)
        Me.ddlProfile.Name = "ddlProfile"
        Me.ddlProfile.Size = New System.Drawing.Size(329, 21)
        Me.ddlProfile.Strict = True
        Me.ddlProfile.TabIndex = 0
        '
        'DrugRandomizerProfileEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(504, 415)
        Me.Controls.Add(Me.chkActiveOnly)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ddlProfile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(460, 454)
        Me.Name = "DrugRandomizerProfileEntry"
        Me.Text = "Drug Randomizer Profile Entry/Edit"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ddlProfile As HintedComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chkInactive As CheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtAlcoholSelectionAlternates As NumericTextbox
    Friend WithEvents ddlAlcoholTestType As HintedComboBox
    Friend WithEvents txtAnnualAlcoholSelectionRate As NumericTextbox
    Friend WithEvents txtDrugSelectionAlternates As NumericTextbox
    Friend WithEvents ddlDrugTestType As HintedComboBox
    Friend WithEvents txtAnnualDrugSelectionRate As NumericTextbox
    Friend WithEvents dtNextOccurrence As DateTimePicker
    Friend WithEvents ddlOccurrence As HintedComboBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents txtId As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnDelete As PermissionButton
    Friend WithEvents btnNew As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents chkActiveOnly As CheckBox
End Class
