' Lets the user choose a date range and a contract specialist, then builds a ContractLoadReport
' request and shows its preview inside the MDI window. On load, the start date defaults to January
' 1 of the current year and the end date to today. The specialist list opens with an
' all-specialists entry. Errors from loading or printing go to HandleException.
Imports Logic

Public Class ContractLoadReportScreen
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim report As New ReportProcessQueue
            report.SetReport_Name("ContractLoadReport")
            report.SetReport_Setup(JR.CAMSReportingSetup)
            report.SetReport_Export(chkExport.Checked)
            report.SetReport_Preview(True)

            report.SetReport_StartDate(dtStart.Value.RoundToDay(False))
            report.SetReport_EndDate(dtEnd.Value.RoundToDay(False))
            ' The first list entry, added in the Load handler, carries id 0 for all specialists.
            report.SetReport_DataID(ddlSpecialist.SelectedId())

            report.SetReport_ReturnObjectType(ReportProcessQueue.ReportProcessReturnType.Preview)
            ' Every setting above must be applied before ProcessReport runs.
            report.ProcessReport()

            ' The parent is set before Show so the report opens as a child of MDI.
            report.MdiParent = MDI
            report.Show()

        Catch ex As Exception
            Me.HandleException("Error printing report.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub ContractLoadReportScreen_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtStart.Value = CDate("1/1/" & Now.Year)

        Try
            ddlSpecialist.Items.Clear()
            ' The all-specialists item comes first, then each specialist pair, with Value as the
            ' display text and Key as the id.
            ddlSpecialist.Items.AddRange({New ListItem("*** All Specialists ***", 0)}.Concat(User.ListContractSpecialists().Select(Function(specialist) New ListItem(specialist.Value, specialist.Key))).ToArray)
            ddlSpecialist.SelectedIndex = 0
            dtEnd.Value = Today
        Catch ex As Exception
            Me.HandleException("Error loading specialists.", ex)
        End Try
    End Sub
End Class
