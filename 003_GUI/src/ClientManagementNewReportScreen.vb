Imports Logic

Public Class ClientManagementNewReportScreen

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Dim permFunc = User.current.GeneratePermissionFunc
        UpdatePerPermissions(permFunc)

    End Sub

    ''' <summary>
    ''' Without the financial-info permission, pricing is forced hidden and the box is locked; with
    ''' it, the box is only enabled and keeps its current state, which starts checked.
    ''' </summary>
    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

        If permFunc.Invoke("Report - Client Management Report with Financial Info") = True Then
            chkHidePricing.Enabled = True
        Else
            chkHidePricing.Checked = True
            chkHidePricing.Enabled = False
        End If

    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dw As DateTime = Today
        ' The "/" operator returns a Double, so Math.Floor gives the zero-based quarter; for
        ' August, (8 - 1) / 3 = 2.33, floored to 2, giving start month 2 * 3 + 1 = 7.
        Dim quarter As Double = Math.Floor((dw.Month - 1) / 3)
        Dim quarterStartMonth As Double = quarter * 3 + 1

        ' Only the start date is set here; the end picker keeps its default value.
        dtVisitStart.Value = New DateTime(dw.Year, CInt(quarterStartMonth), 1)
        Try
            'Load Specialist Combo Box
            ddlSpecialist.Items.Clear()
            ' The all-specialists entry carries id 0 and is placed first, so index 0 selects it;
            ' each specialist's Value is shown and its Key becomes the id.
            ddlSpecialist.Items.AddRange((New ListItem() {New ListItem("*** All Specialists ***", 0)}).Concat(User.ListContractSpecialists.Select(Function(specialist) New ListItem(specialist.Value, specialist.Key))).ToArray)
            ddlSpecialist.SelectedIndex = 0

        Catch ex As Exception
            Me.HandleException("Error loading specialists.", ex)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Dim ExtraModifiers As New Dictionary(Of String, Object)
            ExtraModifiers.Add("HidePricing", chkHidePricing.Checked)

            Dim report As New ReportProcessQueue
            report.SetReport_Name("ClientMgmtNewReport")
            report.SetReport_Setup(JR.CAMSReportingSetup)
            ' CStr formats the dates with the current culture's settings.
            report.SetReport_StartDate(CStr(dtVisitStart.Value.Date))
            report.SetReport_EndDate(CStr(dtVisitEnd.Value.Date))
            ' Choosing the all-specialists entry sends id 0.
            report.SetReport_DataID(ddlSpecialist.SelectedId)
            report.SetReport_ExtraParams(ExtraModifiers)
            report.SetReport_Export(chkExport.Checked)
            report.SetReport_Preview(True)
            report.SetReport_ReturnObjectType(ReportProcessQueue.ReturnTypes.CrystalReportControl)

            ' The report is processed before it is attached to the main MDI form and shown.
            report.ProcessReport()
            report.MdiParent = My.Forms.MDI
            report.Show()

        Catch ex As Exception
            Me.HandleException("Error printing report", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
