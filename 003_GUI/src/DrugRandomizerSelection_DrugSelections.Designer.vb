<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrugRandomizerSelection_DrugSelections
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
        Me.txtPoolSize = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSelected = New System.Windows.Forms.TextBox()
        Me.gvSelections = New System.Windows.Forms.DataGridView()
        Me.colClient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContractId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDriverId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvSelections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPoolSize
        '
        Me.txtPoolSize.Enabled = False
        Me.txtPoolSize.Location = New System.Drawing.Point(63, 3)
        Me.txtPoolSize.Name = "txtPoolSize"
        Me.txtPoolSize.Size = New System.Drawing.Size(100, 20)
        Me.txtPoolSize.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Pool Size:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(175, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Selected:"
        '
        'txtSelected
        '
        Me.txtSelected.Enabled = False
        Me.txtSelected.Location = New System.Drawing.Point(233, 3)
        Me.txtSelected.Name = "txtSelected"
        Me.txtSelected.Size = New System.Drawing.Size(100, 20)
        Me.txtSelected.TabIndex = 3
        '
        'gvSelections
        '
        Me.gvSelections.AllowUserToAddRows = False
        Me.gvSelections.AllowUserToDeleteRows = False
        Me.gvSelections.AllowUserToOrderColumns = True
        Me.gvSelections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvSelections.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSelections.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colClient, Me.colContractId, Me.colDriver, Me.colSSN, Me.colDriverId})
        Me.gvSelections.Location = New System.Drawing.Point(3, 29)
        Me.gvSelections.Name = "gvSelections"
        Me.gvSelections.ReadOnly = True
        Me.gvSelections.Size = New System.Drawing.Size(338, 160)
        Me.gvSelections.TabIndex = 4
        '
        'colClient
        '
        Me.colClient.HeaderText = "Client"
        Me.colClient.Name = "colClient"
        Me.colClient.ReadOnly = True
        '
        'colContractId
        '
        Me.colContractId.HeaderText = "Contract Id"
        Me.colContractId.Name = "colContractId"
        Me.colContractId.ReadOnly = True
        '
        'colDriver
        '
        Me.colDriver.HeaderText = "Driver"
        Me.colDriver.Name = "colDriver"
        Me.colDriver.ReadOnly = True
        '
        'colSSN
        '
        Me.colSSN.HeaderText = "SSN"
        Me.colSSN.Name = "colSSN"
        Me.colSSN.ReadOnly = True
        '
        'colDriverId
        '
        Me.colDriverId.HeaderText = "Driver Id"
        Me.colDriverId.Name = "colDriverId"
        Me.colDriverId.ReadOnly = True
        '
        'DrugRandomizerSelection_DrugSelections
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gvSelections)
        Me.Controls.Add(Me.txtSelected)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPoolSize)
        Me.Name = "DrugRandomizerSelection_DrugSelections"
        Me.Size = New System.Drawing.Size(344, 192)
        CType(Me.gvSelections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtPoolSize As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtSelected As TextBox
    Friend WithEvents gvSelections As DataGridView
    Friend WithEvents colClient As DataGridViewTextBoxColumn
    Friend WithEvents colContractId As DataGridViewTextBoxColumn
    Friend WithEvents colDriver As DataGridViewTextBoxColumn
    Friend WithEvents colSSN As DataGridViewTextBoxColumn
    Friend WithEvents colDriverId As DataGridViewTextBoxColumn
End Class
