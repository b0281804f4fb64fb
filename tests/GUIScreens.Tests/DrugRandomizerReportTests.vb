Imports Xunit

'The drug randomizer report screens hand what is chosen to the report queue, which shows the report.
Public Class DrugRandomizerReportTests

    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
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
        Dim profileId = CInt(Scalar("INSERT INTO DrugRandomizerProfile (Name, Inactive) VALUES (@p0, 0); SELECT SCOPE_IDENTITY()", name))
        Dim driverId = CInt(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName) VALUES (1, 'Pat', 'Pool'); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO DriverProfileMap (driverId, profileId) VALUES (@p0, @p1)", driverId, profileId)
        GUI.My.MyProject.Forms.MDI.Show()
        Try
            Using frm As New GUI.DrugRandomizerProgramComplianceReportScreenByProfile()
                frm.Show()
                Dim lst = DirectCast(frm.Controls.Find("lstContracts", True)(0), CheckedListBox)
                lst.SetItemChecked(lst.Items.IndexOf(lst.Items.Cast(Of Object).Single(Function(i) i.ToString() = name)), True)
                DirectCast(frm.Controls.Find("btnPrint", True)(0), Button).PerformClick()
            End Using
            Dim report = Application.OpenForms.OfType(Of ReportingClass.ReportProcessQueue).Last()
            Assert.Equal("1", report.report_extraparams("ContractIds"))
            Assert.NotNull(report.ReportResult)
            report.Close()
        Finally
            Scalar("DELETE FROM DriverProfileMap WHERE profileId=@p0; DELETE FROM Driver WHERE ID=@p1; DELETE FROM DrugRandomizerProfile WHERE ID=@p0", profileId, driverId)
        End Try
    End Sub
End Class
