<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MVRByStateTest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtResponse = New System.Windows.Forms.TextBox()
        Me.txtUtahPostData = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.txtUtahUrl = New System.Windows.Forms.TextBox()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.txtLicense = New System.Windows.Forms.TextBox()
        Me.txtTranID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRecordType = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtResponse
        '
        Me.txtResponse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtResponse.Location = New System.Drawing.Point(12, 12)
        Me.txtResponse.Multiline = True
        Me.txtResponse.Name = "txtResponse"
        Me.txtResponse.Size = New System.Drawing.Size(591, 735)
        Me.txtResponse.TabIndex = 6
        '
        'txtUtahPostData
        '
        Me.txtUtahPostData.Location = New System.Drawing.Point(728, 304)
        Me.txtUtahPostData.Multiline = True
        Me.txtUtahPostData.Name = "txtUtahPostData"
        Me.txtUtahPostData.Size = New System.Drawing.Size(864, 125)
        Me.txtUtahPostData.TabIndex = 38
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(609, 38)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(104, 32)
        Me.Button8.TabIndex = 37
        Me.Button8.Text = "Test Utah"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'txtUtahUrl
        '
        Me.txtUtahUrl.Location = New System.Drawing.Point(609, 12)
        Me.txtUtahUrl.Name = "txtUtahUrl"
        Me.txtUtahUrl.Size = New System.Drawing.Size(974, 20)
        Me.txtUtahUrl.TabIndex = 36
        Me.txtUtahUrl.Text = "https://stage.utah.gov/dhr/services/driverhistory"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(874, 65)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(357, 20)
        Me.txtKey.TabIndex = 39
        Me.txtKey.Text = "YOUR-SERVICE-KEY"
        '
        'txtLicense
        '
        Me.txtLicense.Location = New System.Drawing.Point(874, 100)
        Me.txtLicense.Name = "txtLicense"
        Me.txtLicense.Size = New System.Drawing.Size(357, 20)
        Me.txtLicense.TabIndex = 40
        Me.txtLicense.Text = "000000000"
        '
        'txtTranID
        '
        Me.txtTranID.Location = New System.Drawing.Point(874, 140)
        Me.txtTranID.Name = "txtTranID"
        Me.txtTranID.Size = New System.Drawing.Size(357, 20)
        Me.txtTranID.TabIndex = 41
        Me.txtTranID.Text = "1234"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(810, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Key"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(810, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "DL Number"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(810, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Tran ID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(799, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Record Type"
        '
        'txtRecordType
        '
        Me.txtRecordType.Location = New System.Drawing.Point(874, 182)
        Me.txtRecordType.Name = "txtRecordType"
        Me.txtRecordType.Size = New System.Drawing.Size(357, 20)
        Me.txtRecordType.TabIndex = 45
        Me.txtRecordType.Text = "MVR"
        '
        'MVRByStateTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1635, 778)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtRecordType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTranID)
        Me.Controls.Add(Me.txtLicense)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.txtUtahPostData)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.txtUtahUrl)
        Me.Controls.Add(Me.txtResponse)
        Me.Name = "MVRByStateTest"
        Me.Text = "MVRByStateTest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtResponse As TextBox
    Friend WithEvents txtUtahPostData As TextBox
    Friend WithEvents Button8 As Button
    Friend WithEvents txtUtahUrl As TextBox
    Friend WithEvents txtKey As TextBox
    Friend WithEvents txtLicense As TextBox
    Friend WithEvents txtTranID As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtRecordType As TextBox
End Class
