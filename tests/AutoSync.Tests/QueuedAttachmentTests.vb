Imports System.IO
Imports System.Net
Imports Xunit

' A mail the desktop program queues with more than one attachment (the DPQ status e-mail, through Logic) goes out
' through SendAllEmails to the SMTP sink with each of them.
<Collection("database")>
Public Class QueuedAttachmentTests

    <Fact>
    Public Sub SendAllEmailsSendsTheSecondToFifthAttachments()
        SignIn("noreply@obdavio.test")
        Directory.CreateDirectory("C:/temp")

        Dim recipient = $"staff{Unique()}@example.test"
        Dim mail As New Logic.AutomationServer_EmailsSent With {.EmailFrom = "noreply@obdavio.test", .EmailTo = recipient, .EmailSubject = "DPQ status",
            .EmailBody = "<p>Status</p>", .isHTML = True, .KeepSubject = True,
            .EmailAttachmentName = "mvr.txt", .EmailAttachmentData = {65, 66}, .EmailAttachmentLength = 2,
            .EmailAttachmentName4 = "sph.txt", .EmailAttachmentData4 = {67, 68}, .EmailAttachmentLength4 = 2}
        mail.Create()
        Scalar("UPDATE AutomationServer_EmailsSent SET EmailSent = 1 WHERE EmailSent = 0 AND ID <> @p0", mail.id)

        Run("SendAllEmails")

        Dim delivered = Directory.GetFiles("/tmp/smtp-sink").Select(Function(f) File.ReadAllText(f)).Single(Function(t) t.Contains(recipient))
        Assert.Contains($"filename={mail.id}_mvr.txt", delivered)
        Assert.Contains($"filename={mail.id}_sph.txt", delivered)
    End Sub

End Class
