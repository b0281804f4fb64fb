<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PdfViewer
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
        Me.wbDoc = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'wbDoc
        '
        Me.wbDoc.AllowWebBrowserDrop = False
        Me.wbDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbDoc.Location = New System.Drawing.Point(0, 0)
        Me.wbDoc.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDoc.Name = "wbDoc"
        Me.wbDoc.Size = New System.Drawing.Size(606, 559)
        Me.wbDoc.TabIndex = 0
        Me.wbDoc.WebBrowserShortcutsEnabled = False
        '
        'PdfViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 559)
        Me.Controls.Add(Me.wbDoc)
        Me.Name = "PdfViewer"
        Me.Text = "PdfViewer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wbDoc As System.Windows.Forms.WebBrowser
End Class
