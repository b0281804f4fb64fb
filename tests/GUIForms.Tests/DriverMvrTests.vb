Imports Xunit

'The driver window's MVRs tab: a double-click opens the report in the MVR viewer, whose Annual Review and Email MVR run.
Public Class DriverMvrTests

    <Fact>
    Public Sub MvrRowOpensInTheViewerWithAnnualReviewAndEmail()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        GUI.JR.CAMSReportingSetup = New ReportingClass.SetupClass(Logic.Database.ConnectionString, "Co", "Addr", "City", "") 'as the MDI at sign-in
        CType(GUI.FormRegistry.Get("MDI"), Form).Show()
        Dim driver As New Logic.Driver With {.contractID = DriverEntryTests.NewContract(), .firstName = "Mia", .lastName = "Record"}
        driver.Save("admin", 1)
        Dim reportId As Integer
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO ClientStaff (ContractID, Name, Email) VALUES (@c, 'Fleet Manager', 'fleet@example.test');
                INSERT INTO SuperVision_MVRReport (contractId, driverId, receivedDate, FirstName, LastName, LicenseNumber, LicenseState, reportId)
                VALUES (@c, @d, GETDATE(), 'Mia', 'Record', 'D1234567', 'LA', 7001); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            cmd.Parameters.AddWithValue("c", driver.contractID)
            cmd.Parameters.AddWithValue("d", driver.id)
            reportId = CInt(cmd.ExecuteScalar())
        End Using

        Dim entry = CType(GUI.FormRegistry.Get("DriverEntry"), GUI.DriverEntry)
        entry.LoadById(driver.id)
        entry.Show()
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(entry.tabMVRs_Contents.gvMVRs, {New DataGridViewCellEventArgs(1, 0)})
        Dim viewer = CType(GUI.FormRegistry.Get("MVRViewer"), GUI.MVRViewer)
        Assert.True(viewer.Visible)
        Assert.Equal(reportId.ToString(), viewer.txtId.Text)
        Dim until = Date.Now.AddSeconds(30)
        While viewer.ctlReport.ReportSource Is Nothing AndAlso Date.Now < until
            Application.DoEvents()
        End While
        Assert.NotNull(viewer.ctlReport.ReportSource)

        viewer.btnAnnualReview.PerformClick()
        Dim review = CType(GUI.FormRegistry.Get("DriverAnnualReviewForm"), GUI.DriverAnnualReviewForm)
        Assert.True(review.Visible)
        Assert.Equal(driver.id.ToString(), review.txtDriverID.Text)
        review.Close()

        viewer.btnEmailMVR.PerformClick()
        Dim email = CType(GUI.FormRegistry.Get("MVREmailClientStaff"), GUI.MVREmailClientStaff)
        Assert.True(email.Visible)
        Assert.Equal("fleet@example.test", email.dgClientStaff.Rows(0).Cells(4).Value)
        email.Close()
        viewer.Close()
        entry.Close()
    End Sub
End Class
