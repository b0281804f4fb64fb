<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.lstServices = New System.Windows.Forms.ListBox()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.btnRunSelected = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.clkTick = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lstServices
        '
        Me.lstServices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstServices.FormattingEnabled = True
        Me.lstServices.IntegralHeight = False
        Me.lstServices.Location = New System.Drawing.Point(12, 12)
        Me.lstServices.Name = "lstServices"
        Me.lstServices.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstServices.Size = New System.Drawing.Size(207, 459)
        Me.lstServices.TabIndex = 0
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLog.Location = New System.Drawing.Point(225, 12)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Size = New System.Drawing.Size(615, 459)
        Me.txtLog.TabIndex = 1
        '
        'btnRunSelected
        '
        Me.btnRunSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRunSelected.Location = New System.Drawing.Point(12, 477)
        Me.btnRunSelected.Name = "btnRunSelected"
        Me.btnRunSelected.Size = New System.Drawing.Size(207, 23)
        Me.btnRunSelected.TabIndex = 2
        Me.btnRunSelected.Text = "Run Selected"
        Me.btnRunSelected.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(765, 477)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'clkTick
        '
        Me.clkTick.Interval = 60000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 512)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnRunSelected)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.lstServices)
        Me.Name = "Form1"
        Me.Text = "Auto Sync 10.08"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lstServices As ListBox
    Friend WithEvents txtLog As TextBox
    Friend WithEvents btnRunSelected As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents clkTick As Timer
End Class
