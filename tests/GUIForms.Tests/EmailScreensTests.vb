' Checks the email screens: the DPQ status email, which fills its subject and staff grid from the
' driver and queues messages with attachments in AutomationServer_EmailsSent, and the EASendMail
' test form, which signs in through FormOauth and sends to the local SMTP sink or caches the
' sender's token. Setup rows are written through the Scalar helper, which opens a connection per
' call and binds its values as @p0, @p1 and so on in order. Dialogs are answered by
' CompanySettingsTests.Closing or by a 50 ms Timer that walks the open modal forms.
Imports System.Data.SqlClient
Imports Xunit

'The e-mail screens: the DPQ status e-mail (queued for the automation server with its attachments) and the EASendMail
'test (Google sign-in at the stand-in, sent to the local SMTP sink).
Public Class EmailScreensTests

    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    Private Shared Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub DpqStatusEmailFillsTheNoticeAndQueuesItWithItsAttachments()
        Dim staffEmail = "dpq" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.test"
        ' The ids are cast to BIGINT so CLng reads them directly.
        Dim customerId = CLng(Scalar("INSERT INTO Customer (Name) VALUES ('DPQ Test Freight'); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)"))
        Dim contractId = CLng(Scalar("INSERT INTO ServiceContract (CustomerID) VALUES (@p0); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", customerId))
        Scalar("INSERT INTO ClientStaff (ContractID, Name, Email, ENDriverApp) VALUES (@p0, 'Pat Safety', @p1, 1)", contractId, staffEmail)
        ' Every DPQ status is given a value and every note is left empty.
        Dim driverId = CLng(Scalar("INSERT INTO Driver (ContractID, FirstName, MiddleName, LastName, Suffix, DPQMVRStatus, DPQMVRNote, DPQPSPStatus, DPQPSPNote, DPQCBCStatus, DPQCBCNote," &
            " DPQDrugTestStatus, DPQDrugTestNote, DPQInitialReviewStatus, DPQInitialReviewNote, DPQSPHStatus3, DPQSPHNote3, DPQDACHStatus, DPQDACHNote)" &
            " VALUES (@p0, 'Dee', '', 'Status', '', 'Clear', '', 'Clear', '', 'Pending', '', 'Negative', '', 'Done', '', 'Sent', '', 'Clear', ''); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", contractId))
        Dim attachment = IO.Path.Combine(IO.Path.GetTempPath(), "dpq-notes.txt")
        IO.File.WriteAllText(attachment, "road test passed")

        Using frm As New GUI.DriverDPQStatusEmail()
            frm.Show()
            frm.FillData(driverId)
            ' The subject takes the form last name, comma, first name, three spaces, then the
            ' customer in parentheses.
            Assert.Equal("DPQ status of Status, Dee   (DPQ Test Freight)", frm.txtSubject.Text)
            Assert.Equal(1, frm.dgClientStaff.Rows.Count)
            Dim row = frm.dgClientStaff.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(4).Value) = staffEmail)
            ' Column 6 shows "YES" for the staff member stored with ENDriverApp 1.
            Assert.Equal("YES", row.Cells(6).Value)

            ' With no recipient checked, Send must still raise a dialog, and no row may be queued
            ' for this address.
            Assert.NotEqual("", CompanySettingsTests.Closing(Sub() frm.btnSend.PerformClick()))
            Assert.Null(Scalar("SELECT ID FROM AutomationServer_EmailsSent WHERE EmailTo=@p0", staffEmail & ";"))

            row.Cells(0).Value = True
            ' Both the file dialog's FileName and the text box are set to the third attachment's
            ' path.
            frm.OpenFileDialog3.FileName = attachment
            frm.txtAttachment3.Text = attachment
            Assert.NotEqual("", CompanySettingsTests.Closing(Sub() frm.btnSend.PerformClick()))
        End Using
        Assert.Equal("road test passed", Text.Encoding.ASCII.GetString(CType(Scalar("SELECT AttachmentData3 FROM AutomationServer_EmailsSent WHERE EmailTo=@p0", staffEmail & ";"), Byte())))
        ' The stored length is 16, the characters in "road test passed": 4 + 1 + 4 + 1 + 6.
        Assert.Equal(16L, CLng(Scalar("SELECT AttachmentLength3 FROM AutomationServer_EmailsSent WHERE EmailTo=@p0", staffEmail & ";")))
    End Sub

    'A new driver has no DPQ statuses or notes yet, and a staff member may have no e-mail address.
    <Fact>
    Public Sub DpqStatusEmailFillsForADriverWithoutStatusesAndLeavesOutStaffWithoutEmail()
        Dim customerId = CLng(Scalar("INSERT INTO Customer (Name) VALUES ('DPQ Blank Freight'); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)"))
        Dim contractId = CLng(Scalar("INSERT INTO ServiceContract (CustomerID) VALUES (@p0); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", customerId))
        ' One insert adds two staff rows, the second with a NULL Email.
        Scalar("INSERT INTO ClientStaff (ContractID, Name, Email) VALUES (@p0, 'Ann Mail', 'ann@example.test'), (@p0, 'Bo NoMail', NULL)", contractId)
        Dim driverId = CLng(Scalar("INSERT INTO Driver (ContractID, FirstName, MiddleName, LastName, Suffix) VALUES (@p0, 'Nell', '', 'Blank', ''); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", contractId))

        Using frm As New GUI.DriverDPQStatusEmail()
            frm.Show()
            ' Filling the form for a driver with no statuses must raise no dialog.
            Assert.Equal("", CompanySettingsTests.Closing(Sub() frm.FillData(driverId)))
            Assert.Equal("DPQ status of Blank, Nell   (DPQ Blank Freight)", frm.txtSubject.Text)
            ' Single proves only the staff member with an email is listed.
            Assert.Equal("ann@example.test", frm.dgClientStaff.Rows.Cast(Of DataGridViewRow).Single().Cells(4).Value)
        End Using
    End Sub

    <Fact>
    Public Sub EASendMailTestSignsInAtGoogleAndSendsThroughTheSmtpSink()
        ' The sink folder comes from SMTP_SINK_DIR when that variable is set.
        Dim sink = If(Environment.GetEnvironmentVariable("SMTP_SINK_DIR"), "/tmp/smtp-sink")
        ' The files present before sending are remembered, so Except leaves only new messages.
        Dim before = IO.Directory.GetFiles(sink)
        Using frm As New GUI.EASendMailTest()
            frm.Show()
            ' Button1 is clicked before Button6 runs with the timer answering its dialogs.
            frm.Button1.PerformClick()
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                           ' The sign-in dialog has btnSignIn clicked, and any
                                           ' other modal form is closed with OK.
                                           If TypeOf modal Is GUI.FormOauth Then CType(modal, GUI.FormOauth).btnSignIn.PerformClick() Else modal.DialogResult = DialogResult.OK
                                       Next
                                   End Sub
            timer.Start()
            frm.Button6.PerformClick()
            timer.Stop()
        End Using
        Dim sent = IO.Directory.GetFiles(sink).Except(before).Select(Function(f) IO.File.ReadAllText(f))
        ' At least one new message must carry both the sender and the recipient addresses the form
        ' uses.
        Assert.Contains(sent, Function(m) m.Contains("support@company.example") AndAlso m.Contains("recipient@sample.example"))
    End Sub

    ' The account signed in at a test button is cached for that account: where SendAllEmails loads a sender's token.
    <Fact>
    Public Sub SignInAtATestButtonCachesTheSignedInSender()
        ' A unique sender makes the token cache entry belong to this test alone.
        Dim sender = "sender" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@obdavio.test"
        Using frm As New GUI.EASendMailTest()
            frm.Show()
            frm.Button7.PerformClick()
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                           Dim signIn = TryCast(modal, GUI.FormOauth)
                                           ' Modal forms other than the sign-in are closed with
                                           ' OK, and the loop moves on.
                                           If signIn Is Nothing Then modal.DialogResult = DialogResult.OK : Continue For
                                           ' The unique sender is typed in so the token is cached
                                           ' under that account.
                                           signIn.txtEmail.Text = sender
                                           signIn.btnSignIn.PerformClick()
                                       Next
                                   End Sub
            timer.Start()
            frm.Button10.PerformClick()
            timer.Stop()
        End Using
        Dim cached As New Logic.OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        cached.LoadTokenCache(sender)
        ' A non-empty access token loaded for that sender shows the sign-in was cached under its
        ' account.
        Assert.NotEqual("", cached.Provider.AccessToken)
    End Sub
End Class
