' Lets the user check drug randomizer profiles and a date range, then turns the checked profiles
' into contract IDs and shows a participation summary report on screen. Loading fills the
' checklist and defaults the dates to the current year. Printing gathers profile IDs, queries the
' distinct contracts of drivers mapped to them, and opens the report only when at least one
' contract is found.
Imports System.Data.SqlClient
Imports Logic

Public Class DrugRandomizerProgramComplianceReportScreenByProfile


    Private Sub DrugRandomizerParticipationSummaryReportScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Defaults the range to the whole current calendar year, 1 January through 31
            ' December.
            dtStart.Value = New Date(Today.Year, 1, 1)
            dtEnd.Value = New Date(Today.Year, 12, 31)

            lstContracts.Items.Clear()
            ' Each profile pair becomes an item that displays the pair's value and carries its key
            ' as Value, so checked items later yield profile IDs.
            lstContracts.Items.AddRange(DrugRandomizerProfile.ListActive().Select(
                                            Function(c) New ListItem(c.Value, c.Key)).ToArray)

        Catch ex As Exception
            Me.HandleException("Unable to load profiles.", ex)
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Try

            Dim delimiter = ","

            ' Joins the Value of every checked item with commas, so IDs 3 and 7 give "3,7", and no
            ' checked items give an empty string.
            Dim profileIDs = String.Join(delimiter,
                                         lstContracts.CheckedItems.
                                                      Cast(Of Object).
                                                      Select(Function(item) DirectCast(item, ListItem).Value).
                                                      ToArray())

            If profileIDs = "" Then
                MessageError.ShowDialog("Profiles Required",
                                         "You must select at least one profile before printing.")
                Exit Sub
            End If

            Dim contracts As String = ""
            Dim myCmd As New SqlCommand
            Dim myDR As SqlDataReader

            Dim myConn As New SqlConnection(Database.ConnectionString)
            Try

                myCmd.Connection = myConn
                myConn.Open()
                ' The joined IDs fill the IN list, so drivers mapped to any checked profile count,
                ' and DISTINCT keeps each contract once.
                myCmd.CommandText = "SELECT DISTINCT ContractID FROM Driver WHERE ID IN (SELECT DriverID FROM DriverProfileMap WHERE ProfileID IN (" & profileIDs & "))"
                myDR = myCmd.ExecuteReader
                Do While myDR.Read
                    ' A comma goes only before the second and later IDs, giving "12,40" with no
                    ' leading comma.
                    If contracts <> "" Then contracts &= ","
                    contracts &= myDR("ContractID").ToString
                Loop
                myDR.Close()

            Catch ex As Exception
                Throw
            Finally
                ' Closing here releases the connection whether the read succeeds or rethrows to
                ' the outer handler.
                myConn.Close()
            End Try

            If contracts <> "" Then
                Dim myReport As New ReportProcessQueue
                myReport.SetReport_Name("DrugRandomizerParticipationSummaryReportByProfile")
                myReport.SetReport_Setup(JR.CAMSReportingSetup)
                ' The report gets both the contract list and the original profile list.
                myReport.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"ContractIds", contracts}, {"ProfileID", profileIDs}})
                myReport.SetReport_StartDate(dtStart.Value.RoundToDay(False))
                myReport.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
                myReport.SetReport_Preview(True)
                myReport.SetReport_ReturnObjectType(ReportReturnTypes.ToScreen)
                myReport.ProcessReport()
                myReport.MdiParent = MDI
                myReport.Show()
            Else
                ' Reached when the checked profiles map to no driver contracts, so no report is
                ' built.
                MessageBox.Show("No Contracts Found in this profile.")
            End If

        Catch ex As Exception
            Me.HandleException("Error generating report.", ex)
        End Try
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        For i = 0 To lstContracts.Items.Count - 1 Step 1
            lstContracts.SetItemChecked(i, True)
        Next

    End Sub

    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For i = 0 To lstContracts.Items.Count - 1 Step 1
            lstContracts.SetItemChecked(i, False)
        Next
    End Sub


End Class
