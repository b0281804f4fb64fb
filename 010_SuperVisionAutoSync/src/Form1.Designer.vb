<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.btnSyncTo = New System.Windows.Forms.Button()
        Me.btnSyncFrom = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.clkSyncTo = New System.Windows.Forms.Timer(Me.components)
        Me.clkSyncFrom = New System.Windows.Forms.Timer(Me.components)
        Me.btnClean = New System.Windows.Forms.Button()
        Me.clkSyncClean = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtLog.Location = New System.Drawing.Point(12, 12)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(648, 339)
        Me.txtLog.TabIndex = 0
        Me.txtLog.WordWrap = False
        '
        'btnSyncTo
        '
        Me.btnSyncTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSyncTo.Location = New System.Drawing.Point(12, 357)
        Me.btnSyncTo.Name = "btnSyncTo"
        Me.btnSyncTo.Size = New System.Drawing.Size(75, 23)
        Me.btnSyncTo.TabIndex = 1
        Me.btnSyncTo.Text = "Sync To"
        Me.btnSyncTo.UseVisualStyleBackColor = True
        '
        'btnSyncFrom
        '
        Me.btnSyncFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSyncFrom.Location = New System.Drawing.Point(93, 357)
        Me.btnSyncFrom.Name = "btnSyncFrom"
        Me.btnSyncFrom.Size = New System.Drawing.Size(75, 23)
        Me.btnSyncFrom.TabIndex = 2
        Me.btnSyncFrom.Text = "Sync From"
        Me.btnSyncFrom.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Location = New System.Drawing.Point(585, 357)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'clkSyncTo
        '
        '
        'clkSyncFrom
        '
        '
        'btnClean
        '
        Me.btnClean.Location = New System.Drawing.Point(174, 357)
        Me.btnClean.Name = "btnClean"
        Me.btnClean.Size = New System.Drawing.Size(75, 23)
        Me.btnClean.TabIndex = 4
        Me.btnClean.Text = "Clean"
        Me.btnClean.UseVisualStyleBackColor = True
        '
        'clkSyncClean
        '
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 392)
        Me.Controls.Add(Me.btnClean)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSyncFrom)
        Me.Controls.Add(Me.btnSyncTo)
        Me.Controls.Add(Me.txtLog)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "Form1"
        Me.Text = "SuperVision Auto Sync"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtLog As TextBox
    Friend WithEvents btnSyncTo As Button
    Friend WithEvents btnSyncFrom As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents clkSyncTo As Timer
    Friend WithEvents clkSyncFrom As Timer
    Friend WithEvents btnClean As Button
    Friend WithEvents clkSyncClean As Timer
End Class
