<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriverEntry_EmploymentHistory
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gvEmploymentHistory = New System.Windows.Forms.DataGridView()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLegalName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmployer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmployedFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmployedTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalMonths = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirstAttempt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirstAttemptMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinalAttemptMade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinalAttemptMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResultReceived = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResultsReceivedMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvEmploymentHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvEmploymentHistory
        '
        Me.gvEmploymentHistory.AllowUserToAddRows = False
        Me.gvEmploymentHistory.AllowUserToDeleteRows = False
        Me.gvEmploymentHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvEmploymentHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.gvEmploymentHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvEmploymentHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colLegalName, Me.colEmployer, Me.colEmployedFrom, Me.colEmployedTo, Me.colTotalMonths, Me.colFirstAttempt, Me.colFirstAttemptMethod, Me.colFinalAttemptMade, Me.colFinalAttemptMethod, Me.colResultReceived, Me.colResultsReceivedMethod})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvEmploymentHistory.DefaultCellStyle = DataGridViewCellStyle1
        Me.gvEmploymentHistory.Location = New System.Drawing.Point(6, 32)
        Me.gvEmploymentHistory.Name = "gvEmploymentHistory"
        Me.gvEmploymentHistory.Size = New System.Drawing.Size(602, 275)
        Me.gvEmploymentHistory.TabIndex = 9
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(6, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 6
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'colID
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.colID.DefaultCellStyle = DataGridViewCellStyle2
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 43
        '
        'colLegalName
        '
        Me.colLegalName.HeaderText = "Employer Legal Name"
        Me.colLegalName.Name = "colLegalName"
        Me.colLegalName.Width = 98
        '
        'colEmployer
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEmployer.DefaultCellStyle = DataGridViewCellStyle3
        Me.colEmployer.HeaderText = "Employer DBA"
        Me.colEmployer.Name = "colEmployer"
        Me.colEmployer.ReadOnly = True
        Me.colEmployer.Width = 92
        '
        'colEmployedFrom
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colEmployedFrom.DefaultCellStyle = DataGridViewCellStyle4
        Me.colEmployedFrom.HeaderText = "Employed From"
        Me.colEmployedFrom.Name = "colEmployedFrom"
        Me.colEmployedFrom.ReadOnly = True
        Me.colEmployedFrom.Width = 96
        '
        'colEmployedTo
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colEmployedTo.DefaultCellStyle = DataGridViewCellStyle5
        Me.colEmployedTo.HeaderText = "Employed To"
        Me.colEmployedTo.Name = "colEmployedTo"
        Me.colEmployedTo.ReadOnly = True
        Me.colEmployedTo.Width = 87
        '
        'colTotalMonths
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTotalMonths.DefaultCellStyle = DataGridViewCellStyle6
        Me.colTotalMonths.HeaderText = "Total Months"
        Me.colTotalMonths.Name = "colTotalMonths"
        Me.colTotalMonths.Width = 87
        '
        'colFirstAttempt
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFirstAttempt.DefaultCellStyle = DataGridViewCellStyle7
        Me.colFirstAttempt.HeaderText = "First Atttempt Made"
        Me.colFirstAttempt.Name = "colFirstAttempt"
        Me.colFirstAttempt.Width = 113
        '
        'colFirstAttemptMethod
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFirstAttemptMethod.DefaultCellStyle = DataGridViewCellStyle8
        Me.colFirstAttemptMethod.HeaderText = "First Attempt Method"
        Me.colFirstAttemptMethod.Name = "colFirstAttemptMethod"
        Me.colFirstAttemptMethod.Width = 118
        '
        'colFinalAttemptMade
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFinalAttemptMade.DefaultCellStyle = DataGridViewCellStyle9
        Me.colFinalAttemptMade.HeaderText = "Final Attempt Made"
        Me.colFinalAttemptMade.Name = "colFinalAttemptMade"
        Me.colFinalAttemptMade.Width = 113
        '
        'colFinalAttemptMethod
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFinalAttemptMethod.DefaultCellStyle = DataGridViewCellStyle10
        Me.colFinalAttemptMethod.HeaderText = "Final Attempt Method"
        Me.colFinalAttemptMethod.Name = "colFinalAttemptMethod"
        Me.colFinalAttemptMethod.Width = 121
        '
        'colResultReceived
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colResultReceived.DefaultCellStyle = DataGridViewCellStyle11
        Me.colResultReceived.HeaderText = "Results Received"
        Me.colResultReceived.Name = "colResultReceived"
        Me.colResultReceived.Width = 106
        '
        'colResultsReceivedMethod
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colResultsReceivedMethod.DefaultCellStyle = DataGridViewCellStyle12
        Me.colResultsReceivedMethod.HeaderText = "Results Received Method"
        Me.colResultsReceivedMethod.Name = "colResultsReceivedMethod"
        Me.colResultsReceivedMethod.Width = 141
        '
        'DriverEntry_EmploymentHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gvEmploymentHistory)
        Me.Controls.Add(Me.btnNew)
        Me.Name = "DriverEntry_EmploymentHistory"
        Me.Size = New System.Drawing.Size(621, 321)
        CType(Me.gvEmploymentHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gvEmploymentHistory As DataGridView
    Friend WithEvents btnNew As Button
    Friend WithEvents colID As DataGridViewTextBoxColumn
    Friend WithEvents colLegalName As DataGridViewTextBoxColumn
    Friend WithEvents colEmployer As DataGridViewTextBoxColumn
    Friend WithEvents colEmployedFrom As DataGridViewTextBoxColumn
    Friend WithEvents colEmployedTo As DataGridViewTextBoxColumn
    Friend WithEvents colTotalMonths As DataGridViewTextBoxColumn
    Friend WithEvents colFirstAttempt As DataGridViewTextBoxColumn
    Friend WithEvents colFirstAttemptMethod As DataGridViewTextBoxColumn
    Friend WithEvents colFinalAttemptMade As DataGridViewTextBoxColumn
    Friend WithEvents colFinalAttemptMethod As DataGridViewTextBoxColumn
    Friend WithEvents colResultReceived As DataGridViewTextBoxColumn
    Friend WithEvents colResultsReceivedMethod As DataGridViewTextBoxColumn
End Class
