' Lets a user pick one active employee or all of them, plus a date range, then builds an
' EmployeeTimeReport request and previews it as a child of the MDI window. Loading fills the
' employee list and sets both dates to today, and printing reads those controls. Errors in either
' step go to HandleException with a message naming the step.
Imports Logic

Public Class EmployeeTimeReportScreen
    Private Sub EmployeeTimeReportScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ddlEmployee.Items.Clear()
            ' The all-employees entry with value 0 goes first, followed by one entry per active
            ' employee that uses the pair's Value as its text and its Key as its value.
            ddlEmployee.Items.AddRange({New ListItem("*** All Employees ***", 0)}.Concat(Employee.ListActive.Select(Function(emp) New ListItem(emp.Value, emp.Key))).ToArray)
            ddlEmployee.SelectedIndex = 0
            Me.dtStart.Value = Today
            Me.dtEnd.Value = Today
        Catch ex As Exception
            Me.HandleException("Error loading employees.", ex)
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Report_DataID takes the chosen entry's id, and the Employee extra parameter takes
            ' its displayed text. The start date is rounded with epoch False and the end date with
            ' epoch True.
            Dim report = New ReportProcessQueue With {.report_name = "EmployeeTimeReport",
                                                      .report_setup = CAMSReportingSetup,
                                                      .Report_DataID = ddlEmployee.SelectedId,
                                                      .report_startdate = Me.dtStart.Value.RoundToDay(epoch:=False),
                                                      .report_enddate = Me.dtEnd.Value.RoundToDay(epoch:=True),
                                                      .report_showdetails = chkDetails.Checked,
                                                      .report_extraparams = New Dictionary(Of String, Object) From {
                                                            {"Employee", ddlEmployee.Text}},
                                                      .report_preview = True,
                                                      .report_returnobjecttype = 2}
            report.ProcessReport()
            report.MdiParent = MDI
            report.Show()
        Catch ThrownException As Exception
            Me.HandleException("Error printing report.", ThrownException)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
