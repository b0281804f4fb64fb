' Checks the MVR flows: opening a report from the driver window's grid, annual review, assigning a
' contract, and emailing the report, both queued and then sent by AutoSync. Each test saves a
' driver on a fresh contract and writes the report, staff and alert rows with direct SQL. It then
' drives forms taken from GUI.FormRegistry and checks controls, database rows or files in the SMTP
' sink. Modal dialogs are answered in one of two ways: CompanySettingsTests.Closing with a chosen
' DialogResult, or a 50 ms Timer that sets OK on every modal form. The reporting setup is assigned
' before any report is rendered.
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
            ' One batch inserts the staff member and the report. SCOPE_IDENTITY then returns the
            ' report row's identity, not the reportId column value 7001.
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
        ' OnCellDoubleClick is protected, so it is invoked by reflection with NonPublic and
        ' Instance. The arguments are column 1, row 0, so the first row raises CellDoubleClick as
        ' a user's double-click would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(entry.tabMVRs_Contents.gvMVRs, {New DataGridViewCellEventArgs(1, 0)})
        Dim viewer = CType(GUI.FormRegistry.Get("MVRViewer"), GUI.MVRViewer)
        Assert.True(viewer.Visible)
        ' The viewer must show the report row's identity read back from the insert.
        Assert.Equal(reportId.ToString(), viewer.txtId.Text)
        Dim until = Date.Now.AddSeconds(30)
        ' Messages are pumped for up to 30 seconds while the report loads. If the time runs out,
        ' the NotNull check below fails.
        While viewer.ctlReport.ReportSource Is Nothing AndAlso Date.Now < until
            Application.DoEvents()
        End While
        Assert.NotNull(viewer.ctlReport.ReportSource)

        viewer.btnAnnualReview.PerformClick()
        ' The registry must hand back the form the button opened, since it has to be Visible.
        Dim review = CType(GUI.FormRegistry.Get("DriverAnnualReviewForm"), GUI.DriverAnnualReviewForm)
        Assert.True(review.Visible)
        Assert.Equal(driver.id.ToString(), review.txtDriverID.Text)
        review.Close()

        viewer.btnEmailMVR.PerformClick()
        Dim email = CType(GUI.FormRegistry.Get("MVREmailClientStaff"), GUI.MVREmailClientStaff)
        Assert.True(email.Visible)
        ' Column 4 of the staff grid holds the email address.
        Assert.Equal("fleet@example.test", email.dgClientStaff.Rows(0).Cells(4).Value)
        email.Close()
        viewer.Close()
        entry.Close()
    End Sub

    'The annual review of an MVR that has no contract is saved, with its document, under the contract picked in the review.
    <Fact>
    Public Sub AnnualReviewOfAnMvrWithoutAContractIsSavedUnderThePickedContract()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        Dim driver As New Logic.Driver With {.contractID = DriverEntryTests.NewContract(), .firstName = "Rey", .lastName = "Reviewed"}
        driver.Save("admin", 1)
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' The report row has no contractId, so its contract can only come from the pick in the
            ' review.
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO SuperVision_MVRReport (driverId, receivedDate, FirstName, LastName, LicenseNumber, LicenseState, reportId)
                VALUES (@d, GETDATE(), 'Rey', 'Reviewed', 'D7654325', 'LA', 7005); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            cmd.Parameters.AddWithValue("d", driver.id)
            Dim reportId = CInt(cmd.ExecuteScalar())
            Dim review = CType(GUI.FormRegistry.Get("DriverAnnualReviewForm"), GUI.DriverAnnualReviewForm)
            review.LoadForReportId(reportId)
            review.Show()
            ' Single requires exactly one list item whose Value is the driver's contract.
            review.ddlContract.SelectedItem = review.ddlContract.Items.Cast(Of GUI.ListItem).Single(Function(item) item.Value = driver.contractID)
            review.chkMeets.Checked = True
            review.txtReviewedBy.Text = "Rita Reviewer"
            review.txtReviewedByTitle.Text = "Safety Manager"
            ' The confirmation is answered Yes, and Closing must return "Complete Confirmation;".
            Assert.Equal("Complete Confirmation;", CompanySettingsTests.Closing(Sub() review.btnComplete.PerformClick(), DialogResult.Yes))
            ' The command is reused; the leftover d parameter stays bound and is not used by this
            ' text.
            cmd.CommandText = "SELECT ContractID FROM DriverAnnualReview WHERE ReportID=@r"
            cmd.Parameters.AddWithValue("r", reportId)
            Assert.Equal(CLng(driver.contractID), CLng(cmd.ExecuteScalar()))
            ' Exactly one document may exist for this contract and driver with SubCategoryId 153.
            cmd.CommandText = "SELECT COUNT(*) FROM DocumentsNew WHERE ContractId=@c AND ItemID=@d AND SubCategoryId=153"
            cmd.Parameters.AddWithValue("c", driver.contractID)
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
    End Sub

    'Saving the contract picked for an MVR matched only to a driver keeps the driver.
    <Fact>
    Public Sub ContractPickedForAnMvrMatchedToADriverIsSavedWithTheDriver()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        GUI.JR.CAMSReportingSetup = New ReportingClass.SetupClass(Logic.Database.ConnectionString, "Co", "Addr", "City", "") 'as the MDI at sign-in
        Dim driver As New Logic.Driver With {.contractID = DriverEntryTests.NewContract(), .firstName = "Una", .lastName = "Matched"}
        driver.Save("admin", 1)
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' The report is linked only to the driver, with no contractId.
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO SuperVision_MVRReport (driverId, receivedDate, FirstName, LastName, LicenseNumber, LicenseState, reportId)
                VALUES (@d, GETDATE(), 'Una', 'Matched', 'D7654324', 'LA', 7004); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            cmd.Parameters.AddWithValue("d", driver.id)
            Dim reportId = CInt(cmd.ExecuteScalar())
            Dim viewer = CType(GUI.FormRegistry.Get("MVRViewer"), GUI.MVRViewer)
            viewer.Show()
            viewer.LoadForReportId(reportId)
            viewer.ddlContract.SelectedItem = viewer.ddlContract.Items.Cast(Of GUI.ListItem).Single(Function(item) item.Value = driver.contractID)
            ' The expiration question is answered No, and the contract must still be saved.
            Assert.Equal("Update MVR Expiration;", CompanySettingsTests.Closing(Sub() viewer.btnSave.PerformClick(), DialogResult.No))
            viewer.Close()
            ' The row must keep its driverId and now carry the picked contractId.
            cmd.CommandText = "SELECT COUNT(*) FROM SuperVision_MVRReport WHERE id=@r AND driverId=@d AND contractId=@c"
            cmd.Parameters.AddWithValue("r", reportId)
            cmd.Parameters.AddWithValue("c", driver.contractID)
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
    End Sub

    ' Send in Email MVR queues the report from the form's own sender; AutoSync's SendAllEmails sends it to the sink.
    <Fact>
    Public Sub EmailMvrIsSentBySendAllEmails()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        ' A unique recipient lets the sink files be filtered to this test's message.
        Dim recipient = "fleet" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.test"
        Dim driver As New Logic.Driver With {.contractID = DriverEntryTests.NewContract(), .firstName = "Max", .lastName = "Mailed"}
        driver.Save("admin", 1)
        Dim reportId As Integer
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO ClientStaff (ContractID, Name, Email) VALUES (@c, 'Fleet Manager', @e);
                INSERT INTO SuperVision_MVRReport (contractId, driverId, receivedDate, ClientName, FirstName, LastName, LicenseNumber, LicenseState, reportId)
                VALUES (@c, @d, GETDATE(), 'Driver Test Freight', 'Max', 'Mailed', 'D7654321', 'LA', 7002); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            cmd.Parameters.AddWithValue("c", driver.contractID)
            cmd.Parameters.AddWithValue("d", driver.id)
            cmd.Parameters.AddWithValue("e", recipient)
            reportId = CInt(cmd.ExecuteScalar())
        End Using
        Dim email = CType(GUI.FormRegistry.Get("MVREmailClientStaff"), GUI.MVREmailClientStaff)
        email.RefreshGridView(driver.contractID, driver.id, reportId) 'as the viewer's Email MVR does
        email.Show()
        ' Checking column 0 selects the staff row as a recipient.
        email.dgClientStaff.Rows(0).Cells(0).Value = True
        Dim timer As New Timer With {.Interval = 50} 'answers the "Email has been sent!" message
        ' Tick runs on the UI thread while a modal dialog's loop is running, and setting
        ' DialogResult to OK closes each modal form. The timer is stopped once the click returns.
        AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.OK)
        timer.Start()
        email.btnSendEmail.PerformClick()
        timer.Stop()

        SignIn("support@fleetservices.example")
        IO.Directory.CreateDirectory("C:/temp") 'SendAllEmails writes attachments to C:\temp (MONO_IOMAP: below the working folder)
        Call New AutoSync.SendAllEmails().Run() 'the job AutoSync's engine runs as "SendAllEmails"

        ' Every sink file is read, and only those whose header names this recipient are kept, so
        ' exactly one must match.
        Dim sent = IO.Directory.GetFiles("/tmp/smtp-sink").Select(Function(f) IO.File.ReadAllText(f)).Where(Function(t) t.Contains("X-Sink-Rcpt-To: " & recipient)).ToList()
        Assert.Single(sent)
        Assert.Contains("X-Sink-Mail-From: support@fleetservices.example", sent(0))
        ' The sent message must name an attachment ending in _MVR_ followed by the report's id and
        ' .pdf.
        Assert.Contains($"_MVR_{reportId}.pdf", sent(0))
    End Sub

    'A staff member without an email is left out of the list; an alert without a description goes with the report.
    <Fact>
    Public Sub EmailMvrLeavesOutStaffWithoutEmailAndTakesAnAlertWithoutDescription()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        Dim recipient = "fleet" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.test"
        Dim driver As New Logic.Driver With {.contractID = DriverEntryTests.NewContract(), .firstName = "Ada", .lastName = "Alerted"}
        driver.Save("admin", 1)
        Dim reportId As Integer
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' The first staff row has no Email, so the grid should list only the second one.
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO ClientStaff (ContractID, Name) VALUES (@c, 'Alex Phoneonly');
                INSERT INTO ClientStaff (ContractID, Name, Email) VALUES (@c, 'Fleet Manager', @e);
                INSERT INTO SuperVision_MVRReport (contractId, driverId, receivedDate, ClientName, FirstName, LastName, LicenseNumber, LicenseState, reportId)
                VALUES (@c, @d, GETDATE(), 'Driver Test Freight', 'Ada', 'Alerted', 'D7654322', 'LA', 7003); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            cmd.Parameters.AddWithValue("c", driver.contractID)
            cmd.Parameters.AddWithValue("d", driver.id)
            cmd.Parameters.AddWithValue("e", recipient)
            reportId = CInt(cmd.ExecuteScalar())
            ' A new command on the same open connection adds an alert with no description.
            cmd = New System.Data.SqlClient.SqlCommand("INSERT INTO SuperVision_AdditionalAlert (reportId, Date) VALUES (@r, GETDATE())", cn)
            cmd.Parameters.AddWithValue("r", reportId)
            cmd.ExecuteNonQuery()
        End Using
        Dim email = CType(GUI.FormRegistry.Get("MVREmailClientStaff"), GUI.MVREmailClientStaff)
        ' The timer starts before RefreshGridView, so a message shown while loading is also
        ' answered.
        Dim timer As New Timer With {.Interval = 50} 'answers the form's messages
        AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.OK)
        timer.Start()
        email.RefreshGridView(driver.contractID, driver.id, reportId)
        email.Show()
        ' Assert.Single returns the only row, proving the staff member without an email was left
        ' out.
        Dim row = Assert.Single(email.dgClientStaff.Rows.Cast(Of DataGridViewRow))
        Assert.Equal(recipient, row.Cells(4).Value)
        row.Cells(0).Value = True
        email.btnSendEmail.PerformClick()
        timer.Stop()
        email.Close()
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailTo=@e AND AttachmentName=@a", cn)
            ' EmailTo is stored with a trailing semicolon, and the attachment is named MVR_ plus
            ' the report's id, such as MVR_15.pdf for row 15.
            cmd.Parameters.AddWithValue("e", recipient & ";")
            cmd.Parameters.AddWithValue("a", "MVR_" & reportId & ".pdf")
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
    End Sub
End Class
