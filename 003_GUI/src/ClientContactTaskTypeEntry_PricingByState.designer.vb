<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientContactTaskTypeEntry_PricingByState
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gvPrices = New System.Windows.Forms.DataGridView()
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSetToDefault = New System.Windows.Forms.Button()
        CType(Me.gvPrices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvPrices
        '
        Me.gvPrices.AllowUserToAddRows = False
        Me.gvPrices.AllowUserToDeleteRows = False
        Me.gvPrices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvPrices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPrices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colState, Me.colPrice})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPrices.DefaultCellStyle = DataGridViewCellStyle1
        Me.gvPrices.Location = New System.Drawing.Point(3, 3)
        Me.gvPrices.Name = "gvPrices"
        Me.gvPrices.Size = New System.Drawing.Size(334, 155)
        Me.gvPrices.TabIndex = 0
        '
        'colState
        '
        Me.colState.HeaderText = "State"
        Me.colState.Name = "colState"
        Me.colState.ReadOnly = True
        '
        'colPrice
        '
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle2
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        '
        'btnSetToDefault
        '
        Me.btnSetToDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetToDefault.Location = New System.Drawing.Point(343, 3)
        Me.btnSetToDefault.Name = "btnSetToDefault"
        Me.btnSetToDefault.Size = New System.Drawing.Size(70, 79)
        Me.btnSetToDefault.TabIndex = 1
        Me.btnSetToDefault.Text = "Set All States to Default Price"
        Me.btnSetToDefault.UseVisualStyleBackColor = True
        '
        'ClientContactTaskTypeEntry_PricingByState
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.btnSetToDefault)
        Me.Controls.Add(Me.gvPrices)
        Me.Name = "ClientContactTaskTypeEntry_PricingByState"
        Me.Size = New System.Drawing.Size(416, 161)
        CType(Me.gvPrices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gvPrices As DataGridView
    Friend WithEvents btnSetToDefault As Button
    Friend WithEvents colState As DataGridViewTextBoxColumn
    Friend WithEvents colPrice As DataGridViewTextBoxColumn
End Class
