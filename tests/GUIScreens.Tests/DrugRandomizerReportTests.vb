' Checks that the drug randomizer screens pass their choices to the report queue. The constructor
' logs in as admin, registers the forms and sets the reporting setup before any screen opens. Each
' test then ticks list items, clicks Print or Process, and reads the newest ReportProcessQueue
' form's extra parameters and result. Rows the tests add or change are removed or reset in
' Finally, child rows before parents.
Imports Xunit

'The drug randomizer report screens hand what is chosen to the report queue, which shows the report.
Public Class DrugRandomizerReportTests

    ''' <summary>
    ''' Runs before each test, since xUnit builds a new instance per test; the login must succeed or
    ''' the test fails here.
    ''' </summary>
    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        ' GUI.JR is loaded by name from the GUI.Controls assembly (True makes a missing type
        ' throw). Its shared CAMSReportingSetup field is then set with the test database's
        ' connection string.
        Type.GetType("GUI.JR, GUI.Controls", True).GetField("CAMSReportingSetup").SetValue(Nothing, New ReportingClass.SetupClass(Logic.Database.ConnectionString, "Co", "Addr", "City", ""))
    End Sub

    Private Shared Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub ComplianceByProfileQueuesTheReportForTheProfilesContracts()
        Dim name = "Pool " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' A uniquely named active profile whose only driver is on contract 1, so the report's
        ' contract list should be just 1.
        Dim profileId = CInt(Scalar("INSERT INTO DrugRandomizerProfile (Name, Inactive) VALUES (@p0, 0); SELECT SCOPE_IDENTITY()", name))
        Dim driverId = CInt(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName) VALUES (1, 'Pat', 'Pool'); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO DriverProfileMap (driverId, profileId) VALUES (@p0, @p1)", driverId, profileId)
        GUI.My.MyProject.Forms.MDI.Show()
        Try
            Using frm As New GUI.DrugRandomizerProgramComplianceReportScreenByProfile()
                frm.Show()
                Dim lst = DirectCast(frm.Controls.Find("lstContracts", True)(0), CheckedListBox)
                ' The profile is found by its displayed name and ticked by its index.
                lst.SetItemChecked(lst.Items.IndexOf(lst.Items.Cast(Of Object).Single(Function(i) i.ToString() = name)), True)
                DirectCast(frm.Controls.Find("btnPrint", True)(0), Button).PerformClick()
            End Using
            ' Last picks the most recently opened queue form.
            Dim report = Application.OpenForms.OfType(Of ReportingClass.ReportProcessQueue).Last()
            ' The profile's only driver sits on contract 1, so ContractIds is "1".
            Assert.Equal("1", report.report_extraparams("ContractIds"))
            Assert.NotNull(report.ReportResult)
            report.Close()
        Finally
            Scalar("DELETE FROM DriverProfileMap WHERE profileId=@p0; DELETE FROM Driver WHERE ID=@p1; DELETE FROM DrugRandomizerProfile WHERE ID=@p0", profileId, driverId)
        End Try
    End Sub

    'The seeded contract's pool (Database/03-seed.sql): the seeded driver ticked into it on the driver window's pools tab is
    'selected by Multiple Selection, and the navigator and the participation summary find the selection through the contract.
    <Fact>
    Public Sub SeededDriverTickedIntoTheSeededPoolIsSelectedAndFoundThroughTheContract()
        GUI.My.MyProject.Forms.MDI.Show()
        Try
            ' Seeded driver 1; the tab reads it with SetValues and writes the edits back with
            ' GetUserEdits before Save.
            Dim driver As New Logic.Driver(1)
            Using tab As New GUI.DriverEntry_GARVINEX()
                tab.SetValues(driver)
                Dim pools = DirectCast(tab.Controls.Find("lstProfiles", True)(0), CheckedListBox)
                ' Ticks pool 1, found by its value.
                pools.SetItemChecked(pools.Items.IndexOf(pools.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = 1)), True)
                tab.GetUserEdits()
            End Using
            driver.Save("admin", 1) 'as the driver window's Save

            Using frm As New GUI.DrugRandomizerMultipleSelection()
                frm.Show()
                ' Ticks the first profile in the list.
                DirectCast(frm.Controls.Find("lstProfiles", True)(0), CheckedListBox).SetItemChecked(0, True)
                ' Answering's result must start with Processed.
                Assert.StartsWith("Processed", ScreenTests.Answering(Sub() DirectCast(frm.Controls.Find("btnProcess", True)(0), Button).PerformClick()))
            End Using
            ' The newest test of profile 1 is the one just run.
            Dim testId = CInt(Scalar("SELECT MAX(ID) FROM DrugRandomizerTest WHERE ProfileID=1"))
            ' Driver 1 must be selected in that test.
            Assert.True(CBool(Scalar("SELECT DrugSelection FROM DrugRandomizerTestDetail WHERE TestID=@p0 AND DriverID=1", testId)))

            Using nav As New GUI.DrugRandomizerNavigator()
                nav.Show()
                Dim contracts = DirectCast(nav.Controls.Find("lstContracts", True)(0), CheckedListBox)
                contracts.SetItemChecked(contracts.Items.IndexOf(contracts.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = 1)), True)
                DirectCast(nav.Controls.Find("btnSearch", True)(0), Button).PerformClick()
                ' Searching contract 1 must list that test's ID in column 0.
                Assert.Contains(testId, DirectCast(nav.Controls.Find("gvPools", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value)))
            End Using

            Using frm As New GUI.DrugRandomizerParticipationSummaryReportScreen()
                frm.Show()
                Dim contracts = DirectCast(frm.Controls.Find("lstContracts", True)(0), CheckedListBox)
                contracts.SetItemChecked(contracts.Items.IndexOf(contracts.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = 1)), True)
                DirectCast(frm.Controls.Find("btnPrint", True)(0), Button).PerformClick()
            End Using
            Dim report = Application.OpenForms.OfType(Of ReportingClass.ReportProcessQueue).Last()
            ' The summary is queued for profile 1.
            Assert.Equal("1", report.report_extraparams("ProfileID"))
            Assert.NotNull(report.ReportResult)
            report.Close()
        Finally
            ' Removes driver 1's pool mapping and clears profile 1's NextOccurence.
            Scalar("DELETE FROM DriverProfileMap WHERE driverId=1; UPDATE DrugRandomizerProfile SET NextOccurence=NULL WHERE ID=1")
            ' Removes every test of profile 1, its detail rows first.
            Scalar("DELETE FROM DrugRandomizerTestReportDetail WHERE TestID IN (SELECT ID FROM DrugRandomizerTest WHERE ProfileID=1); DELETE FROM DrugRandomizerTestDetail WHERE TestID IN (SELECT ID FROM DrugRandomizerTest WHERE ProfileID=1); DELETE FROM DrugRandomizerTest WHERE ProfileID=1")
        End Try
    End Sub
End Class
