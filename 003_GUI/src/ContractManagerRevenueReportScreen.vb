' Builds a ContractManagerRevenueReport request from the date range and two checkboxes, processes
' it, and shows the preview as an MDI child; any exception goes to HandleException.
Imports Logic

Public Class ContractManagerRevenueReportScreen

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim report As New ReportProcessQueue
            report.SetReport_Name("ContractManagerRevenueReport")
            report.SetReport_Setup(JR.CAMSReportingSetup)
            report.SetReport_StartDate(dtStart.Value.RoundToDay(False))
            ' The end date passes True to RoundToDay while the start date passes False.
            report.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
            ' The checkbox hides details, so its value is inverted.
            report.SetReport_ShowDetails(Not chkHideDetails.Checked)
            report.SetReport_Export(chkExport.Checked)
            report.SetReport_Preview(True)
            report.SetReport_ReturnObjectType(ReportProcessQueue.ReportProcessReturnType.Preview)
            report.ProcessReport()

            report.MdiParent = MDI
            report.Show()

        Catch ex As Exception
            Me.HandleException("Error printing report.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
