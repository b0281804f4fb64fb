<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServiceContractEntry_TabNotifications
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
        Me.txtClientInfo = New System.Windows.Forms.TextBox()
        Me.txtVehicles = New System.Windows.Forms.TextBox()
        Me.txtDrivers = New System.Windows.Forms.TextBox()
        Me.txtAccidents = New System.Windows.Forms.TextBox()
        Me.txtRoadsideInspections = New System.Windows.Forms.TextBox()
        Me.txtDrugAlcohol = New System.Windows.Forms.TextBox()
        Me.txtRegistrationDocs = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSafetyScores = New System.Windows.Forms.TextBox()
        Me.txtClientContacts = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtBilling = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtIssues = New System.Windows.Forms.TextBox()
        Me.txtReports = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtNotifications = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtServiceItems = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTraining = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnSave = New GUI.PermissionButton()
        Me.SuspendLayout()
        '
        'txtClientInfo
        '
        Me.txtClientInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientInfo.Location = New System.Drawing.Point(121, 3)
        Me.txtClientInfo.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtClientInfo.MaxLength = 256
        Me.txtClientInfo.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtClientInfo.Name = "txtClientInfo"
        Me.txtClientInfo.Size = New System.Drawing.Size(512, 20)
        Me.txtClientInfo.TabIndex = 0
        '
        'txtVehicles
        '
        Me.txtVehicles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVehicles.Location = New System.Drawing.Point(121, 29)
        Me.txtVehicles.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtVehicles.MaxLength = 256
        Me.txtVehicles.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtVehicles.Name = "txtVehicles"
        Me.txtVehicles.Size = New System.Drawing.Size(512, 20)
        Me.txtVehicles.TabIndex = 1
        '
        'txtDrivers
        '
        Me.txtDrivers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDrivers.Location = New System.Drawing.Point(121, 55)
        Me.txtDrivers.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtDrivers.MaxLength = 256
        Me.txtDrivers.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtDrivers.Name = "txtDrivers"
        Me.txtDrivers.Size = New System.Drawing.Size(512, 20)
        Me.txtDrivers.TabIndex = 2
        '
        'txtAccidents
        '
        Me.txtAccidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccidents.Location = New System.Drawing.Point(121, 81)
        Me.txtAccidents.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtAccidents.MaxLength = 256
        Me.txtAccidents.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtAccidents.Name = "txtAccidents"
        Me.txtAccidents.Size = New System.Drawing.Size(512, 20)
        Me.txtAccidents.TabIndex = 3
        '
        'txtRoadsideInspections
        '
        Me.txtRoadsideInspections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoadsideInspections.Location = New System.Drawing.Point(121, 107)
        Me.txtRoadsideInspections.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtRoadsideInspections.MaxLength = 256
        Me.txtRoadsideInspections.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtRoadsideInspections.Name = "txtRoadsideInspections"
        Me.txtRoadsideInspections.Size = New System.Drawing.Size(512, 20)
        Me.txtRoadsideInspections.TabIndex = 4
        '
        'txtDrugAlcohol
        '
        Me.txtDrugAlcohol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDrugAlcohol.Location = New System.Drawing.Point(121, 133)
        Me.txtDrugAlcohol.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtDrugAlcohol.MaxLength = 256
        Me.txtDrugAlcohol.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtDrugAlcohol.Name = "txtDrugAlcohol"
        Me.txtDrugAlcohol.Size = New System.Drawing.Size(512, 20)
        Me.txtDrugAlcohol.TabIndex = 5
        '
        'txtRegistrationDocs
        '
        Me.txtRegistrationDocs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegistrationDocs.Location = New System.Drawing.Point(121, 159)
        Me.txtRegistrationDocs.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtRegistrationDocs.MaxLength = 256
        Me.txtRegistrationDocs.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtRegistrationDocs.Name = "txtRegistrationDocs"
        Me.txtRegistrationDocs.Size = New System.Drawing.Size(512, 20)
        Me.txtRegistrationDocs.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(58, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Client Info:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Vehicles:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Drivers:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Accidents:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Roadside Inspections:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(35, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Drug && Alcohol:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Registration Docs:"
        '
        'txtSafetyScores
        '
        Me.txtSafetyScores.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSafetyScores.Location = New System.Drawing.Point(121, 185)
        Me.txtSafetyScores.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtSafetyScores.MaxLength = 256
        Me.txtSafetyScores.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtSafetyScores.Name = "txtSafetyScores"
        Me.txtSafetyScores.Size = New System.Drawing.Size(512, 20)
        Me.txtSafetyScores.TabIndex = 14
        '
        'txtClientContacts
        '
        Me.txtClientContacts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientContacts.Location = New System.Drawing.Point(121, 211)
        Me.txtClientContacts.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtClientContacts.MaxLength = 256
        Me.txtClientContacts.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtClientContacts.Name = "txtClientContacts"
        Me.txtClientContacts.Size = New System.Drawing.Size(512, 20)
        Me.txtClientContacts.TabIndex = 15
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(121, 237)
        Me.txtNotes.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtNotes.MaxLength = 256
        Me.txtNotes.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(512, 20)
        Me.txtNotes.TabIndex = 16
        '
        'txtBilling
        '
        Me.txtBilling.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBilling.Location = New System.Drawing.Point(121, 263)
        Me.txtBilling.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtBilling.MaxLength = 256
        Me.txtBilling.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtBilling.Name = "txtBilling"
        Me.txtBilling.Size = New System.Drawing.Size(512, 20)
        Me.txtBilling.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Safety Scores:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 214)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Client Contacts:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(77, 240)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Notes:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(78, 266)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Billing:"
        '
        'txtIssues
        '
        Me.txtIssues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIssues.Location = New System.Drawing.Point(121, 289)
        Me.txtIssues.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtIssues.MaxLength = 256
        Me.txtIssues.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtIssues.Name = "txtIssues"
        Me.txtIssues.Size = New System.Drawing.Size(512, 20)
        Me.txtIssues.TabIndex = 22
        '
        'txtReports
        '
        Me.txtReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReports.Location = New System.Drawing.Point(121, 315)
        Me.txtReports.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtReports.MaxLength = 256
        Me.txtReports.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtReports.Name = "txtReports"
        Me.txtReports.Size = New System.Drawing.Size(512, 20)
        Me.txtReports.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(75, 292)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Issues:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(68, 318)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Reports:"
        '
        'txtNotifications
        '
        Me.txtNotifications.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotifications.Location = New System.Drawing.Point(121, 341)
        Me.txtNotifications.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtNotifications.MaxLength = 256
        Me.txtNotifications.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtNotifications.Name = "txtNotifications"
        Me.txtNotifications.Size = New System.Drawing.Size(512, 20)
        Me.txtNotifications.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(47, 344)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Notifications:"
        '
        'txtServiceItems
        '
        Me.txtServiceItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServiceItems.Location = New System.Drawing.Point(121, 367)
        Me.txtServiceItems.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtServiceItems.MaxLength = 256
        Me.txtServiceItems.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtServiceItems.Name = "txtServiceItems"
        Me.txtServiceItems.Size = New System.Drawing.Size(512, 20)
        Me.txtServiceItems.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(41, 370)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Service Items:"
        '
        'txtTraining
        '
        Me.txtTraining.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTraining.Location = New System.Drawing.Point(121, 393)
        Me.txtTraining.MaximumSize = New System.Drawing.Size(512, 20)
        Me.txtTraining.MaxLength = 256
        Me.txtTraining.MinimumSize = New System.Drawing.Size(254, 20)
        Me.txtTraining.Name = "txtTraining"
        Me.txtTraining.Size = New System.Drawing.Size(512, 20)
        Me.txtTraining.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(67, 396)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Training:"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.HasPermission = True
        Me.btnSave.Location = New System.Drawing.Point(662, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 406
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'ServiceContractEntry_TabNotifications
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtTraining)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtServiceItems)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtNotifications)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtReports)
        Me.Controls.Add(Me.txtIssues)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtBilling)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtClientContacts)
        Me.Controls.Add(Me.txtSafetyScores)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRegistrationDocs)
        Me.Controls.Add(Me.txtDrugAlcohol)
        Me.Controls.Add(Me.txtRoadsideInspections)
        Me.Controls.Add(Me.txtAccidents)
        Me.Controls.Add(Me.txtDrivers)
        Me.Controls.Add(Me.txtVehicles)
        Me.Controls.Add(Me.txtClientInfo)
        Me.Name = "ServiceContractEntry_TabNotifications"
        Me.Size = New System.Drawing.Size(740, 433)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtClientInfo As TextBox
    Friend WithEvents txtVehicles As TextBox
    Friend WithEvents txtDrivers As TextBox
    Friend WithEvents txtAccidents As TextBox
    Friend WithEvents txtRoadsideInspections As TextBox
    Friend WithEvents txtDrugAlcohol As TextBox
    Friend WithEvents txtRegistrationDocs As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSafetyScores As TextBox
    Friend WithEvents txtClientContacts As TextBox
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents txtBilling As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents txtIssues As TextBox
    Friend WithEvents txtReports As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtNotifications As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtServiceItems As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtTraining As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents btnSave As PermissionButton
End Class
