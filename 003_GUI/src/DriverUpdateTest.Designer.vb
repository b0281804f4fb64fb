<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DriverUpdateTest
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
        Me.btnLoadDriver = New System.Windows.Forms.Button()
        Me.btnStartTest = New System.Windows.Forms.Button()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.btnStartTestDirect = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnLoadDriver
        '
        Me.btnLoadDriver.Location = New System.Drawing.Point(12, 12)
        Me.btnLoadDriver.Name = "btnLoadDriver"
        Me.btnLoadDriver.Size = New System.Drawing.Size(79, 30)
        Me.btnLoadDriver.TabIndex = 0
        Me.btnLoadDriver.Text = "Load Driver"
        Me.btnLoadDriver.UseVisualStyleBackColor = True
        '
        'btnStartTest
        '
        Me.btnStartTest.Location = New System.Drawing.Point(131, 12)
        Me.btnStartTest.Name = "btnStartTest"
        Me.btnStartTest.Size = New System.Drawing.Size(79, 30)
        Me.btnStartTest.TabIndex = 1
        Me.btnStartTest.Text = "Start Test"
        Me.btnStartTest.UseVisualStyleBackColor = True
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtLog.Location = New System.Drawing.Point(12, 56)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Size = New System.Drawing.Size(682, 633)
        Me.txtLog.TabIndex = 3
        '
        'btnStartTestDirect
        '
        Me.btnStartTestDirect.Location = New System.Drawing.Point(252, 12)
        Me.btnStartTestDirect.Name = "btnStartTestDirect"
        Me.btnStartTestDirect.Size = New System.Drawing.Size(103, 30)
        Me.btnStartTestDirect.TabIndex = 4
        Me.btnStartTestDirect.Text = "Start Test Direct"
        Me.btnStartTestDirect.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(421, 15)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "5"
        '
        'DriverUpdateTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 701)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnStartTestDirect)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.btnStartTest)
        Me.Controls.Add(Me.btnLoadDriver)
        Me.Name = "DriverUpdateTest"
        Me.Text = "DriverUpdateTest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnLoadDriver As Button
    Friend WithEvents btnStartTest As Button
    Friend WithEvents txtLog As TextBox
    Friend WithEvents btnStartTestDirect As Button
    Friend WithEvents TextBox1 As TextBox
End Class
