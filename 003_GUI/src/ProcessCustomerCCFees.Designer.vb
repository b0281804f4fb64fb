<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessCustomerCCFees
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessCustomerCCFees))
        Me.dgResults = New System.Windows.Forms.DataGridView()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.ddlType = New HintedComboBox()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.btnGenerate = New System.Windows.Forms.Button()
        NameLabel = New System.Windows.Forms.Label()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        NameLabel.AutoSize = True
        NameLabel.Location = New System.Drawing.Point(17, 55)
        NameLabel.Name = "NameLabel"
        NameLabel.Size = New System.Drawing.Size(128, 13)
        NameLabel.TabIndex = 482
        NameLabel.Text = "File Name (XLSX Format):"
        '
        'dgResults
        '
        Me.dgResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResults.Location = New System.Drawing.Point(11, 123)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.Size = New System.Drawing.Size(1007, 292)
        Me.dgResults.TabIndex = 485
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(647, 47)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(119, 29)
        Me.btnBrowse.TabIndex = 484
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(897, 11)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(119, 29)
        Me.btnExit.TabIndex = 481
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(772, 47)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(119, 29)
        Me.btnProcess.TabIndex = 480
        Me.btnProcess.Text = "Process File"
        Me.btnProcess.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(146, 52)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(495, 20)
        Me.txtFileName.TabIndex = 479
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(75, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 488
        Me.Label7.Text = "Contact Item:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(568, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 489
        Me.Label1.Text = "Rate:"
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(607, 11)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(60, 20)
        Me.txtRate.TabIndex = 490
        Me.txtRate.Text = ".04"
        '
        'ddlType
        '
        Me.ddlType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlType.FormattingEnabled = True
        Me.ddlType.Location = New System.Drawing.Point(146, 11)
        Me.ddlType.Name = "ddlType"
        Me.ddlType.Size = New System.Drawing.Size(416, 21)
        Me.ddlType.Strict = True
        Me.ddlType.TabIndex = 487
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(10, 88)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(103, 29)
        Me.btnSelectAll.TabIndex = 492
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Location = New System.Drawing.Point(119, 88)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(103, 29)
        Me.btnSelectNone.TabIndex = 491
        Me.btnSelectNone.Text = "Select None"
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(897, 47)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(119, 29)
        Me.btnGenerate.TabIndex = 493
        Me.btnGenerate.Text = "Generate Contacts"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'ProcessCustomerCCFees
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 427)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.btnSelectNone)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ddlType)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(NameLabel)
        Me.Controls.Add(Me.txtFileName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ProcessCustomerCCFees"
        Me.Text = "ProcessCustomerCCFees"
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgResults As DataGridView
    Friend WithEvents btnBrowse As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents btnProcess As Button
    Friend WithEvents txtFileName As TextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label7 As Label
    Friend WithEvents ddlType As HintedComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtRate As TextBox
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents btnSelectNone As Button
    Friend WithEvents btnGenerate As Button
End Class
