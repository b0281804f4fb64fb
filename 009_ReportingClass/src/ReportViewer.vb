' The report viewer window (its designer file is not in the repository): a form holding the Crystal viewer control that
' the report functions set ReportSource on.
Public Class ReportViewer
    Inherits System.Windows.Forms.Form

    Public WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        CrystalReportViewer1.Name = "CrystalReportViewer1"
        Controls.Add(CrystalReportViewer1)
        ClientSize = New System.Drawing.Size(900, 700)
        Name = "ReportViewer"
        Text = "Report Viewer"
        WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub
End Class
