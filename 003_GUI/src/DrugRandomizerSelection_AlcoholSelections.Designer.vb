<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerSelection_AlcoholSelections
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
        Me.txtSelected = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPoolSize = New System.Windows.Forms.TextBox()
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
        Me.gvSelections.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colClient, Me.colContractId, Me.colDriver, Me.colSSN, Me.colDriverId})
        Me.gvSelections.Location = New System.Drawing.Point(3, 29)
        Me.gvSelections.Name = "gvSelections"
        Me.gvSelections.Size = New System.Drawing.Size(351, 122)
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
        Me.colDriverId.HeaderText = "Driver Id"
        Me.colDriverId.Name = "colDriverId"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Pool Size:"
        '
        'txtPoolSize
        '
        Me.txtPoolSize.Enabled = False
        Me.txtPoolSize.Location = New System.Drawing.Point(63, 3)
        Me.txtPoolSize.Name = "txtPoolSize"
        Me.txtPoolSize.Size = New System.Drawing.Size(100, 20)
        Me.txtPoolSize.TabIndex = 5
        '
        'DrugRandomizerSelection_AlcoholSelections
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gvSelections)
        Me.Controls.Add(Me.txtSelected)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPoolSize)
        Me.Name = "DrugRandomizerSelection_AlcoholSelections"
        Me.Size = New System.Drawing.Size(357, 154)
        CType(Me.gvSelections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gvSelections As System.Windows.Forms.DataGridView
    Friend WithEvents txtSelected As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPoolSize As System.Windows.Forms.TextBox
    Friend WithEvents colClient As DataGridViewTextBoxColumn
    Friend WithEvents colContractId As DataGridViewTextBoxColumn
    Friend WithEvents colDriver As DataGridViewTextBoxColumn
    Friend WithEvents colSSN As DataGridViewTextBoxColumn
    Friend WithEvents colDriverId As DataGridViewTextBoxColumn
End Class
