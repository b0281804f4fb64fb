<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CollectionSiteSearchNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CollectionSiteSearchNew))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.valRadius = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkOutOfNetwork = New System.Windows.Forms.CheckBox()
        Me.chkInNetwork = New System.Windows.Forms.CheckBox()
        Me.chkPPN = New System.Windows.Forms.CheckBox()
        Me.chkPSC = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkTruckTrailerParkingAvailable = New System.Windows.Forms.CheckBox()
        Me.chkBreathAlcoholTesting = New System.Windows.Forms.CheckBox()
        Me.chkFormBox = New System.Windows.Forms.CheckBox()
        Me.chkDOTPhysicalExams = New System.Windows.Forms.CheckBox()
        Me.chkECCF = New System.Windows.Forms.CheckBox()
        Me.chkAfterHoursTesting = New System.Windows.Forms.CheckBox()
        Me.chkOnSiteTesting = New System.Windows.Forms.CheckBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddlState = New GUI.HintedComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.gvVendors = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDistance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPhone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLatitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLongitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.GroupBox1.SuspendLayout()
        CType(Me.valRadius, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gvVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.valRadius)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.txtZip)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ddlState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(904, 133)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter:"
        '
        'valRadius
        '
        Me.valRadius.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.valRadius.Location = New System.Drawing.Point(843, 19)
        Me.valRadius.Maximum = New Decimal(New Integer() {24901, 0, 0, 0})
        Me.valRadius.Name = "valRadius"
        Me.valRadius.Size = New System.Drawing.Size(54, 20)
        Me.valRadius.TabIndex = 13
        Me.valRadius.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(794, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Radius:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkOutOfNetwork)
        Me.GroupBox3.Controls.Add(Me.chkInNetwork)
        Me.GroupBox3.Controls.Add(Me.chkPPN)
        Me.GroupBox3.Controls.Add(Me.chkPSC)
        Me.GroupBox3.Location = New System.Drawing.Point(407, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(110, 113)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "In Network:"
        '
        'chkOutOfNetwork
        '
        Me.chkOutOfNetwork.AutoSize = True
        Me.chkOutOfNetwork.Checked = True
        Me.chkOutOfNetwork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOutOfNetwork.Location = New System.Drawing.Point(6, 88)
        Me.chkOutOfNetwork.Name = "chkOutOfNetwork"
        Me.chkOutOfNetwork.Size = New System.Drawing.Size(98, 17)
        Me.chkOutOfNetwork.TabIndex = 3
        Me.chkOutOfNetwork.Text = "Out of Network"
        Me.chkOutOfNetwork.UseVisualStyleBackColor = True
        '
        'chkInNetwork
        '
        Me.chkInNetwork.AutoSize = True
        Me.chkInNetwork.Checked = True
        Me.chkInNetwork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInNetwork.Location = New System.Drawing.Point(6, 65)
        Me.chkInNetwork.Name = "chkInNetwork"
        Me.chkInNetwork.Size = New System.Drawing.Size(78, 17)
        Me.chkInNetwork.TabIndex = 2
        Me.chkInNetwork.Text = "In Network"
        Me.chkInNetwork.UseVisualStyleBackColor = True
        '
        'chkPPN
        '
        Me.chkPPN.AutoSize = True
        Me.chkPPN.Checked = True
        Me.chkPPN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPPN.Location = New System.Drawing.Point(6, 42)
        Me.chkPPN.Name = "chkPPN"
        Me.chkPPN.Size = New System.Drawing.Size(48, 17)
        Me.chkPPN.TabIndex = 1
        Me.chkPPN.Text = "PPN"
        Me.chkPPN.UseVisualStyleBackColor = True
        '
        'chkPSC
        '
        Me.chkPSC.AutoSize = True
        Me.chkPSC.Checked = True
        Me.chkPSC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPSC.Location = New System.Drawing.Point(6, 19)
        Me.chkPSC.Name = "chkPSC"
        Me.chkPSC.Size = New System.Drawing.Size(47, 17)
        Me.chkPSC.TabIndex = 0
        Me.chkPSC.Text = "PSC"
        Me.chkPSC.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTruckTrailerParkingAvailable)
        Me.GroupBox2.Controls.Add(Me.chkBreathAlcoholTesting)
        Me.GroupBox2.Controls.Add(Me.chkFormBox)
        Me.GroupBox2.Controls.Add(Me.chkDOTPhysicalExams)
        Me.GroupBox2.Controls.Add(Me.chkECCF)
        Me.GroupBox2.Controls.Add(Me.chkAfterHoursTesting)
        Me.GroupBox2.Controls.Add(Me.chkOnSiteTesting)
        Me.GroupBox2.Location = New System.Drawing.Point(523, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(265, 113)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Services:"
        '
        'chkTruckTrailerParkingAvailable
        '
        Me.chkTruckTrailerParkingAvailable.AutoSize = True
        Me.chkTruckTrailerParkingAvailable.Location = New System.Drawing.Point(6, 88)
        Me.chkTruckTrailerParkingAvailable.Name = "chkTruckTrailerParkingAvailable"
        Me.chkTruckTrailerParkingAvailable.Size = New System.Drawing.Size(173, 17)
        Me.chkTruckTrailerParkingAvailable.TabIndex = 6
        Me.chkTruckTrailerParkingAvailable.Text = "Truck/Trailer Parking Available"
        Me.chkTruckTrailerParkingAvailable.UseVisualStyleBackColor = True
        '
        'chkBreathAlcoholTesting
        '
        Me.chkBreathAlcoholTesting.AutoSize = True
        Me.chkBreathAlcoholTesting.Location = New System.Drawing.Point(6, 19)
        Me.chkBreathAlcoholTesting.Name = "chkBreathAlcoholTesting"
        Me.chkBreathAlcoholTesting.Size = New System.Drawing.Size(133, 17)
        Me.chkBreathAlcoholTesting.TabIndex = 0
        Me.chkBreathAlcoholTesting.Text = "Breath Alcohol Testing"
        Me.chkBreathAlcoholTesting.UseVisualStyleBackColor = True
        '
        'chkFormBox
        '
        Me.chkFormBox.AutoSize = True
        Me.chkFormBox.Location = New System.Drawing.Point(145, 65)
        Me.chkFormBox.Name = "chkFormBox"
        Me.chkFormBox.Size = New System.Drawing.Size(114, 17)
        Me.chkFormBox.TabIndex = 5
        Me.chkFormBox.Text = "Direct Observation"
        Me.chkFormBox.UseVisualStyleBackColor = True
        '
        'chkDOTPhysicalExams
        '
        Me.chkDOTPhysicalExams.AutoSize = True
        Me.chkDOTPhysicalExams.Location = New System.Drawing.Point(6, 42)
        Me.chkDOTPhysicalExams.Name = "chkDOTPhysicalExams"
        Me.chkDOTPhysicalExams.Size = New System.Drawing.Size(125, 17)
        Me.chkDOTPhysicalExams.TabIndex = 1
        Me.chkDOTPhysicalExams.Text = "DOT Physical Exams"
        Me.chkDOTPhysicalExams.UseVisualStyleBackColor = True
        '
        'chkECCF
        '
        Me.chkECCF.AutoSize = True
        Me.chkECCF.Location = New System.Drawing.Point(145, 42)
        Me.chkECCF.Name = "chkECCF"
        Me.chkECCF.Size = New System.Drawing.Size(52, 17)
        Me.chkECCF.TabIndex = 4
        Me.chkECCF.Text = "eCCF"
        Me.chkECCF.UseVisualStyleBackColor = True
        '
        'chkAfterHoursTesting
        '
        Me.chkAfterHoursTesting.AutoSize = True
        Me.chkAfterHoursTesting.Location = New System.Drawing.Point(6, 65)
        Me.chkAfterHoursTesting.Name = "chkAfterHoursTesting"
        Me.chkAfterHoursTesting.Size = New System.Drawing.Size(117, 17)
        Me.chkAfterHoursTesting.TabIndex = 2
        Me.chkAfterHoursTesting.Text = "After-Hours Testing"
        Me.chkAfterHoursTesting.UseVisualStyleBackColor = True
        '
        'chkOnSiteTesting
        '
        Me.chkOnSiteTesting.AutoSize = True
        Me.chkOnSiteTesting.Location = New System.Drawing.Point(145, 19)
        Me.chkOnSiteTesting.Name = "chkOnSiteTesting"
        Me.chkOnSiteTesting.Size = New System.Drawing.Size(99, 17)
        Me.chkOnSiteTesting.TabIndex = 3
        Me.chkOnSiteTesting.Text = "On-Site Testing"
        Me.chkOnSiteTesting.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(823, 74)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 101
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(823, 45)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 100
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(343, 71)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(52, 20)
        Me.txtZip.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(312, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Zip:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(199, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "State:"
        '
        'ddlState
        '
        Me.ddlState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ddlState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ddlState.FormattingEnabled = True
        Me.ddlState.Location = New System.Drawing.Point(240, 71)
        Me.ddlState.Name = "ddlState"
        Me.ddlState.Size = New System.Drawing.Size(66, 21)
        Me.ddlState.Strict = True
        Me.ddlState.TabIndex = 6
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(60, 71)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(133, 20)
        Me.txtCity.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "City:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Address:"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(60, 45)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(335, 20)
        Me.txtAddress.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(50, 19)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(345, 20)
        Me.txtName.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 160)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gvVendors)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebView21)
        Me.SplitContainer1.Size = New System.Drawing.Size(960, 499)
        Me.SplitContainer1.SplitterDistance = 320
        Me.SplitContainer1.TabIndex = 4
        '
        'gvVendors
        '
        Me.gvVendors.AllowUserToAddRows = False
        Me.gvVendors.AllowUserToDeleteRows = False
        Me.gvVendors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvVendors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colDistance, Me.colName, Me.colAddress, Me.colCity, Me.colState, Me.colZip, Me.colPhone, Me.colLatitude, Me.colLongitude})
        Me.gvVendors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvVendors.Location = New System.Drawing.Point(0, 0)
        Me.gvVendors.Name = "gvVendors"
        Me.gvVendors.Size = New System.Drawing.Size(320, 499)
        Me.gvVendors.TabIndex = 3
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.Name = "colId"
        '
        'colDistance
        '
        DataGridViewCellStyle1.Format = "N1"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colDistance.DefaultCellStyle = DataGridViewCellStyle1
        Me.colDistance.HeaderText = "Distance"
        Me.colDistance.Name = "colDistance"
        '
        'colName
        '
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        '
        'colAddress
        '
        Me.colAddress.HeaderText = "Address"
        Me.colAddress.Name = "colAddress"
        '
        'colCity
        '
        Me.colCity.HeaderText = "City"
        Me.colCity.Name = "colCity"
        '
        'colState
        '
        Me.colState.HeaderText = "State"
        Me.colState.Name = "colState"
        '
        'colZip
        '
        Me.colZip.HeaderText = "Zip"
        Me.colZip.Name = "colZip"
        '
        'colPhone
        '
        Me.colPhone.HeaderText = "Phone"
        Me.colPhone.Name = "colPhone"
        '
        'colLatitude
        '
        Me.colLatitude.HeaderText = "Latitude"
        Me.colLatitude.Name = "colLatitude"
        Me.colLatitude.Visible = False
        '
        'colLongitude
        '
        Me.colLongitude.HeaderText = "Longitude"
        Me.colLongitude.Name = "colLongitude"
        Me.colLongitude.Visible = False
        '
        'WebView21
        '
        Me.WebView21.AllowExternalDrop = True
        Me.WebView21.CreationProperties = Nothing
        Me.WebView21.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebView21.Location = New System.Drawing.Point(0, 0)
        Me.WebView21.Name = "WebView21"
        Me.WebView21.Size = New System.Drawing.Size(636, 499)
        Me.WebView21.Source = New System.Uri("https://www.google.com/maps", System.UriKind.Absolute)
        Me.WebView21.TabIndex = 4
        Me.WebView21.ZoomFactor = 1.0R
        '
        'CollectionSiteSearchNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 671)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CollectionSiteSearchNew"
        Me.Text = "Collection Site Search - New"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.valRadius, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gvVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents valRadius As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents chkOutOfNetwork As CheckBox
    Friend WithEvents chkInNetwork As CheckBox
    Friend WithEvents chkPPN As CheckBox
    Friend WithEvents chkPSC As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chkTruckTrailerParkingAvailable As CheckBox
    Friend WithEvents chkBreathAlcoholTesting As CheckBox
    Friend WithEvents chkFormBox As CheckBox
    Friend WithEvents chkDOTPhysicalExams As CheckBox
    Friend WithEvents chkECCF As CheckBox
    Friend WithEvents chkAfterHoursTesting As CheckBox
    Friend WithEvents chkOnSiteTesting As CheckBox
    Friend WithEvents btnClear As Button
    Friend WithEvents btnSearch As Button
    Friend WithEvents txtZip As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ddlState As HintedComboBox
    Friend WithEvents txtCity As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents gvVendors As DataGridView
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colDistance As DataGridViewTextBoxColumn
    Friend WithEvents colName As DataGridViewTextBoxColumn
    Friend WithEvents colAddress As DataGridViewTextBoxColumn
    Friend WithEvents colCity As DataGridViewTextBoxColumn
    Friend WithEvents colState As DataGridViewTextBoxColumn
    Friend WithEvents colZip As DataGridViewTextBoxColumn
    Friend WithEvents colPhone As DataGridViewTextBoxColumn
    Friend WithEvents colLatitude As DataGridViewTextBoxColumn
    Friend WithEvents colLongitude As DataGridViewTextBoxColumn
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
End Class
