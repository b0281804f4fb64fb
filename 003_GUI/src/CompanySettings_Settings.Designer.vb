<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanySettings_Settings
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
        Me.txtKeypressDelay = New System.Windows.Forms.TextBox()
        Me.txtTaxRate = New System.Windows.Forms.TextBox()
        Me.txtFilePreviewMaxSize = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQBURL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQBUser = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtQBPW = New System.Windows.Forms.TextBox()
        Me.SuspendLayout
        '
        'txtKeypressDelay
        '
        Me.txtKeypressDelay.Location = New System.Drawing.Point(122, 3)
        Me.txtKeypressDelay.MaxLength = 100
        Me.txtKeypressDelay.Name = "txtKeypressDelay"
        Me.txtKeypressDelay.Size = New System.Drawing.Size(100, 20)
        Me.txtKeypressDelay.TabIndex = 0
        '
        'txtTaxRate
        '
        Me.txtTaxRate.Location = New System.Drawing.Point(122, 29)
        Me.txtTaxRate.MaxLength = 100
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Size = New System.Drawing.Size(100, 20)
        Me.txtTaxRate.TabIndex = 1
        '
        'txtFilePreviewMaxSize
        '
        Me.txtFilePreviewMaxSize.Location = New System.Drawing.Point(122, 55)
        Me.txtFilePreviewMaxSize.MaxLength = 100
        Me.txtFilePreviewMaxSize.Name = "txtFilePreviewMaxSize"
        Me.txtFilePreviewMaxSize.Size = New System.Drawing.Size(100, 20)
        Me.txtFilePreviewMaxSize.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(33, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Keypress Delay:"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(62, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Tax Rate:"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(3, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "File Preview Max Size:"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(228, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "(seconds)"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(315, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "QB Connection String URL:"
        '
        'txtQBURL
        '
        Me.txtQBURL.Location = New System.Drawing.Point(455, 3)
        Me.txtQBURL.MaxLength = 100
        Me.txtQBURL.Name = "txtQBURL"
        Me.txtQBURL.Size = New System.Drawing.Size(216, 20)
        Me.txtQBURL.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(315, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "QB Connection String User:"
        '
        'txtQBUser
        '
        Me.txtQBUser.Location = New System.Drawing.Point(455, 29)
        Me.txtQBUser.MaxLength = 100
        Me.txtQBUser.Name = "txtQBUser"
        Me.txtQBUser.Size = New System.Drawing.Size(216, 20)
        Me.txtQBUser.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(316, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "QB Connection String PW:"
        '
        'txtQBPW
        '
        Me.txtQBPW.Location = New System.Drawing.Point(455, 55)
        Me.txtQBPW.MaxLength = 100
        Me.txtQBPW.Name = "txtQBPW"
        Me.txtQBPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtQBPW.Size = New System.Drawing.Size(216, 20)
        Me.txtQBPW.TabIndex = 11
        '
        'CompanySettings_Settings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtQBPW)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtQBUser)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtQBURL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFilePreviewMaxSize)
        Me.Controls.Add(Me.txtTaxRate)
        Me.Controls.Add(Me.txtKeypressDelay)
        Me.Name = "CompanySettings_Settings"
        Me.Size = New System.Drawing.Size(674, 228)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents txtKeypressDelay As TextBox
    Friend WithEvents txtTaxRate As TextBox
    Friend WithEvents txtFilePreviewMaxSize As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtQBURL As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtQBUser As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtQBPW As TextBox
End Class
