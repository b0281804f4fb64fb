<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesNavigator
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesNavigator))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gvSales = New System.Windows.Forms.DataGridView()
        Me.colProspectID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompanyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClientType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalDrivers = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalVehicles = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSalesStage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNextAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAssignedTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSoldBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceOfLead = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPartner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ddlStaff = New GUI.HintedComboBox()
        Me.ddlStatus = New GUI.HintedComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblLostPerc = New System.Windows.Forms.Label()
        Me.lblLost = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblWonPerc = New System.Windows.Forms.Label()
        Me.lblWon = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblActive = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.gvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(885, 482)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gvSales
        '
        Me.gvSales.AllowUserToAddRows = False
        Me.gvSales.AllowUserToDeleteRows = False
        Me.gvSales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProspectID, Me.colCompanyName, Me.colClientType, Me.colTotalDrivers, Me.colTotalVehicles, Me.colCity, Me.colState, Me.colStatus, Me.colSalesStage, Me.colNextAction, Me.colDate, Me.colAssignedTo, Me.colSoldBy, Me.colSourceOfLead, Me.colReference, Me.colPartner})
        Me.gvSales.Location = New System.Drawing.Point(12, 72)
        Me.gvSales.Name = "gvSales"
        Me.gvSales.Size = New System.Drawing.Size(948, 382)
        Me.gvSales.TabIndex = 4
        '
        'colProspectID
        '
        Me.colProspectID.HeaderText = "Sales Lead ID"
        Me.colProspectID.Name = "colProspectID"
        '
        'colCompanyName
        '
        Me.colCompanyName.HeaderText = "Company Name"
        Me.colCompanyName.Name = "colCompanyName"
        '
        'colClientType
        '
        Me.colClientType.HeaderText = "Client Type"
        Me.colClientType.Name = "colClientType"
        '
        'colTotalDrivers
        '
        Me.colTotalDrivers.HeaderText = "Total Drivers"
        Me.colTotalDrivers.Name = "colTotalDrivers"
        '
        'colTotalVehicles
        '
        Me.colTotalVehicles.HeaderText = "Total Vehicles"
        Me.colTotalVehicles.Name = "colTotalVehicles"
        '
        'colCity
        '
        DataGridViewCellStyle1.Format = "d"
        Me.colCity.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCity.HeaderText = "City"
        Me.colCity.Name = "colCity"
        '
        'colState
        '
        DataGridViewCellStyle2.Format = "d"
        Me.colState.DefaultCellStyle = DataGridViewCellStyle2
        Me.colState.HeaderText = "State"
        Me.colState.Name = "colState"
        '
        'colStatus
        '
        DataGridViewCellStyle3.Format = "d"
        Me.colStatus.DefaultCellStyle = DataGridViewCellStyle3
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        '
        'colSalesStage
        '
        DataGridViewCellStyle4.Format = "d"
        Me.colSalesStage.DefaultCellStyle = DataGridViewCellStyle4
        Me.colSalesStage.HeaderText = "Sales Stage"
        Me.colSalesStage.Name = "colSalesStage"
        '
        'colNextAction
        '
        DataGridViewCellStyle5.Format = "d"
        Me.colNextAction.DefaultCellStyle = DataGridViewCellStyle5
        Me.colNextAction.HeaderText = "Next Action"
        Me.colNextAction.Name = "colNextAction"
        '
        'colDate
        '
        DataGridViewCellStyle6.Format = "d"
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        '
        'colAssignedTo
        '
        DataGridViewCellStyle7.Format = "d"
        Me.colAssignedTo.DefaultCellStyle = DataGridViewCellStyle7
        Me.colAssignedTo.HeaderText = "Assigned To"
        Me.colAssignedTo.Name = "colAssignedTo"
        '
        'colSoldBy
        '
        DataGridViewCellStyle8.Format = "d"
        Me.colSoldBy.DefaultCellStyle = DataGridViewCellStyle8
        Me.colSoldBy.HeaderText = "Sold By"
        Me.colSoldBy.Name = "colSoldBy"
        '
        'colSourceOfLead
        '
        DataGridViewCellStyle9.Format = "d"
        Me.colSourceOfLead.DefaultCellStyle = DataGridViewCellStyle9
        Me.colSourceOfLead.HeaderText = "Source of Lead"
        Me.colSourceOfLead.Name = "colSourceOfLead"
        '
        'colReference
        '
        Me.colReference.HeaderText = "Reference"
        Me.colReference.Name = "colReference"
        '
        'colPartner
        '
        Me.colPartner.HeaderText = "Partner"
        Me.colPartner.Name = "colPartner"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(650, 17)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Status:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddlStaff)
        Me.GroupBox1.Controls.Add(Me.ddlStatus)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(731, 54)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'ddlStaff
        '
        Me.ddlStaff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlStaff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlStaff.FormattingEnabled = True
        Me.ddlStaff.Location = New System.Drawing.Point(386, 19)
        Me.ddlStaff.Name = "ddlStaff"
        Me.ddlStaff.Size = New System.Drawing.Size(248, 21)
        Me.ddlStaff.Strict = True
        Me.ddlStaff.TabIndex = 8
        '
        'ddlStatus
        '
        Me.ddlStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlStatus.FormattingEnabled = True
        Me.ddlStatus.Location = New System.Drawing.Point(71, 19)
        Me.ddlStatus.Name = "ddlStatus"
        Me.ddlStatus.Size = New System.Drawing.Size(248, 21)
        Me.ddlStatus.Strict = True
        Me.ddlStatus.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(340, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Staff:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblLostPerc)
        Me.GroupBox2.Controls.Add(Me.lblLost)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblWonPerc)
        Me.GroupBox2.Controls.Add(Me.lblWon)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblActive)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 460)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(634, 54)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Summary"
        '
        'lblLostPerc
        '
        Me.lblLostPerc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLostPerc.Location = New System.Drawing.Point(566, 23)
        Me.lblLostPerc.Name = "lblLostPerc"
        Me.lblLostPerc.Size = New System.Drawing.Size(57, 16)
        Me.lblLostPerc.TabIndex = 14
        Me.lblLostPerc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLost
        '
        Me.lblLost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLost.Location = New System.Drawing.Point(503, 23)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(57, 16)
        Me.lblLost.TabIndex = 13
        Me.lblLost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(399, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Opportunities Lost:"
        '
        'lblWonPerc
        '
        Me.lblWonPerc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWonPerc.Location = New System.Drawing.Point(324, 22)
        Me.lblWonPerc.Name = "lblWonPerc"
        Me.lblWonPerc.Size = New System.Drawing.Size(57, 16)
        Me.lblWonPerc.TabIndex = 11
        Me.lblWonPerc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWon
        '
        Me.lblWon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWon.Location = New System.Drawing.Point(261, 22)
        Me.lblWon.Name = "lblWon"
        Me.lblWon.Size = New System.Drawing.Size(57, 16)
        Me.lblWon.TabIndex = 10
        Me.lblWon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(157, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Opportunities Won:"
        '
        'lblActive
        '
        Me.lblActive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblActive.Location = New System.Drawing.Point(84, 22)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(57, 16)
        Me.lblActive.TabIndex = 8
        Me.lblActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Active Leads:"
        '
        'SalesNavigator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 517)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gvSales)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SalesNavigator"
        Me.Text = "Sales Navigator"
        CType(Me.gvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents gvSales As System.Windows.Forms.DataGridView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddlStaff As GUI.HintedComboBox
    Friend WithEvents ddlStatus As GUI.HintedComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents colProspectID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompanyName As DataGridViewTextBoxColumn
    Friend WithEvents colClientType As DataGridViewTextBoxColumn
    Friend WithEvents colTotalDrivers As DataGridViewTextBoxColumn
    Friend WithEvents colTotalVehicles As DataGridViewTextBoxColumn
    Friend WithEvents colCity As DataGridViewTextBoxColumn
    Friend WithEvents colState As DataGridViewTextBoxColumn
    Friend WithEvents colStatus As DataGridViewTextBoxColumn
    Friend WithEvents colSalesStage As DataGridViewTextBoxColumn
    Friend WithEvents colNextAction As DataGridViewTextBoxColumn
    Friend WithEvents colDate As DataGridViewTextBoxColumn
    Friend WithEvents colAssignedTo As DataGridViewTextBoxColumn
    Friend WithEvents colSoldBy As DataGridViewTextBoxColumn
    Friend WithEvents colSourceOfLead As DataGridViewTextBoxColumn
    Friend WithEvents colReference As DataGridViewTextBoxColumn
    Friend WithEvents colPartner As DataGridViewTextBoxColumn
    Friend WithEvents lblLostPerc As Label
    Friend WithEvents lblLost As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblWonPerc As Label
    Friend WithEvents lblWon As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblActive As Label
    Friend WithEvents Label2 As Label
End Class
