<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactTaskTypeEntry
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientContactTaskTypeEntry))
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabs = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.tabPricingByState = New System.Windows.Forms.TabPage
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.gvMVRPrices = New System.Windows.Forms.DataGridView
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.tabGeneral_Contents = New GUI.ClientContactTaskTypeEntry_General
        Me.tabPricingByState_Contents = New GUI.ClientContactTaskTypeEntry_PricingByState
        Me.ddlType = New GUI.HintedComboBox
        Me.validator = New GUI.Validator()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsDefault = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabs.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabPricingByState.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.gvMVRPrices, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabGeneral)
        Me.tabs.Controls.Add(Me.tabPricingByState)
        Me.tabs.Controls.Add(Me.TabPage1)
        Me.tabs.Location = New System.Drawing.Point(12, 39)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(514, 294)
        Me.tabs.TabIndex = 2
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.tabGeneral_Contents)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(506, 268)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'tabPricingByState
        '
        Me.tabPricingByState.Controls.Add(Me.tabPricingByState_Contents)
        Me.tabPricingByState.Location = New System.Drawing.Point(4, 22)
        Me.tabPricingByState.Name = "tabPricingByState"
        Me.tabPricingByState.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPricingByState.Size = New System.Drawing.Size(506, 268)
        Me.tabPricingByState.TabIndex = 1
        Me.tabPricingByState.Text = "Pricing By State"
        Me.tabPricingByState.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gvMVRPrices)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(506, 268)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "MVR Pricing By State/Type"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gvMVRPrices
        '
        Me.gvMVRPrices.AllowUserToAddRows = False
        Me.gvMVRPrices.AllowUserToDeleteRows = False
        Me.gvMVRPrices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvMVRPrices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvMVRPrices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colState, Me.colType, Me.colIsDefault, Me.colPrice, Me.colDesc})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvMVRPrices.DefaultCellStyle = DataGridViewCellStyle17
        Me.gvMVRPrices.Location = New System.Drawing.Point(3, 3)
        Me.gvMVRPrices.Name = "gvMVRPrices"
        Me.gvMVRPrices.Size = New System.Drawing.Size(500, 262)
        Me.gvMVRPrices.TabIndex = 1
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(208, 351)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(289, 351)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(370, 351)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(451, 351)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'tabGeneral_Contents
        '
        Me.tabGeneral_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabGeneral_Contents.Location = New System.Drawing.Point(6, 3)
        Me.tabGeneral_Contents.Name = "tabGeneral_Contents"
        Me.tabGeneral_Contents.onValidation = Nothing
        Me.tabGeneral_Contents.Size = New System.Drawing.Size(494, 259)
        Me.tabGeneral_Contents.TabIndex = 0
        '
        'tabPricingByState_Contents
        '
        Me.tabPricingByState_Contents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabPricingByState_Contents.Location = New System.Drawing.Point(6, 6)
        Me.tabPricingByState_Contents.Name = "tabPricingByState_Contents"
        Me.tabPricingByState_Contents.Size = New System.Drawing.Size(494, 256)
        Me.tabPricingByState_Contents.TabIndex = 0
        '
        'ddlType
        '
        Me.ddlType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlType.FormattingEnabled = True
        Me.ddlType.Location = New System.Drawing.Point(58, 12)
        Me.ddlType.Name = "ddlType"
        Me.ddlType.Size = New System.Drawing.Size(464, 21)
        Me.ddlType.Strict = True
        Me.ddlType.TabIndex = 0
        '
        'validator
        '
        Me.validator.ContainerControl = Me
        Me.validator.Enabled = True
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colState
        '
        Me.colState.HeaderText = "State"
        Me.colState.Name = "colState"
        Me.colState.ReadOnly = True
        Me.colState.Width = 50
        '
        'colType
        '
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.Width = 50
        '
        'colIsDefault
        '
        Me.colIsDefault.HeaderText = "Default"
        Me.colIsDefault.Name = "colIsDefault"
        Me.colIsDefault.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIsDefault.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colPrice
        '
        DataGridViewCellStyle18.Format = "C2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle18
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        '
        'colDesc
        '
        Me.colDesc.HeaderText = "Description"
        Me.colDesc.Name = "colDesc"
        Me.colDesc.Width = 300
        '
        'ClientContactTaskTypeEntry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(538, 386)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.tabs)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddlType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(402, 425)
        Me.Name = "ClientContactTaskTypeEntry"
        Me.Text = "Client Contact Task Type Entry/Edit"
        Me.tabs.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabPricingByState.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.gvMVRPrices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.validator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddlType As HintedComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tabPricingByState As System.Windows.Forms.TabPage
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tabGeneral_Contents As GUI.ClientContactTaskTypeEntry_General
    Friend WithEvents tabPricingByState_Contents As GUI.ClientContactTaskTypeEntry_PricingByState
    Friend WithEvents validator As GUI.Validator
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents gvMVRPrices As System.Windows.Forms.DataGridView
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsDefault As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDesc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
