Imports Logic

Public Class PositiveDrugTestReportScreen

    ''' <summary>
    ''' Both pickers default to today, so an untouched dialog covers one day.
    ''' </summary>
    Private Sub PositiveDrugTestReportScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dtStart.Value = Today
        dtEnd.Value = Today

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any failure here goes to HandleException and the dialog stays open.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim oReportProcess As New ReportProcessQueue
            oReportProcess.SetReport_Name("PositiveDrugTestReport")
            oReportProcess.SetReport_Setup(JR.CAMSReportingSetup)
            ' CStr formats the dates with the current culture's settings.
            oReportProcess.SetReport_StartDate(CStr(dtStart.Value.RoundToDay(False)))
            oReportProcess.SetReport_EndDate(CStr(dtEnd.Value.RoundToDay(True)))
            ' Client is checked by default, so False here means sort by client.
            oReportProcess.SetReport_SortByDate(rblSortDate.Checked)
            oReportProcess.SetReport_Preview(True)
            oReportProcess.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)
            oReportProcess.ProcessReport()

            ' Setting MdiParent before Show opens the report inside the main window.
            oReportProcess.MdiParent = My.Forms.MDI
            oReportProcess.Show()
        Catch oEx As Exception
            Me.HandleException("Error generating report.", oEx)
        End Try
    End Sub
End Class
