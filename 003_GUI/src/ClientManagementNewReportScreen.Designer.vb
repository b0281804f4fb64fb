<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientManagementNewReportScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClientManagementNewReportScreen))
        Me.chkExport = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.chkHidePricing = New System.Windows.Forms.CheckBox()
        Me.dtVisitEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtVisitStart = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddlSpecialist = New GUI.HintedComboBox()
        Me.SuspendLayout()
        '
        'chkExport
        '
        Me.chkExport.AutoSize = True
        Me.chkExport.Location = New System.Drawing.Point(136, 87)
        Me.chkExport.Name = "chkExport"
        Me.chkExport.Size = New System.Drawing.Size(95, 17)
        Me.chkExport.TabIndex = 41
        Me.chkExport.Text = "Export Friendly"
        Me.chkExport.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(185, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "to"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Date:"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(271, 130)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 35
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(190, 130)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 34
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'chkHidePricing
        '
        Me.chkHidePricing.AutoSize = True
        Me.chkHidePricing.Checked = True
        Me.chkHidePricing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHidePricing.Location = New System.Drawing.Point(37, 87)
        Me.chkHidePricing.Name = "chkHidePricing"
        Me.chkHidePricing.Size = New System.Drawing.Size(83, 17)
        Me.chkHidePricing.TabIndex = 32
        Me.chkHidePricing.Text = "Hide Pricing"
        Me.chkHidePricing.UseVisualStyleBackColor = True
        '
        'dtVisitEnd
        '
        Me.dtVisitEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVisitEnd.Location = New System.Drawing.Point(207, 35)
        Me.dtVisitEnd.Name = "dtVisitEnd"
        Me.dtVisitEnd.Size = New System.Drawing.Size(100, 20)
        Me.dtVisitEnd.TabIndex = 31
        '
        'dtVisitStart
        '
        Me.dtVisitStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVisitStart.Location = New System.Drawing.Point(75, 35)
        Me.dtVisitStart.Name = "dtVisitStart"
        Me.dtVisitStart.Size = New System.Drawing.Size(100, 20)
        Me.dtVisitStart.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Specialist:"
        '
        'ddlSpecialist
        '
        Me.ddlSpecialist.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlSpecialist.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlSpecialist.FormattingEnabled = True
        Me.ddlSpecialist.Location = New System.Drawing.Point(75, 8)
        Me.ddlSpecialist.Name = "ddlSpecialist"
        Me.ddlSpecialist.Size = New System.Drawing.Size(248, 21)
        Me.ddlSpecialist.Strict = True
        Me.ddlSpecialist.TabIndex = 42
        '
        'ClientManagementNewReportScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 165)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddlSpecialist)
        Me.Controls.Add(Me.chkExport)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.chkHidePricing)
        Me.Controls.Add(Me.dtVisitEnd)
        Me.Controls.Add(Me.dtVisitStart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ClientManagementNewReportScreen"
        Me.Text = "Client Management New Report Screen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkExport As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnExit As Button
    Friend WithEvents btnPrint As Button
    Friend WithEvents chkHidePricing As CheckBox
    Friend WithEvents dtVisitEnd As DateTimePicker
    Friend WithEvents dtVisitStart As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents ddlSpecialist As HintedComboBox
End Class
