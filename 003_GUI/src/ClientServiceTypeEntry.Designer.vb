<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ClientServiceTypeEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientServiceTypeEntry))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.group = New System.Windows.Forms.GroupBox()
        Me.txtOrder = New GUI.NumericTextbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddlCategory = New HintedComboBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkBillableMileageItem = New System.Windows.Forms.CheckBox()
        Me.txtFrequency = New GUI.NumericTextbox()
        Me.lblEdited = New System.Windows.Forms.Label()
        Me.lblEntered = New System.Windows.Forms.Label()
        Me.lblFrequency = New System.Windows.Forms.Label()
        Me.lblContactType = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEdited = New System.Windows.Forms.TextBox()
        Me.txtEntered = New System.Windows.Forms.TextBox()
        Me.ddlContactType = New HintedComboBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ddlServiceItem = New HintedComboBox()
        Me.validator = New GUI.Validator()
        Me.chkHideOnReport = New System.Windows.Forms.CheckBox()
        Me.group.SuspendLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select:"
        '
        'group
        '
        Me.group.Controls.Add(Me.chkHideOnReport)
        Me.group.Controls.Add(Me.txtOrder)
        Me.group.Controls.Add(Me.Label6)
        Me.group.Controls.Add(Me.ddlCategory)
        Me.group.Controls.Add(Me.txtCode)
        Me.group.Controls.Add(Me.lblCode)
        Me.group.Controls.Add(Me.Label5)
        Me.group.Controls.Add(Me.chkBillableMileageItem)
        Me.group.Controls.Add(Me.txtFrequency)
        Me.group.Controls.Add(Me.lblEdited)
        Me.group.Controls.Add(Me.lblEntered)
        Me.group.Controls.Add(Me.lblFrequency)
        Me.group.Controls.Add(Me.lblContactType)
        Me.group.Controls.Add(Me.Label4)
        Me.group.Controls.Add(Me.Label3)
        Me.group.Controls.Add(Me.Label2)
        Me.group.Controls.Add(Me.txtEdited)
        Me.group.Controls.Add(Me.txtEntered)
        Me.group.Controls.Add(Me.ddlContactType)
        Me.group.Controls.Add(Me.txtDescription)
        Me.group.Controls.Add(Me.txtName)
        Me.group.Controls.Add(Me.txtId)
        Me.group.Location = New System.Drawing.Point(12, 39)
        Me.group.Name = "group"
        Me.group.Size = New System.Drawing.Size(455, 472)
        Me.group.TabIndex = 2
        Me.group.TabStop = False
        '
        'txtOrder
        '
        Me.txtOrder.allowDecimals = False
        Me.txtOrder.Location = New System.Drawing.Point(397, 71)
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.paddedLength = 0
        Me.txtOrder.Size = New System.Drawing.Size(52, 20)
        Me.txtOrder.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(358, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Order:"
        '
        'ddlCategory
        '
        Me.ddlCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlCategory.FormattingEnabled = True
        Me.ddlCategory.Location = New System.Drawing.Point(105, 71)
        Me.ddlCategory.Name = "ddlCategory"
        Me.ddlCategory.Size = New System.Drawing.Size(248, 21)
        Me.ddlCategory.Strict = True
        Me.ddlCategory.TabIndex = 3
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(253, 19)
        Me.txtCode.MaxLength = 50
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(100, 20)
        Me.txtCode.TabIndex = 1
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.Location = New System.Drawing.Point(212, 22)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(35, 13)
        Me.lblCode.TabIndex = 17
        Me.lblCode.Text = "Code:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Category:"
        '
        'chkBillableMileageItem
        '
        Me.chkBillableMileageItem.AutoSize = True
        Me.chkBillableMileageItem.Location = New System.Drawing.Point(225, 369)
        Me.chkBillableMileageItem.Name = "chkBillableMileageItem"
        Me.chkBillableMileageItem.Size = New System.Drawing.Size(122, 17)
        Me.chkBillableMileageItem.TabIndex = 8
        Me.chkBillableMileageItem.Text = "Billable Mileage Item"
        Me.chkBillableMileageItem.UseVisualStyleBackColor = True
        '
        'txtFrequency
        '
        Me.txtFrequency.allowDecimals = False
        Me.txtFrequency.Location = New System.Drawing.Point(105, 365)
        Me.txtFrequency.Name = "txtFrequency"
        Me.txtFrequency.paddedLength = 0
        Me.txtFrequency.Size = New System.Drawing.Size(100, 20)
        Me.txtFrequency.TabIndex = 7
        '
        'lblEdited
        '
        Me.lblEdited.AutoSize = True
        Me.lblEdited.Location = New System.Drawing.Point(59, 444)
        Me.lblEdited.Name = "lblEdited"
        Me.lblEdited.Size = New System.Drawing.Size(40, 13)
        Me.lblEdited.TabIndex = 13
        Me.lblEdited.Text = "Edited:"
        '
        'lblEntered
        '
        Me.lblEntered.AutoSize = True
        Me.lblEntered.Location = New System.Drawing.Point(52, 418)
        Me.lblEntered.Name = "lblEntered"
        Me.lblEntered.Size = New System.Drawing.Size(47, 13)
        Me.lblEntered.TabIndex = 12
        Me.lblEntered.Text = "Entered:"
        '
        'lblFrequency
        '
        Me.lblFrequency.AutoSize = True
        Me.lblFrequency.Location = New System.Drawing.Point(6, 368)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(93, 13)
        Me.lblFrequency.TabIndex = 11
        Me.lblFrequency.Text = "Frequency (Days):"
        '
        'lblContactType
        '
        Me.lblContactType.AutoSize = True
        Me.lblContactType.Location = New System.Drawing.Point(25, 341)
        Me.lblContactType.Name = "lblContactType"
        Me.lblContactType.Size = New System.Drawing.Size(74, 13)
        Me.lblContactType.TabIndex = 10
        Me.lblContactType.Text = "Contact Type:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Description:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "ID:"
        '
        'txtEdited
        '
        Me.txtEdited.Enabled = False
        Me.txtEdited.Location = New System.Drawing.Point(105, 441)
        Me.txtEdited.Name = "txtEdited"
        Me.txtEdited.Size = New System.Drawing.Size(248, 20)
        Me.txtEdited.TabIndex = 10
        '
        'txtEntered
        '
        Me.txtEntered.Enabled = False
        Me.txtEntered.Location = New System.Drawing.Point(105, 415)
        Me.txtEntered.Name = "txtEntered"
        Me.txtEntered.Size = New System.Drawing.Size(248, 20)
        Me.txtEntered.TabIndex = 9
        '
        'ddlContactType
        '
        Me.ddlContactType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlContactType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlContactType.FormattingEnabled = True
        Me.ddlContactType.Location = New System.Drawing.Point(105, 338)
        Me.ddlContactType.Name = "ddlContactType"
        Me.ddlContactType.Size = New System.Drawing.Size(248, 21)
        Me.ddlContactType.Strict = True
        Me.ddlContactType.TabIndex = 6
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(105, 98)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(344, 234)
        Me.txtDescription.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(105, 45)
        Me.txtName.MaxLength = 250
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(344, 20)
        Me.txtName.TabIndex = 2
        '
        'txtId
        '
        Me.txtId.Enabled = False
        Me.txtId.Location = New System.Drawing.Point(105, 19)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(65, 20)
        Me.txtId.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(149, 517)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(230, 517)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(311, 517)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(392, 517)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'ddlServiceItem
        '
        Me.ddlServiceItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlServiceItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlServiceItem.FormattingEnabled = True
        Me.ddlServiceItem.Location = New System.Drawing.Point(58, 12)
        Me.ddlServiceItem.Name = "ddlServiceItem"
        Me.ddlServiceItem.Size = New System.Drawing.Size(403, 21)
        Me.ddlServiceItem.Strict = True
        Me.ddlServiceItem.TabIndex = 0
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'chkHideOnReport
        '
        Me.chkHideOnReport.AutoSize = True
        Me.chkHideOnReport.Location = New System.Drawing.Point(105, 392)
        Me.chkHideOnReport.Name = "chkHideOnReport"
        Me.chkHideOnReport.Size = New System.Drawing.Size(171, 17)
        Me.chkHideOnReport.TabIndex = 19
        Me.chkHideOnReport.Text = "Hide On Service Profile Report"
        Me.chkHideOnReport.UseVisualStyleBackColor = True
        '
        'ClientServiceTypeEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(479, 552)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.group)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddlServiceItem)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(402, 407)
        Me.Name = "ClientServiceTypeEntry"
        Me.Text = "Client Service Type Entry/Edit"
        Me.group.ResumeLayout(False)
        Me.group.PerformLayout()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlServiceItem As HintedComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents group As GroupBox
    Friend WithEvents lblEdited As Label
    Friend WithEvents lblEntered As Label
    Friend WithEvents lblFrequency As Label
    Friend WithEvents lblContactType As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtEdited As TextBox
    Friend WithEvents txtEntered As TextBox
    Friend WithEvents ddlContactType As HintedComboBox
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents txtId As TextBox
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnNew As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents txtFrequency As NumericTextbox
    Friend WithEvents validator As Validator
    Friend WithEvents chkBillableMileageItem As CheckBox
    Friend WithEvents txtCode As TextBox
    Friend WithEvents lblCode As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ddlCategory As HintedComboBox
    Friend WithEvents txtOrder As NumericTextbox
    Friend WithEvents Label6 As Label
    Friend WithEvents chkHideOnReport As CheckBox
End Class
