<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanySettings_SafetyScoreSetup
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
        Me.txtScoreName1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtScoreName2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtScoreName3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtScoreName4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtScoreName5 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtScoreName6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtScoreName7 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtScoreName8 = New System.Windows.Forms.TextBox()
        Me.lblScore9 = New System.Windows.Forms.Label()
        Me.txtScoreName9 = New System.Windows.Forms.TextBox()
        Me.lblScore10 = New System.Windows.Forms.Label()
        Me.txtScoreName10 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtScoreName11 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtScoreName12 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtScore8Warning = New GUI.NumericTextbox()
        Me.txtScore8WarningHazmat = New GUI.NumericTextbox()
        Me.txtScore8WarningPassenger = New GUI.NumericTextbox()
        Me.txtScoreGeneral12 = New GUI.NumericTextbox()
        Me.txtScoreHazmat12 = New GUI.NumericTextbox()
        Me.txtScorePassenger12 = New GUI.NumericTextbox()
        Me.txtScoreGeneral11 = New GUI.NumericTextbox()
        Me.txtScoreHazmat11 = New GUI.NumericTextbox()
        Me.txtScorePassenger11 = New GUI.NumericTextbox()
        Me.txtScoreGeneral10 = New GUI.NumericTextbox()
        Me.txtScoreHazmat10 = New GUI.NumericTextbox()
        Me.txtScorePassenger10 = New GUI.NumericTextbox()
        Me.txtScoreGeneral9 = New GUI.NumericTextbox()
        Me.txtScoreHazmat9 = New GUI.NumericTextbox()
        Me.txtScorePassenger9 = New GUI.NumericTextbox()
        Me.txtScoreGeneral8 = New GUI.NumericTextbox()
        Me.txtScoreHazmat8 = New GUI.NumericTextbox()
        Me.txtScorePassenger8 = New GUI.NumericTextbox()
        Me.txtScoreGeneral7 = New GUI.NumericTextbox()
        Me.txtScoreHazmat7 = New GUI.NumericTextbox()
        Me.txtScorePassenger7 = New GUI.NumericTextbox()
        Me.txtScoreGeneral6 = New GUI.NumericTextbox()
        Me.txtScoreHazmat6 = New GUI.NumericTextbox()
        Me.txtScorePassenger6 = New GUI.NumericTextbox()
        Me.txtScoreGeneral5 = New GUI.NumericTextbox()
        Me.txtScoreHazmat5 = New GUI.NumericTextbox()
        Me.txtScorePassenger5 = New GUI.NumericTextbox()
        Me.txtScoreGeneral4 = New GUI.NumericTextbox()
        Me.txtScoreHazmat4 = New GUI.NumericTextbox()
        Me.txtScorePassenger4 = New GUI.NumericTextbox()
        Me.txtScoreGeneral3 = New GUI.NumericTextbox()
        Me.txtScoreHazmat3 = New GUI.NumericTextbox()
        Me.txtScorePassenger3 = New GUI.NumericTextbox()
        Me.txtScoreGeneral2 = New GUI.NumericTextbox()
        Me.txtScoreHazmat2 = New GUI.NumericTextbox()
        Me.txtScorePassenger2 = New GUI.NumericTextbox()
        Me.txtScoreGeneral1 = New GUI.NumericTextbox()
        Me.txtScoreHazmat1 = New GUI.NumericTextbox()
        Me.txtScorePassenger1 = New GUI.NumericTextbox()
        Me.SuspendLayout()
        '
        'txtScoreName1
        '
        Me.txtScoreName1.Location = New System.Drawing.Point(62, 22)
        Me.txtScoreName1.MaxLength = 250
        Me.txtScoreName1.Name = "txtScoreName1"
        Me.txtScoreName1.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Score 1:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(59, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(251, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(313, 3)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Passenger"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(419, 3)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Hazmat"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(525, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "General"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Score 2:"
        '
        'txtScoreName2
        '
        Me.txtScoreName2.Location = New System.Drawing.Point(62, 48)
        Me.txtScoreName2.MaxLength = 250
        Me.txtScoreName2.Name = "txtScoreName2"
        Me.txtScoreName2.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName2.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Score 3:"
        '
        'txtScoreName3
        '
        Me.txtScoreName3.Location = New System.Drawing.Point(62, 74)
        Me.txtScoreName3.MaxLength = 250
        Me.txtScoreName3.Name = "txtScoreName3"
        Me.txtScoreName3.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName3.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Score 4:"
        '
        'txtScoreName4
        '
        Me.txtScoreName4.Location = New System.Drawing.Point(62, 100)
        Me.txtScoreName4.MaxLength = 250
        Me.txtScoreName4.Name = "txtScoreName4"
        Me.txtScoreName4.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName4.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Score 5:"
        '
        'txtScoreName5
        '
        Me.txtScoreName5.Location = New System.Drawing.Point(62, 126)
        Me.txtScoreName5.MaxLength = 250
        Me.txtScoreName5.Name = "txtScoreName5"
        Me.txtScoreName5.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName5.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 155)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Score 6:"
        '
        'txtScoreName6
        '
        Me.txtScoreName6.Location = New System.Drawing.Point(62, 152)
        Me.txtScoreName6.MaxLength = 250
        Me.txtScoreName6.Name = "txtScoreName6"
        Me.txtScoreName6.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName6.TabIndex = 30
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 181)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Score 7:"
        '
        'txtScoreName7
        '
        Me.txtScoreName7.Location = New System.Drawing.Point(62, 178)
        Me.txtScoreName7.MaxLength = 250
        Me.txtScoreName7.Name = "txtScoreName7"
        Me.txtScoreName7.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName7.TabIndex = 35
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "Score 8:"
        '
        'txtScoreName8
        '
        Me.txtScoreName8.Location = New System.Drawing.Point(62, 204)
        Me.txtScoreName8.MaxLength = 250
        Me.txtScoreName8.Name = "txtScoreName8"
        Me.txtScoreName8.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName8.TabIndex = 40
        '
        'lblScore9
        '
        Me.lblScore9.AutoSize = True
        Me.lblScore9.Location = New System.Drawing.Point(9, 262)
        Me.lblScore9.Name = "lblScore9"
        Me.lblScore9.Size = New System.Drawing.Size(47, 13)
        Me.lblScore9.TabIndex = 49
        Me.lblScore9.Text = "Score 9:"
        '
        'txtScoreName9
        '
        Me.txtScoreName9.Location = New System.Drawing.Point(62, 259)
        Me.txtScoreName9.MaxLength = 250
        Me.txtScoreName9.Name = "txtScoreName9"
        Me.txtScoreName9.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName9.TabIndex = 45
        '
        'lblScore10
        '
        Me.lblScore10.AutoSize = True
        Me.lblScore10.Location = New System.Drawing.Point(3, 288)
        Me.lblScore10.Name = "lblScore10"
        Me.lblScore10.Size = New System.Drawing.Size(53, 13)
        Me.lblScore10.TabIndex = 54
        Me.lblScore10.Text = "Score 10:"
        '
        'txtScoreName10
        '
        Me.txtScoreName10.Location = New System.Drawing.Point(62, 285)
        Me.txtScoreName10.MaxLength = 250
        Me.txtScoreName10.Name = "txtScoreName10"
        Me.txtScoreName10.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName10.TabIndex = 50
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 314)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 86
        Me.Label13.Text = "Score 11:"
        '
        'txtScoreName11
        '
        Me.txtScoreName11.Location = New System.Drawing.Point(62, 311)
        Me.txtScoreName11.MaxLength = 250
        Me.txtScoreName11.Name = "txtScoreName11"
        Me.txtScoreName11.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName11.TabIndex = 85
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 340)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "Score 12:"
        '
        'txtScoreName12
        '
        Me.txtScoreName12.Location = New System.Drawing.Point(62, 337)
        Me.txtScoreName12.MaxLength = 250
        Me.txtScoreName12.Name = "txtScoreName12"
        Me.txtScoreName12.Size = New System.Drawing.Size(248, 20)
        Me.txtScoreName12.TabIndex = 90
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(260, 233)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "Warning:"
        '
        'txtScore8Warning
        '
        Me.txtScore8Warning.allowDecimals = True
        Me.txtScore8Warning.Location = New System.Drawing.Point(528, 230)
        Me.txtScore8Warning.Name = "txtScore8Warning"
        Me.txtScore8Warning.paddedLength = 0
        Me.txtScore8Warning.Size = New System.Drawing.Size(100, 20)
        Me.txtScore8Warning.TabIndex = 97
        '
        'txtScore8WarningHazmat
        '
        Me.txtScore8WarningHazmat.allowDecimals = True
        Me.txtScore8WarningHazmat.Location = New System.Drawing.Point(422, 230)
        Me.txtScore8WarningHazmat.Name = "txtScore8WarningHazmat"
        Me.txtScore8WarningHazmat.paddedLength = 0
        Me.txtScore8WarningHazmat.Size = New System.Drawing.Size(100, 20)
        Me.txtScore8WarningHazmat.TabIndex = 96
        '
        'txtScore8WarningPassenger
        '
        Me.txtScore8WarningPassenger.allowDecimals = True
        Me.txtScore8WarningPassenger.Location = New System.Drawing.Point(316, 230)
        Me.txtScore8WarningPassenger.Name = "txtScore8WarningPassenger"
        Me.txtScore8WarningPassenger.paddedLength = 0
        Me.txtScore8WarningPassenger.Size = New System.Drawing.Size(100, 20)
        Me.txtScore8WarningPassenger.TabIndex = 95
        '
        'txtScoreGeneral12
        '
        Me.txtScoreGeneral12.allowDecimals = True
        Me.txtScoreGeneral12.Location = New System.Drawing.Point(528, 337)
        Me.txtScoreGeneral12.Name = "txtScoreGeneral12"
        Me.txtScoreGeneral12.paddedLength = 0
        Me.txtScoreGeneral12.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral12.TabIndex = 94
        '
        'txtScoreHazmat12
        '
        Me.txtScoreHazmat12.allowDecimals = True
        Me.txtScoreHazmat12.Location = New System.Drawing.Point(422, 337)
        Me.txtScoreHazmat12.Name = "txtScoreHazmat12"
        Me.txtScoreHazmat12.paddedLength = 0
        Me.txtScoreHazmat12.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat12.TabIndex = 93
        '
        'txtScorePassenger12
        '
        Me.txtScorePassenger12.allowDecimals = True
        Me.txtScorePassenger12.Location = New System.Drawing.Point(316, 337)
        Me.txtScorePassenger12.Name = "txtScorePassenger12"
        Me.txtScorePassenger12.paddedLength = 0
        Me.txtScorePassenger12.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger12.TabIndex = 92
        '
        'txtScoreGeneral11
        '
        Me.txtScoreGeneral11.allowDecimals = True
        Me.txtScoreGeneral11.Location = New System.Drawing.Point(528, 311)
        Me.txtScoreGeneral11.Name = "txtScoreGeneral11"
        Me.txtScoreGeneral11.paddedLength = 0
        Me.txtScoreGeneral11.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral11.TabIndex = 89
        '
        'txtScoreHazmat11
        '
        Me.txtScoreHazmat11.allowDecimals = True
        Me.txtScoreHazmat11.Location = New System.Drawing.Point(422, 311)
        Me.txtScoreHazmat11.Name = "txtScoreHazmat11"
        Me.txtScoreHazmat11.paddedLength = 0
        Me.txtScoreHazmat11.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat11.TabIndex = 88
        '
        'txtScorePassenger11
        '
        Me.txtScorePassenger11.allowDecimals = True
        Me.txtScorePassenger11.Location = New System.Drawing.Point(316, 311)
        Me.txtScorePassenger11.Name = "txtScorePassenger11"
        Me.txtScorePassenger11.paddedLength = 0
        Me.txtScorePassenger11.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger11.TabIndex = 87
        '
        'txtScoreGeneral10
        '
        Me.txtScoreGeneral10.allowDecimals = True
        Me.txtScoreGeneral10.Location = New System.Drawing.Point(528, 285)
        Me.txtScoreGeneral10.Name = "txtScoreGeneral10"
        Me.txtScoreGeneral10.paddedLength = 0
        Me.txtScoreGeneral10.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral10.TabIndex = 84
        '
        'txtScoreHazmat10
        '
        Me.txtScoreHazmat10.allowDecimals = True
        Me.txtScoreHazmat10.Location = New System.Drawing.Point(422, 285)
        Me.txtScoreHazmat10.Name = "txtScoreHazmat10"
        Me.txtScoreHazmat10.paddedLength = 0
        Me.txtScoreHazmat10.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat10.TabIndex = 83
        '
        'txtScorePassenger10
        '
        Me.txtScorePassenger10.allowDecimals = True
        Me.txtScorePassenger10.Location = New System.Drawing.Point(316, 285)
        Me.txtScorePassenger10.Name = "txtScorePassenger10"
        Me.txtScorePassenger10.paddedLength = 0
        Me.txtScorePassenger10.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger10.TabIndex = 82
        '
        'txtScoreGeneral9
        '
        Me.txtScoreGeneral9.allowDecimals = True
        Me.txtScoreGeneral9.Location = New System.Drawing.Point(528, 259)
        Me.txtScoreGeneral9.Name = "txtScoreGeneral9"
        Me.txtScoreGeneral9.paddedLength = 0
        Me.txtScoreGeneral9.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral9.TabIndex = 81
        '
        'txtScoreHazmat9
        '
        Me.txtScoreHazmat9.allowDecimals = True
        Me.txtScoreHazmat9.Location = New System.Drawing.Point(422, 259)
        Me.txtScoreHazmat9.Name = "txtScoreHazmat9"
        Me.txtScoreHazmat9.paddedLength = 0
        Me.txtScoreHazmat9.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat9.TabIndex = 80
        '
        'txtScorePassenger9
        '
        Me.txtScorePassenger9.allowDecimals = True
        Me.txtScorePassenger9.Location = New System.Drawing.Point(316, 259)
        Me.txtScorePassenger9.Name = "txtScorePassenger9"
        Me.txtScorePassenger9.paddedLength = 0
        Me.txtScorePassenger9.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger9.TabIndex = 79
        '
        'txtScoreGeneral8
        '
        Me.txtScoreGeneral8.allowDecimals = True
        Me.txtScoreGeneral8.Location = New System.Drawing.Point(528, 204)
        Me.txtScoreGeneral8.Name = "txtScoreGeneral8"
        Me.txtScoreGeneral8.paddedLength = 0
        Me.txtScoreGeneral8.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral8.TabIndex = 78
        '
        'txtScoreHazmat8
        '
        Me.txtScoreHazmat8.allowDecimals = True
        Me.txtScoreHazmat8.Location = New System.Drawing.Point(422, 204)
        Me.txtScoreHazmat8.Name = "txtScoreHazmat8"
        Me.txtScoreHazmat8.paddedLength = 0
        Me.txtScoreHazmat8.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat8.TabIndex = 77
        '
        'txtScorePassenger8
        '
        Me.txtScorePassenger8.allowDecimals = True
        Me.txtScorePassenger8.Location = New System.Drawing.Point(316, 204)
        Me.txtScorePassenger8.Name = "txtScorePassenger8"
        Me.txtScorePassenger8.paddedLength = 0
        Me.txtScorePassenger8.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger8.TabIndex = 76
        '
        'txtScoreGeneral7
        '
        Me.txtScoreGeneral7.allowDecimals = True
        Me.txtScoreGeneral7.Location = New System.Drawing.Point(528, 178)
        Me.txtScoreGeneral7.Name = "txtScoreGeneral7"
        Me.txtScoreGeneral7.paddedLength = 0
        Me.txtScoreGeneral7.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral7.TabIndex = 75
        '
        'txtScoreHazmat7
        '
        Me.txtScoreHazmat7.allowDecimals = True
        Me.txtScoreHazmat7.Location = New System.Drawing.Point(422, 178)
        Me.txtScoreHazmat7.Name = "txtScoreHazmat7"
        Me.txtScoreHazmat7.paddedLength = 0
        Me.txtScoreHazmat7.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat7.TabIndex = 74
        '
        'txtScorePassenger7
        '
        Me.txtScorePassenger7.allowDecimals = True
        Me.txtScorePassenger7.Location = New System.Drawing.Point(316, 178)
        Me.txtScorePassenger7.Name = "txtScorePassenger7"
        Me.txtScorePassenger7.paddedLength = 0
        Me.txtScorePassenger7.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger7.TabIndex = 73
        '
        'txtScoreGeneral6
        '
        Me.txtScoreGeneral6.allowDecimals = True
        Me.txtScoreGeneral6.Location = New System.Drawing.Point(528, 152)
        Me.txtScoreGeneral6.Name = "txtScoreGeneral6"
        Me.txtScoreGeneral6.paddedLength = 0
        Me.txtScoreGeneral6.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral6.TabIndex = 72
        '
        'txtScoreHazmat6
        '
        Me.txtScoreHazmat6.allowDecimals = True
        Me.txtScoreHazmat6.Location = New System.Drawing.Point(422, 152)
        Me.txtScoreHazmat6.Name = "txtScoreHazmat6"
        Me.txtScoreHazmat6.paddedLength = 0
        Me.txtScoreHazmat6.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat6.TabIndex = 71
        '
        'txtScorePassenger6
        '
        Me.txtScorePassenger6.allowDecimals = True
        Me.txtScorePassenger6.Location = New System.Drawing.Point(316, 152)
        Me.txtScorePassenger6.Name = "txtScorePassenger6"
        Me.txtScorePassenger6.paddedLength = 0
        Me.txtScorePassenger6.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger6.TabIndex = 70
        '
        'txtScoreGeneral5
        '
        Me.txtScoreGeneral5.allowDecimals = True
        Me.txtScoreGeneral5.Location = New System.Drawing.Point(528, 126)
        Me.txtScoreGeneral5.Name = "txtScoreGeneral5"
        Me.txtScoreGeneral5.paddedLength = 0
        Me.txtScoreGeneral5.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral5.TabIndex = 69
        '
        'txtScoreHazmat5
        '
        Me.txtScoreHazmat5.allowDecimals = True
        Me.txtScoreHazmat5.Location = New System.Drawing.Point(422, 126)
        Me.txtScoreHazmat5.Name = "txtScoreHazmat5"
        Me.txtScoreHazmat5.paddedLength = 0
        Me.txtScoreHazmat5.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat5.TabIndex = 68
        '
        'txtScorePassenger5
        '
        Me.txtScorePassenger5.allowDecimals = True
        Me.txtScorePassenger5.Location = New System.Drawing.Point(316, 126)
        Me.txtScorePassenger5.Name = "txtScorePassenger5"
        Me.txtScorePassenger5.paddedLength = 0
        Me.txtScorePassenger5.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger5.TabIndex = 67
        '
        'txtScoreGeneral4
        '
        Me.txtScoreGeneral4.allowDecimals = True
        Me.txtScoreGeneral4.Location = New System.Drawing.Point(528, 100)
        Me.txtScoreGeneral4.Name = "txtScoreGeneral4"
        Me.txtScoreGeneral4.paddedLength = 0
        Me.txtScoreGeneral4.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral4.TabIndex = 66
        '
        'txtScoreHazmat4
        '
        Me.txtScoreHazmat4.allowDecimals = True
        Me.txtScoreHazmat4.Location = New System.Drawing.Point(422, 100)
        Me.txtScoreHazmat4.Name = "txtScoreHazmat4"
        Me.txtScoreHazmat4.paddedLength = 0
        Me.txtScoreHazmat4.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat4.TabIndex = 65
        '
        'txtScorePassenger4
        '
        Me.txtScorePassenger4.allowDecimals = True
        Me.txtScorePassenger4.Location = New System.Drawing.Point(316, 100)
        Me.txtScorePassenger4.Name = "txtScorePassenger4"
        Me.txtScorePassenger4.paddedLength = 0
        Me.txtScorePassenger4.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger4.TabIndex = 64
        '
        'txtScoreGeneral3
        '
        Me.txtScoreGeneral3.allowDecimals = True
        Me.txtScoreGeneral3.Location = New System.Drawing.Point(528, 74)
        Me.txtScoreGeneral3.Name = "txtScoreGeneral3"
        Me.txtScoreGeneral3.paddedLength = 0
        Me.txtScoreGeneral3.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral3.TabIndex = 63
        '
        'txtScoreHazmat3
        '
        Me.txtScoreHazmat3.allowDecimals = True
        Me.txtScoreHazmat3.Location = New System.Drawing.Point(422, 74)
        Me.txtScoreHazmat3.Name = "txtScoreHazmat3"
        Me.txtScoreHazmat3.paddedLength = 0
        Me.txtScoreHazmat3.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat3.TabIndex = 62
        '
        'txtScorePassenger3
        '
        Me.txtScorePassenger3.allowDecimals = True
        Me.txtScorePassenger3.Location = New System.Drawing.Point(316, 74)
        Me.txtScorePassenger3.Name = "txtScorePassenger3"
        Me.txtScorePassenger3.paddedLength = 0
        Me.txtScorePassenger3.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger3.TabIndex = 61
        '
        'txtScoreGeneral2
        '
        Me.txtScoreGeneral2.allowDecimals = True
        Me.txtScoreGeneral2.Location = New System.Drawing.Point(528, 48)
        Me.txtScoreGeneral2.Name = "txtScoreGeneral2"
        Me.txtScoreGeneral2.paddedLength = 0
        Me.txtScoreGeneral2.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral2.TabIndex = 60
        '
        'txtScoreHazmat2
        '
        Me.txtScoreHazmat2.allowDecimals = True
        Me.txtScoreHazmat2.Location = New System.Drawing.Point(422, 48)
        Me.txtScoreHazmat2.Name = "txtScoreHazmat2"
        Me.txtScoreHazmat2.paddedLength = 0
        Me.txtScoreHazmat2.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat2.TabIndex = 59
        '
        'txtScorePassenger2
        '
        Me.txtScorePassenger2.allowDecimals = True
        Me.txtScorePassenger2.Location = New System.Drawing.Point(316, 48)
        Me.txtScorePassenger2.Name = "txtScorePassenger2"
        Me.txtScorePassenger2.paddedLength = 0
        Me.txtScorePassenger2.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger2.TabIndex = 58
        '
        'txtScoreGeneral1
        '
        Me.txtScoreGeneral1.allowDecimals = True
        Me.txtScoreGeneral1.Location = New System.Drawing.Point(528, 22)
        Me.txtScoreGeneral1.Name = "txtScoreGeneral1"
        Me.txtScoreGeneral1.paddedLength = 0
        Me.txtScoreGeneral1.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreGeneral1.TabIndex = 57
        '
        'txtScoreHazmat1
        '
        Me.txtScoreHazmat1.allowDecimals = True
        Me.txtScoreHazmat1.Location = New System.Drawing.Point(422, 22)
        Me.txtScoreHazmat1.Name = "txtScoreHazmat1"
        Me.txtScoreHazmat1.paddedLength = 0
        Me.txtScoreHazmat1.Size = New System.Drawing.Size(100, 20)
        Me.txtScoreHazmat1.TabIndex = 56
        '
        'txtScorePassenger1
        '
        Me.txtScorePassenger1.allowDecimals = True
        Me.txtScorePassenger1.Location = New System.Drawing.Point(316, 22)
        Me.txtScorePassenger1.Name = "txtScorePassenger1"
        Me.txtScorePassenger1.paddedLength = 0
        Me.txtScorePassenger1.Size = New System.Drawing.Size(100, 20)
        Me.txtScorePassenger1.TabIndex = 55
        '
        'CompanySettings_SafetyScoreSetup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtScore8Warning)
        Me.Controls.Add(Me.txtScore8WarningHazmat)
        Me.Controls.Add(Me.txtScore8WarningPassenger)
        Me.Controls.Add(Me.txtScoreGeneral12)
        Me.Controls.Add(Me.txtScoreHazmat12)
        Me.Controls.Add(Me.txtScorePassenger12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtScoreName12)
        Me.Controls.Add(Me.txtScoreGeneral11)
        Me.Controls.Add(Me.txtScoreHazmat11)
        Me.Controls.Add(Me.txtScorePassenger11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtScoreName11)
        Me.Controls.Add(Me.txtScoreGeneral10)
        Me.Controls.Add(Me.txtScoreHazmat10)
        Me.Controls.Add(Me.txtScorePassenger10)
        Me.Controls.Add(Me.txtScoreGeneral9)
        Me.Controls.Add(Me.txtScoreHazmat9)
        Me.Controls.Add(Me.txtScorePassenger9)
        Me.Controls.Add(Me.txtScoreGeneral8)
        Me.Controls.Add(Me.txtScoreHazmat8)
        Me.Controls.Add(Me.txtScorePassenger8)
        Me.Controls.Add(Me.txtScoreGeneral7)
        Me.Controls.Add(Me.txtScoreHazmat7)
        Me.Controls.Add(Me.txtScorePassenger7)
        Me.Controls.Add(Me.txtScoreGeneral6)
        Me.Controls.Add(Me.txtScoreHazmat6)
        Me.Controls.Add(Me.txtScorePassenger6)
        Me.Controls.Add(Me.txtScoreGeneral5)
        Me.Controls.Add(Me.txtScoreHazmat5)
        Me.Controls.Add(Me.txtScorePassenger5)
        Me.Controls.Add(Me.txtScoreGeneral4)
        Me.Controls.Add(Me.txtScoreHazmat4)
        Me.Controls.Add(Me.txtScorePassenger4)
        Me.Controls.Add(Me.txtScoreGeneral3)
        Me.Controls.Add(Me.txtScoreHazmat3)
        Me.Controls.Add(Me.txtScorePassenger3)
        Me.Controls.Add(Me.txtScoreGeneral2)
        Me.Controls.Add(Me.txtScoreHazmat2)
        Me.Controls.Add(Me.txtScorePassenger2)
        Me.Controls.Add(Me.txtScoreGeneral1)
        Me.Controls.Add(Me.txtScoreHazmat1)
        Me.Controls.Add(Me.txtScorePassenger1)
        Me.Controls.Add(Me.lblScore10)
        Me.Controls.Add(Me.txtScoreName10)
        Me.Controls.Add(Me.lblScore9)
        Me.Controls.Add(Me.txtScoreName9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtScoreName8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtScoreName7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtScoreName6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtScoreName5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtScoreName4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtScoreName3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtScoreName2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtScoreName1)
        Me.Name = "CompanySettings_SafetyScoreSetup"
        Me.Size = New System.Drawing.Size(646, 373)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtScoreName1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtScoreName2 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtScoreName3 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtScoreName4 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtScoreName5 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtScoreName6 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtScoreName7 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtScoreName8 As TextBox
    Friend WithEvents lblScore9 As Label
    Friend WithEvents txtScoreName9 As TextBox
    Friend WithEvents lblScore10 As Label
    Friend WithEvents txtScoreName10 As TextBox
    Friend WithEvents txtScorePassenger1 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat1 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral1 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral2 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat2 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger2 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral3 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat3 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger3 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral4 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat4 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger4 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral5 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat5 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger5 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral6 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat6 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger6 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral7 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat7 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger7 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral8 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat8 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger8 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral9 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat9 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger9 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral10 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat10 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger10 As GUI.NumericTextbox
    Friend WithEvents txtScoreGeneral11 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat11 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger11 As GUI.NumericTextbox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtScoreName11 As TextBox
    Friend WithEvents txtScoreGeneral12 As GUI.NumericTextbox
    Friend WithEvents txtScoreHazmat12 As GUI.NumericTextbox
    Friend WithEvents txtScorePassenger12 As GUI.NumericTextbox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtScoreName12 As TextBox
    Friend WithEvents txtScore8Warning As GUI.NumericTextbox
    Friend WithEvents txtScore8WarningHazmat As GUI.NumericTextbox
    Friend WithEvents txtScore8WarningPassenger As GUI.NumericTextbox
    Friend WithEvents Label15 As Label
End Class
