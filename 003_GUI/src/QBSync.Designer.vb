<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QBSync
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QBSync))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gvInvoices1 = New System.Windows.Forms.DataGridView()
        Me.Column17 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemove1 = New System.Windows.Forms.Button()
        Me.btnSend1 = New System.Windows.Forms.Button()
        Me.btnRefresh1 = New System.Windows.Forms.Button()
        Me.btnSelectNone1 = New System.Windows.Forms.Button()
        Me.btnSelectAll1 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.gvInvoices2 = New System.Windows.Forms.DataGridView()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnUpdate2 = New System.Windows.Forms.Button()
        Me.btnRefresh2 = New System.Windows.Forms.Button()
        Me.btnSelectNone2 = New System.Windows.Forms.Button()
        Me.btnSelectAll2 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.gvInvoices3 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colInvoice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemove3 = New System.Windows.Forms.Button()
        Me.btnRemoveFromQB3 = New System.Windows.Forms.Button()
        Me.btnRefresh3 = New System.Windows.Forms.Button()
        Me.btnSelectNone3 = New System.Windows.Forms.Button()
        Me.btnSelectAll3 = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.gvInvoices1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.gvInvoices2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.gvInvoices3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(820, 388)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gvInvoices1)
        Me.TabPage1.Controls.Add(Me.btnRemove1)
        Me.TabPage1.Controls.Add(Me.btnSend1)
        Me.TabPage1.Controls.Add(Me.btnRefresh1)
        Me.TabPage1.Controls.Add(Me.btnSelectNone1)
        Me.TabPage1.Controls.Add(Me.btnSelectAll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(812, 362)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Send New Invoices"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gvInvoices1
        '
        Me.gvInvoices1.AllowUserToAddRows = False
        Me.gvInvoices1.AllowUserToDeleteRows = False
        Me.gvInvoices1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvInvoices1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInvoices1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31})
        Me.gvInvoices1.Location = New System.Drawing.Point(6, 35)
        Me.gvInvoices1.Name = "gvInvoices1"
        Me.gvInvoices1.Size = New System.Drawing.Size(800, 321)
        Me.gvInvoices1.TabIndex = 5
        '
        'Column17
        '
        Me.Column17.HeaderText = "Transfer"
        Me.Column17.Name = "Column17"
        '
        'Column18
        '
        Me.Column18.HeaderText = "Customer"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column19
        '
        Me.Column19.HeaderText = "Invoice"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'Column20
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column20.HeaderText = "Invoice Date"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'Column21
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column21.HeaderText = "Due Date"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        '
        'Column22
        '
        Me.Column22.HeaderText = "PO Number"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'Column23
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column23.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column23.HeaderText = "Subtotal"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        '
        'Column25
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column25.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column25.HeaderText = "Tax"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'Column26
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column26.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column26.HeaderText = "Total"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'Column27
        '
        Me.Column27.HeaderText = "Needs Updated"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        '
        'Column28
        '
        Me.Column28.HeaderText = "QB Ref Number"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        '
        'Column29
        '
        Me.Column29.HeaderText = "Result"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        '
        'Column30
        '
        Me.Column30.HeaderText = "QBTaxItemName"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        '
        'Column31
        '
        Me.Column31.HeaderText = "QB Class"
        Me.Column31.Name = "Column31"
        Me.Column31.ReadOnly = True
        '
        'btnRemove1
        '
        Me.btnRemove1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove1.Location = New System.Drawing.Point(666, 6)
        Me.btnRemove1.Name = "btnRemove1"
        Me.btnRemove1.Size = New System.Drawing.Size(140, 23)
        Me.btnRemove1.TabIndex = 4
        Me.btnRemove1.Text = "Remove from Sync List"
        Me.btnRemove1.UseVisualStyleBackColor = True
        '
        'btnSend1
        '
        Me.btnSend1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend1.Location = New System.Drawing.Point(520, 6)
        Me.btnSend1.Name = "btnSend1"
        Me.btnSend1.Size = New System.Drawing.Size(140, 23)
        Me.btnSend1.TabIndex = 3
        Me.btnSend1.Text = "Send New Invoices to QB"
        Me.btnSend1.UseVisualStyleBackColor = True
        '
        'btnRefresh1
        '
        Me.btnRefresh1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRefresh1.Location = New System.Drawing.Point(369, 6)
        Me.btnRefresh1.Name = "btnRefresh1"
        Me.btnRefresh1.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh1.TabIndex = 2
        Me.btnRefresh1.Text = "Refresh Grid"
        Me.btnRefresh1.UseVisualStyleBackColor = True
        '
        'btnSelectNone1
        '
        Me.btnSelectNone1.Location = New System.Drawing.Point(87, 6)
        Me.btnSelectNone1.Name = "btnSelectNone1"
        Me.btnSelectNone1.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectNone1.TabIndex = 1
        Me.btnSelectNone1.Text = "Select None"
        Me.btnSelectNone1.UseVisualStyleBackColor = True
        '
        'btnSelectAll1
        '
        Me.btnSelectAll1.Location = New System.Drawing.Point(6, 6)
        Me.btnSelectAll1.Name = "btnSelectAll1"
        Me.btnSelectAll1.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll1.TabIndex = 0
        Me.btnSelectAll1.Text = "Select All"
        Me.btnSelectAll1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gvInvoices2)
        Me.TabPage2.Controls.Add(Me.btnUpdate2)
        Me.TabPage2.Controls.Add(Me.btnRefresh2)
        Me.TabPage2.Controls.Add(Me.btnSelectNone2)
        Me.TabPage2.Controls.Add(Me.btnSelectAll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(812, 362)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Update Invoices"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'gvInvoices2
        '
        Me.gvInvoices2.AllowUserToAddRows = False
        Me.gvInvoices2.AllowUserToDeleteRows = False
        Me.gvInvoices2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvInvoices2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInvoices2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.col8, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16})
        Me.gvInvoices2.Location = New System.Drawing.Point(6, 35)
        Me.gvInvoices2.Name = "gvInvoices2"
        Me.gvInvoices2.Size = New System.Drawing.Size(800, 321)
        Me.gvInvoices2.TabIndex = 11
        '
        'Column4
        '
        Me.Column4.HeaderText = "Transfer"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Customer"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Invoice"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "Invoice Date"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'col8
        '
        Me.col8.HeaderText = "Due Date"
        Me.col8.Name = "col8"
        Me.col8.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = "PO Number"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "Subtotal"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.HeaderText = "Tax"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "Total"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.HeaderText = "Needs Updated"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.HeaderText = "QB Ref Number"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.HeaderText = "Result"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.HeaderText = "QBTaxItemName"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.HeaderText = "QB Class"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'btnUpdate2
        '
        Me.btnUpdate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate2.Location = New System.Drawing.Point(666, 6)
        Me.btnUpdate2.Name = "btnUpdate2"
        Me.btnUpdate2.Size = New System.Drawing.Size(140, 23)
        Me.btnUpdate2.TabIndex = 10
        Me.btnUpdate2.Text = "Updating Exiting Invoices"
        Me.btnUpdate2.UseVisualStyleBackColor = True
        '
        'btnRefresh2
        '
        Me.btnRefresh2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRefresh2.Location = New System.Drawing.Point(369, 6)
        Me.btnRefresh2.Name = "btnRefresh2"
        Me.btnRefresh2.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh2.TabIndex = 8
        Me.btnRefresh2.Text = "Refresh Grid"
        Me.btnRefresh2.UseVisualStyleBackColor = True
        '
        'btnSelectNone2
        '
        Me.btnSelectNone2.Location = New System.Drawing.Point(87, 6)
        Me.btnSelectNone2.Name = "btnSelectNone2"
        Me.btnSelectNone2.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectNone2.TabIndex = 7
        Me.btnSelectNone2.Text = "Select None"
        Me.btnSelectNone2.UseVisualStyleBackColor = True
        '
        'btnSelectAll2
        '
        Me.btnSelectAll2.Location = New System.Drawing.Point(6, 6)
        Me.btnSelectAll2.Name = "btnSelectAll2"
        Me.btnSelectAll2.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll2.TabIndex = 6
        Me.btnSelectAll2.Text = "Select All"
        Me.btnSelectAll2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.gvInvoices3)
        Me.TabPage3.Controls.Add(Me.btnRemove3)
        Me.TabPage3.Controls.Add(Me.btnRemoveFromQB3)
        Me.TabPage3.Controls.Add(Me.btnRefresh3)
        Me.TabPage3.Controls.Add(Me.btnSelectNone3)
        Me.TabPage3.Controls.Add(Me.btnSelectAll3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(812, 362)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Delete Old Invoices"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'gvInvoices3
        '
        Me.gvInvoices3.AllowUserToAddRows = False
        Me.gvInvoices3.AllowUserToDeleteRows = False
        Me.gvInvoices3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvInvoices3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInvoices3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.colInvoice, Me.Column2, Me.Column3})
        Me.gvInvoices3.Location = New System.Drawing.Point(6, 35)
        Me.gvInvoices3.Name = "gvInvoices3"
        Me.gvInvoices3.Size = New System.Drawing.Size(800, 321)
        Me.gvInvoices3.TabIndex = 11
        '
        'Column1
        '
        Me.Column1.HeaderText = "Transfer"
        Me.Column1.Name = "Column1"
        '
        'colInvoice
        '
        Me.colInvoice.HeaderText = "Invoice"
        Me.colInvoice.Name = "colInvoice"
        Me.colInvoice.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "QB Ref Number"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Result"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'btnRemove3
        '
        Me.btnRemove3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove3.Location = New System.Drawing.Point(666, 6)
        Me.btnRemove3.Name = "btnRemove3"
        Me.btnRemove3.Size = New System.Drawing.Size(140, 23)
        Me.btnRemove3.TabIndex = 10
        Me.btnRemove3.Text = "Remove from Sync List"
        Me.btnRemove3.UseVisualStyleBackColor = True
        '
        'btnRemoveFromQB3
        '
        Me.btnRemoveFromQB3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveFromQB3.Location = New System.Drawing.Point(499, 6)
        Me.btnRemoveFromQB3.Name = "btnRemoveFromQB3"
        Me.btnRemoveFromQB3.Size = New System.Drawing.Size(161, 23)
        Me.btnRemoveFromQB3.TabIndex = 9
        Me.btnRemoveFromQB3.Text = "Remove Old Invoices From QB"
        Me.btnRemoveFromQB3.UseVisualStyleBackColor = True
        '
        'btnRefresh3
        '
        Me.btnRefresh3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRefresh3.Location = New System.Drawing.Point(348, 6)
        Me.btnRefresh3.Name = "btnRefresh3"
        Me.btnRefresh3.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh3.TabIndex = 8
        Me.btnRefresh3.Text = "Refresh Grid"
        Me.btnRefresh3.UseVisualStyleBackColor = True
        '
        'btnSelectNone3
        '
        Me.btnSelectNone3.Location = New System.Drawing.Point(87, 6)
        Me.btnSelectNone3.Name = "btnSelectNone3"
        Me.btnSelectNone3.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectNone3.TabIndex = 7
        Me.btnSelectNone3.Text = "Select None"
        Me.btnSelectNone3.UseVisualStyleBackColor = True
        '
        'btnSelectAll3
        '
        Me.btnSelectAll3.Location = New System.Drawing.Point(6, 6)
        Me.btnSelectAll3.Name = "btnSelectAll3"
        Me.btnSelectAll3.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll3.TabIndex = 6
        Me.btnSelectAll3.Text = "Select All"
        Me.btnSelectAll3.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(757, 406)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'QBSync
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(844, 441)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(719, 480)
        Me.Name = "QBSync"
        Me.Text = "QuickBooks Sync"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.gvInvoices1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.gvInvoices2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.gvInvoices3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnRemove1 As System.Windows.Forms.Button
    Friend WithEvents btnSend1 As System.Windows.Forms.Button
    Friend WithEvents btnRefresh1 As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone1 As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll1 As System.Windows.Forms.Button
    Friend WithEvents gvInvoices1 As System.Windows.Forms.DataGridView
    Friend WithEvents gvInvoices2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnUpdate2 As System.Windows.Forms.Button
    Friend WithEvents btnRefresh2 As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone2 As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll2 As System.Windows.Forms.Button
    Friend WithEvents gvInvoices3 As System.Windows.Forms.DataGridView
    Friend WithEvents btnRemove3 As System.Windows.Forms.Button
    Friend WithEvents btnRemoveFromQB3 As System.Windows.Forms.Button
    Friend WithEvents btnRefresh3 As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone3 As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll3 As System.Windows.Forms.Button
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colInvoice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
