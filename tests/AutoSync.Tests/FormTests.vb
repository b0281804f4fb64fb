' Opens Form1 as the program does and drives Run Selected, reading the result from the log text
' box.
Imports Xunit

' AutoSync's window as the program opens it: its job list and "Run Selected".
<Collection("database")>
Public Class FormTests

    <Fact>
    Public Sub RunSelectedRunsTheChosenJobs()
        CompanyReady()
        Using form As New AutoSync.Form1
            form.Show()
            ' Of the sixteen listed jobs, only the two selected may run, so an unselected job's
            ' start line must not appear in the log.
            Assert.Equal(16, form.lstServices.Items.Count)
            form.lstServices.SelectedItems.Add("Delete_Report_Builder_Reports")
            form.lstServices.SelectedItems.Add("SPH_Send")

            form.btnRunSelected.PerformClick()

            Assert.Contains("Finished Delete_Report_Builder_Reports", form.txtLog.Text)
            Assert.Contains("Finished SPH_Send", form.txtLog.Text)
            Assert.DoesNotContain("Starting CreateAutoIssues", form.txtLog.Text)
        End Using
    End Sub

End Class
