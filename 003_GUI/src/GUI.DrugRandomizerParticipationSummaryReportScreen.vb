' Lets the user pick a date range and some active service contracts, then opens a preview of the
' drug randomizer participation summary report. Load sets the dates to the whole current calendar
' year and fills the checklist with active contracts, and the Select All and Select None buttons
' set every check at once. Print joins the checked contract IDs into a comma list and reads the
' random drug pool profile IDs linked to those contracts. It queues the report only when at least
' one profile ID is found, and passes both lists as extra parameters.
Imports System.Data.SqlClient
Imports Logic

Public Class DrugRandomizerParticipationSummaryReportScreen

    Private Sub DrugRandomizerParticipationSummaryReportScreen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'populate date range
            Me.dtStart.Value = New Date(Today.Year, 1, 1)
            Me.dtEnd.Value = New Date(Today.Year, 12, 31)

            'populate contract list
            Me.lstContracts.Items.Clear()
            Me.lstContracts.Items.AddRange(ServiceContract.ListActive.Select(Function(c) New ListItem(c.Value, c.Key)).ToArray)
        Catch ex As Exception
            Me.HandleException("Unable to load contracts.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            'get contract ids to include
            Dim contractids As String = String.Join(",", Me.lstContracts.CheckedItems.Cast(Of Object).Select(Function(item) DirectCast(item, ListItem).Value).ToArray)
            If contractids = "" Then
                MessageError.ShowDialog("Contracts Required", "You must select at least one contract before printing.")
                Exit Sub
            End If

            'get profile ID's for included contracts
            Dim profileids As String = ""
            Dim cm As New SqlCommand
            Dim dr As SqlDataReader
            Dim cn As New SqlConnection(Database.ConnectionString)
            Try
                cm.Connection = cn
                cn.Open()

                'get random drug pool profile ID
                cm.CommandText = "SELECT RandomDrugPoolProfileID FROM ServiceContract WHERE ID IN (" & contractids & ") AND ISNULL(RandomDrugPoolProfileID,0)>0"
                dr = cm.ExecuteReader
                Do While dr.Read
                    ' The comma is added before every entry after the first, so rows 12 and 15
                    ' give "12,15". Contracts sharing a profile add that ID more than once.
                    If profileids <> "" Then profileids &= ","
                    profileids &= dr("RandomDrugPoolProfileID").ToString
                Loop
                dr.Close()

            Catch ex As Exception
                Me.HandleException("Unable to load drug pool profiles.", ex)
                ' Exit Sub still runs the Finally block, so the connection is closed before
                ' returning.
                Exit Sub
            Finally
                cn.Close()
            End Try

            'was at least one active randomization profile linked?
            If Not profileids = "" Then

                'generate report
                Dim rp As New ReportProcessQueue
                rp.SetReport_Name("DrugRandomizerParticipationSummaryReport")
                rp.SetReport_Setup(JR.CAMSReportingSetup)
                rp.SetReport_ExtraParams(New Dictionary(Of String, Object) From {
                                         {"ContractIds", contractids},
                                         {"ProfileID", profileids}
                                         })
                rp.SetReport_StartDate(Me.dtStart.Value.RoundToDay)
                rp.SetReport_EndDate(Me.dtEnd.Value.RoundToDay(True))
                rp.SetReport_Preview(True)
                rp.SetReport_ReturnObjectType(JR.ReportReturnTypes.Form)
                rp.ProcessReport()
                rp.MdiParent = MDI
                rp.Show()

            End If

        Catch ex As Exception
            Me.HandleException("Error generating report.", ex)
        End Try
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        For i As Integer = 0 To lstContracts.Items.Count - 1
            Me.lstContracts.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For i As Integer = 0 To Me.lstContracts.Items.Count - 1
            Me.lstContracts.SetItemChecked(i, False)
        Next
    End Sub


End Class
