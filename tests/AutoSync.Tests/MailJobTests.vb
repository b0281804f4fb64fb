Imports System.IO
Imports System.Net
Imports Xunit

' AutoSync's mail jobs: the queue table, the SMTP sink on this machine (/tmp/smtp-sink) and the Google sign-in stand-in.
<Collection("database")>
Public Class MailJobTests

    <Fact>
    Public Sub SendAllEmailsDeliversQueuedMail()
        Dim recipient = $"driver{Unique()}@example.test"
        SignIn("noreply@obdavio.test")
        ' attachments pass through the folder the job names C:\temp: under MONO_IOMAP, C:/temp below the working folder
        Directory.CreateDirectory("C:/temp")
        Dim id = Insert("INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, KeepSubject, AttachmentName, AttachmentData, AttachmentLength)
            VALUES ('noreply@obdavio.test', 'OBDAVIO', @p0, 'Your MVR', 'Body text', 0, 1, 'MVR_1.pdf', @p1, 4)", recipient, New Byte() {37, 80, 68, 70})
        ' the queue holds only this mail (rows other parts' runs left behind are not this job's input)
        Scalar("UPDATE AutomationServer_EmailsSent SET EmailSent = 1 WHERE EmailSent = 0 AND ID <> @p0", id)

        Run("SendAllEmails")

        Assert.True(CBool(Scalar("SELECT EmailSent FROM AutomationServer_EmailsSent WHERE ID = @p0", id)))
        Dim delivered = Directory.GetFiles("/tmp/smtp-sink").Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains(recipient)).ToList()
        Assert.Single(delivered)
        Assert.Contains("Subject: Your MVR", delivered(0))
        Assert.Contains($"filename={id}_MVR_1.pdf", delivered(0))
    End Sub

    ' The driver portal's password reset is queued from company mail account 5 (ForgotPassword1)
    <Fact>
    Public Sub PortalPasswordResetMailGoesOut()
        Dim recipient = $"reset{Unique()}@example.test"
        SignIn("driverportal@obdavio.test")
        Dim mail As New Logic.AutomationServer_EmailsSent With {.EmailFromId = 5, .EmailTo = recipient, .EmailSubject = "OBDAVIO Driver Portal Password Reset", .EmailBody = "Reset link"}
        mail.Create()
        Scalar("UPDATE AutomationServer_EmailsSent SET EmailSent = 1 WHERE EmailSent = 0 AND ID <> @p0", mail.id)

        Run("SendAllEmails")

        Assert.True(CBool(Scalar("SELECT EmailSent FROM AutomationServer_EmailsSent WHERE ID = @p0", mail.id)))
        Assert.Contains(Directory.GetFiles("/tmp/smtp-sink"), Function(f) File.ReadAllText(f).Contains("X-Sink-Rcpt-To: " & recipient))
    End Sub

    ' A sender with no row among the company's mail accounts (so no stored password) still sends
    <Fact>
    Public Sub SendAllEmailsSendsForASenderWithoutAnAccountRow()
        Dim u = Unique()
        SignIn($"office{u}@obdavio.test")
        Dim id = Insert("INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, KeepSubject)
            VALUES (@p0, 'Office', @p1, 'Hello', 'Body text', 0, 1)", $"office{u}@obdavio.test", $"client{u}@example.test")
        Scalar("UPDATE AutomationServer_EmailsSent SET EmailSent = 1 WHERE EmailSent = 0 AND ID <> @p0", id)

        Run("SendAllEmails")

        Assert.True(CBool(Scalar("SELECT EmailSent FROM AutomationServer_EmailsSent WHERE ID = @p0", id)))
    End Sub

    <Fact>
    Public Sub MvrNotificationMailsReportErrorsOnce()
        Dim contractId As Long
        Dim driverId = LiveMvrDriver(Unique(), "TX", contractId)
        ' a report stored without the flag is one not yet told of (the schema gives the column no default), and without a
        ' middle name, as the MVR sync stores a name that has none
        Dim reportId = Insert("INSERT INTO SuperVision_MVRReport (driverId, contractId, receivedDate, ReportId, DivisionName, FirstName, MiddleName, LastName, BirthDate, LicenseNumber, LicenseState, ErrorCode, ErrorDescription)
            VALUES (@p0, @p1, GETDATE(), 9001, 'North', 'Ann', NULL, 'Lee', '1980-03-04', 'X', 'TX', 'E1', @p2)", driverId, contractId, $"No record {driverId}")

        Run("EmailMvrNotification")

        Assert.False(CBool(Scalar("SELECT NeedsNotificationEmail FROM SuperVision_MVRReport WHERE ID = @p0", reportId)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailBody LIKE @p0", $"%No record {driverId}%")))
    End Sub

End Class
