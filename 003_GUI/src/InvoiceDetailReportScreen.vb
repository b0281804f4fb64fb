' Builds an InvoiceDetailReport request from a date range, the current user's name and a details
' flag, previews it as an MDI child, then closes this screen. Both dates start at the current day.
Imports Logic

Public Class InvoiceDetailReportScreen

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub InvoiceDetailReportScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dtStart.Value = Now.Date
        Me.dtEnd.Value = Now.Date
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim report As New ReportProcessQueue
        report.report_name = "InvoiceDetailReport"
        report.report_setup = JR.CAMSReportingSetup
        report.report_currentuser = User.current.username
        report.report_startdate = dtStart.Value.RoundToDay(epoch:=False)
        report.report_enddate = dtEnd.Value.RoundToDay(epoch:=True)
        report.report_showdetails = Me.chkShowDetails.Checked
        report.report_preview = True
        report.report_returnobjecttype = 2

        report.ProcessReport()
        report.MdiParent = MDI
        report.Show()

        ' The screen closes only after the report window is shown, so an exception from
        ' ProcessReport or Show leaves it open.
        Me.Close()
    End Sub
End Class
