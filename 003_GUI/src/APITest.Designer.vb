<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class APITest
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
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtResponse = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtTestURL = New System.Windows.Forms.TextBox()
        Me.btnTestURL = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtPostData = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txtUtahPostData = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.txtUtahUrl = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtToken
        '
        Me.txtToken.Location = New System.Drawing.Point(87, 8)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(461, 20)
        Me.txtToken.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Token:"
        '
        'txtResponse
        '
        Me.txtResponse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtResponse.Location = New System.Drawing.Point(12, 37)
        Me.txtResponse.Multiline = True
        Me.txtResponse.Name = "txtResponse"
        Me.txtResponse.Size = New System.Drawing.Size(591, 735)
        Me.txtResponse.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(619, 49)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(211, 44)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Test Full URL"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtTestURL
        '
        Me.txtTestURL.Location = New System.Drawing.Point(619, 344)
        Me.txtTestURL.Name = "txtTestURL"
        Me.txtTestURL.Size = New System.Drawing.Size(974, 20)
        Me.txtTestURL.TabIndex = 12
        Me.txtTestURL.Text = "https://ws.obvivio.net/api/scheduling/schedule"
        '
        'btnTestURL
        '
        Me.btnTestURL.Location = New System.Drawing.Point(619, 370)
        Me.btnTestURL.Name = "btnTestURL"
        Me.btnTestURL.Size = New System.Drawing.Size(104, 32)
        Me.btnTestURL.TabIndex = 13
        Me.btnTestURL.Text = "Test Sched"
        Me.btnTestURL.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(927, 74)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(211, 44)
        Me.Button7.TabIndex = 22
        Me.Button7.Text = "Pull Inputs"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(927, 7)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(89, 20)
        Me.DateTimePicker1.TabIndex = 23
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(1036, 7)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(89, 20)
        Me.DateTimePicker2.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(927, 124)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(211, 44)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Pull Issues"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(927, 174)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(211, 44)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Pull Completion"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(927, 224)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(211, 44)
        Me.Button4.TabIndex = 27
        Me.Button4.Text = "Pull Deviation"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(1273, 124)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(257, 57)
        Me.Button5.TabIndex = 28
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(619, 527)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(104, 32)
        Me.Button6.TabIndex = 29
        Me.Button6.Text = "Test Get Clinics"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'txtPostData
        '
        Me.txtPostData.Location = New System.Drawing.Point(729, 370)
        Me.txtPostData.Multiline = True
        Me.txtPostData.Name = "txtPostData"
        Me.txtPostData.Size = New System.Drawing.Size(529, 125)
        Me.txtPostData.TabIndex = 30
        Me.txtPostData.Text = "{""case_number"":""184665"",""collection_site_link_id"":""8679""}"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(729, 527)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(529, 125)
        Me.TextBox1.TabIndex = 32
        Me.TextBox1.Text = "{""case_number"":""2023032711232"",""search_radius"":""10"",""postal_code"":""00000"",""ad" &
    "dress"":""100 Example Street"",""municipality"":""Sample City"",""province"":""MS"",""c" &
    "ountry"":""US"",""show_price"":""0""}"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(619, 501)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(974, 20)
        Me.TextBox2.TabIndex = 31
        Me.TextBox2.Text = "https://ws.obvivio.net/api/scheduling/sites"
        '
        'txtUtahPostData
        '
        Me.txtUtahPostData.Location = New System.Drawing.Point(729, 687)
        Me.txtUtahPostData.Multiline = True
        Me.txtUtahPostData.Name = "txtUtahPostData"
        Me.txtUtahPostData.Size = New System.Drawing.Size(529, 125)
        Me.txtUtahPostData.TabIndex = 35
        Me.txtUtahPostData.Text = "-d ""key=YOUR_API_KEY&licenseNumber=0123456789&transactionI" &
    "d=1234&recordType=MVR"" -H 'Accept: application/xml'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(619, 687)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(104, 32)
        Me.Button8.TabIndex = 34
        Me.Button8.Text = "Test Utah"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'txtUtahUrl
        '
        Me.txtUtahUrl.Location = New System.Drawing.Point(619, 661)
        Me.txtUtahUrl.Name = "txtUtahUrl"
        Me.txtUtahUrl.Size = New System.Drawing.Size(974, 20)
        Me.txtUtahUrl.TabIndex = 33
        Me.txtUtahUrl.Text = "https://stage.utah.gov/dhr/services/driverhistory"
        '
        'APITest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1605, 834)
        Me.Controls.Add(Me.txtUtahPostData)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.txtUtahUrl)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.txtPostData)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.btnTestURL)
        Me.Controls.Add(Me.txtTestURL)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtResponse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtToken)
        Me.Name = "APITest"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtToken As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtResponse As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents txtTestURL As TextBox
    Friend WithEvents btnTestURL As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents txtPostData As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents txtUtahPostData As TextBox
    Friend WithEvents Button8 As Button
    Friend WithEvents txtUtahUrl As TextBox
End Class
