<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EASendMailTest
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
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(21, 89)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(154, 28)
        Me.Button9.TabIndex = 16
        Me.Button9.Text = "EA send test email (garvinex)"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(21, 55)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(154, 28)
        Me.Button8.TabIndex = 15
        Me.Button8.Text = "EA send test email (alerts)"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(21, 21)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(154, 28)
        Me.Button6.TabIndex = 14
        Me.Button6.Text = "EA send test email (support)"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(181, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 28)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Reset Credentials (support)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(181, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 28)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Reset Credentials (alerts)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(181, 89)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(154, 28)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = "Reset Credentials (garvinex)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(181, 123)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(154, 39)
        Me.Button4.TabIndex = 21
        Me.Button4.Text = "Reset Credentials (employmentverifications)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(21, 123)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(154, 39)
        Me.Button5.TabIndex = 20
        Me.Button5.Text = "EA send test email (employmentverifications)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(181, 168)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(154, 28)
        Me.Button7.TabIndex = 23
        Me.Button7.Text = "Reset Credentials (alerts2)"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(21, 168)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(154, 28)
        Me.Button10.TabIndex = 22
        Me.Button10.Text = "EA send test email (alerts2)"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'EASendMailTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 538)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button6)
        Me.Name = "EASendMailTest"
        Me.Text = "EASendMailTest"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button9 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button10 As Button
End Class
