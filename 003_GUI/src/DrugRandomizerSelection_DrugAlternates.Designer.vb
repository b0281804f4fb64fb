<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerSelection_DrugAlternates
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.gvAlternates = New System.Windows.Forms.DataGridView()
        Me.txtSelected = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.colClient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContractId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriverId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvAlternates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvAlternates
        '
        Me.gvAlternates.AllowUserToAddRows = False
        Me.gvAlternates.AllowUserToDeleteRows = False
        Me.gvAlternates.AllowUserToOrderColumns = True
        Me.gvAlternates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvAlternates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAlternates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colClient, Me.colContractId, Me.colDriver, Me.colSSN, Me.colDriverId})
        Me.gvAlternates.Location = New System.Drawing.Point(3, 29)
        Me.gvAlternates.Name = "gvAlternates"
        Me.gvAlternates.Size = New System.Drawing.Size(339, 120)
        Me.gvAlternates.TabIndex = 9
        '
        'txtSelected
        '
        Me.txtSelected.Enabled = False
        Me.txtSelected.Location = New System.Drawing.Point(233, 3)
        Me.txtSelected.Name = "txtSelected"
        Me.txtSelected.Size = New System.Drawing.Size(100, 20)
        Me.txtSelected.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(175, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Selected:"
        '
        'colClient
        '
        Me.colClient.HeaderText = "Client"
        Me.colClient.Name = "colClient"
        '
        'colContractId
        '
        Me.colContractId.HeaderText = "Contract Id"
        Me.colContractId.Name = "colContractId"
        '
        'colDriver
        '
        Me.colDriver.HeaderText = "Driver"
        Me.colDriver.Name = "colDriver"
        '
        'colSSN
        '
        Me.colSSN.HeaderText = "SSN"
        Me.colSSN.Name = "colSSN"
        '
        'colDriverId
        '
        Me.colDriverId.HeaderText = "Driver Id"
        Me.colDriverId.Name = "colDriverId"
        '
        'DrugRandomizerSelection_DrugAlternates
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gvAlternates)
        Me.Controls.Add(Me.txtSelected)
        Me.Controls.Add(Me.Label2)
        Me.Name = "DrugRandomizerSelection_DrugAlternates"
        Me.Size = New System.Drawing.Size(345, 152)
        CType(Me.gvAlternates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gvAlternates As System.Windows.Forms.DataGridView
    Friend WithEvents txtSelected As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents colClient As DataGridViewTextBoxColumn
    Friend WithEvents colContractId As DataGridViewTextBoxColumn
    Friend WithEvents colDriver As DataGridViewTextBoxColumn
    Friend WithEvents colSSN As DataGridViewTextBoxColumn
    Friend WithEvents colDriverId As DataGridViewTextBoxColumn
End Class
