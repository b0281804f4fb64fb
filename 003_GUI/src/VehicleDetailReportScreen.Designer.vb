<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleDetailReportScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VehicleDetailReportScreen))
        Me.lstContracts = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gvCopy = New System.Windows.Forms.DataGridView()
        Me.colContract = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMake = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPAIDue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTagExpires = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTireSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutOfSvcDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSuspendedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLeasedOwned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGVWR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstContracts
        '
        Me.lstContracts.FormattingEnabled = True
        Me.lstContracts.Location = New System.Drawing.Point(73, 12)
        Me.lstContracts.Name = "lstContracts"
        Me.lstContracts.Size = New System.Drawing.Size(247, 304)
        Me.lstContracts.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Contracts:"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(73, 328)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 2
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Location = New System.Drawing.Point(245, 328)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectNone.TabIndex = 3
        Me.btnSelectNone.Text = "Select None"
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(73, 363)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 4
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(160, 363)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(245, 363)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gvCopy
        '
        Me.gvCopy.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.gvCopy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvCopy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colContract, Me.colUnit, Me.colYear, Me.colMake, Me.colModel, Me.colVIN, Me.colPAIDue, Me.colTag, Me.colTagExpires, Me.colTireSize, Me.colType, Me.colLocation, Me.colOutOfSvcDate, Me.colSuspendedDate, Me.colLeasedOwned, Me.colNotes, Me.colGVWR})
        Me.gvCopy.Location = New System.Drawing.Point(12, 328)
        Me.gvCopy.Name = "gvCopy"
        Me.gvCopy.ReadOnly = True
        Me.gvCopy.Size = New System.Drawing.Size(55, 58)
        Me.gvCopy.TabIndex = 7
        Me.gvCopy.TabStop = False
        Me.gvCopy.Visible = False
        '
        'colContract
        '
        Me.colContract.HeaderText = "Contract"
        Me.colContract.Name = "colContract"
        Me.colContract.ReadOnly = True
        '
        'colUnit
        '
        Me.colUnit.HeaderText = "Unit"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.ReadOnly = True
        '
        'colYear
        '
        Me.colYear.HeaderText = "Year"
        Me.colYear.Name = "colYear"
        Me.colYear.ReadOnly = True
        '
        'colMake
        '
        Me.colMake.HeaderText = "Make"
        Me.colMake.Name = "colMake"
        Me.colMake.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        '
        'colVIN
        '
        Me.colVIN.HeaderText = "VIN"
        Me.colVIN.Name = "colVIN"
        Me.colVIN.ReadOnly = True
        '
        'colPAIDue
        '
        Me.colPAIDue.HeaderText = "PAI Due"
        Me.colPAIDue.Name = "colPAIDue"
        Me.colPAIDue.ReadOnly = True
        '
        'colTag
        '
        Me.colTag.HeaderText = "Tag"
        Me.colTag.Name = "colTag"
        Me.colTag.ReadOnly = True
        '
        'colTagExpires
        '
        Me.colTagExpires.HeaderText = "Tag Expires"
        Me.colTagExpires.Name = "colTagExpires"
        Me.colTagExpires.ReadOnly = True
        '
        'colTireSize
        '
        Me.colTireSize.HeaderText = "Tire Size"
        Me.colTireSize.Name = "colTireSize"
        Me.colTireSize.ReadOnly = True
        '
        'colType
        '
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        '
        'colLocation
        '
        Me.colLocation.HeaderText = "Location"
        Me.colLocation.Name = "colLocation"
        Me.colLocation.ReadOnly = True
        '
        'colOutOfSvcDate
        '
        Me.colOutOfSvcDate.HeaderText = "Out of Svc Date"
        Me.colOutOfSvcDate.Name = "colOutOfSvcDate"
        Me.colOutOfSvcDate.ReadOnly = True
        '
        'colSuspendedDate
        '
        Me.colSuspendedDate.HeaderText = "Suspended Date"
        Me.colSuspendedDate.Name = "colSuspendedDate"
        Me.colSuspendedDate.ReadOnly = True
        '
        'colLeasedOwned
        '
        Me.colLeasedOwned.HeaderText = "Leased/Owned"
        Me.colLeasedOwned.Name = "colLeasedOwned"
        Me.colLeasedOwned.ReadOnly = True
        '
        'colNotes
        '
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        Me.colNotes.ReadOnly = True
        '
        'colGVWR
        '
        Me.colGVWR.HeaderText = "GVWR"
        Me.colGVWR.Name = "colGVWR"
        Me.colGVWR.ReadOnly = True
        '
        'VehicleDetailReportScreen
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(332, 395)
        Me.Controls.Add(Me.gvCopy)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.btnSelectNone)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstContracts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VehicleDetailReportScreen"
        Me.Text = "Vehicle Detail Report"
        CType(Me.gvCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lstContracts As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gvCopy As System.Windows.Forms.DataGridView
    Friend WithEvents colContract As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMake As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPAIDue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTagExpires As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTireSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutOfSvcDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSuspendedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLeasedOwned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGVWR As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
