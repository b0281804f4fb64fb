<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerNavigator_AlcoholAlternates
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
        Me.gvAlternates.Location = New System.Drawing.Point(3, 3)
        Me.gvAlternates.Name = "gvAlternates"
        Me.gvAlternates.Size = New System.Drawing.Size(338, 125)
        Me.gvAlternates.TabIndex = 12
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
        Me.colDriverId.HeaderText = "Test Name"
        Me.colDriverId.Name = "colDriverId"
        '
        'DrugRandomizerNavigator_AlcoholAlternates
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gvAlternates)
        Me.Name = "DrugRandomizerNavigator_AlcoholAlternates"
        Me.Size = New System.Drawing.Size(344, 131)
        CType(Me.gvAlternates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvAlternates As System.Windows.Forms.DataGridView
    Friend WithEvents colClient As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContractId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDriver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDriverId As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
