<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerNavigator_AlcoholSelections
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
        Me.gvSelections = New System.Windows.Forms.DataGridView()
        Me.colClient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContractId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriverId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvSelections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvSelections
        '
        Me.gvSelections.AllowUserToAddRows = False
        Me.gvSelections.AllowUserToDeleteRows = False
        Me.gvSelections.AllowUserToOrderColumns = True
        Me.gvSelections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvSelections.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSelections.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colClient, Me.colContractId, Me.colDriver, Me.colSSN, Me.colDriverId, Me.Column1, Me.Column2})
        Me.gvSelections.Location = New System.Drawing.Point(3, 3)
        Me.gvSelections.Name = "gvSelections"
        Me.gvSelections.Size = New System.Drawing.Size(351, 148)
        Me.gvSelections.TabIndex = 9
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
        'Column1
        '
        Me.Column1.HeaderText = "Completed"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Status"
        Me.Column2.Name = "Column2"
        '
        'DrugRandomizerNavigator_AlcoholSelections
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gvSelections)
        Me.Name = "DrugRandomizerNavigator_AlcoholSelections"
        Me.Size = New System.Drawing.Size(357, 154)
        CType(Me.gvSelections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvSelections As System.Windows.Forms.DataGridView
    Friend WithEvents colClient As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContractId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDriver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDriverId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
