<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VendorFileProcess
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
        Dim NameLabel As System.Windows.Forms.Label
        Dim CityLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VendorFileProcess))
        Me.Label60 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.cmbVendor = New System.Windows.Forms.ComboBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.cmbSpecimenIDColumn = New System.Windows.Forms.ComboBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.dgResults = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        NameLabel = New System.Windows.Forms.Label()
        CityLabel = New System.Windows.Forms.Label()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        NameLabel.AutoSize = True
        NameLabel.Location = New System.Drawing.Point(18, 46)
        NameLabel.Name = "NameLabel"
        NameLabel.Size = New System.Drawing.Size(122, 13)
        NameLabel.TabIndex = 444
        NameLabel.Text = "File Name (CSV Format):"
        '
        'CityLabel
        '
        CityLabel.AutoSize = True
        CityLabel.Location = New System.Drawing.Point(18, 72)
        CityLabel.Name = "CityLabel"
        CityLabel.Size = New System.Drawing.Size(109, 13)
        CityLabel.TabIndex = 463
        CityLabel.Text = "Specimen ID Column:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(18, 15)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(44, 13)
        Me.Label60.TabIndex = 443
        Me.Label60.Text = "Vendor:"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(600, 47)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(119, 29)
        Me.btnExit.TabIndex = 442
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(600, 12)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(119, 29)
        Me.btnProcess.TabIndex = 440
        Me.btnProcess.Text = "Process File"
        Me.btnProcess.UseVisualStyleBackColor = True
        '
        'cmbVendor
        '
        Me.cmbVendor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVendor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVendor.FormattingEnabled = True
        Me.cmbVendor.Location = New System.Drawing.Point(147, 12)
        Me.cmbVendor.Name = "cmbVendor"
        Me.cmbVendor.Size = New System.Drawing.Size(426, 21)
        Me.cmbVendor.TabIndex = 438
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(147, 43)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(426, 20)
        Me.txtFileName.TabIndex = 439
        '
        'cmbSpecimenIDColumn
        '
        Me.cmbSpecimenIDColumn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSpecimenIDColumn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSpecimenIDColumn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpecimenIDColumn.FormattingEnabled = True
        Me.cmbSpecimenIDColumn.Location = New System.Drawing.Point(147, 69)
        Me.cmbSpecimenIDColumn.Name = "cmbSpecimenIDColumn"
        Me.cmbSpecimenIDColumn.Size = New System.Drawing.Size(93, 21)
        Me.cmbSpecimenIDColumn.TabIndex = 462
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(470, 69)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(103, 29)
        Me.btnBrowse.TabIndex = 464
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'dgResults
        '
        Me.dgResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResults.Location = New System.Drawing.Point(12, 117)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.Size = New System.Drawing.Size(704, 298)
        Me.dgResults.TabIndex = 465
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'VendorFileProcess
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(728, 427)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(CityLabel)
        Me.Controls.Add(Me.cmbSpecimenIDColumn)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.cmbVendor)
        Me.Controls.Add(NameLabel)
        Me.Controls.Add(Me.txtFileName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(744, 466)
        Me.Name = "VendorFileProcess"
        Me.Text = "Vendor File Process"
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents cmbVendor As System.Windows.Forms.ComboBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmbSpecimenIDColumn As System.Windows.Forms.ComboBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents dgResults As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
