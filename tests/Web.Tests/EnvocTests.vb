' Checks the webhook commands and the driver-flagged notification of the Services page. A
' signed-in client adds a webhook and then deletes it, a command sent without sign-in is refused,
' and a JSON post must queue the support mail.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

' The web part's Envoc page (Services/Envoc.aspx) through AutoSync's EnvocApi, against the Envoc stand-in on 8091.
Public Class EnvocTests

    <Fact>
    Public Sub EnvocPageAddsAndDeletesAWebhook()
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get("/Services/Envoc.aspx?command=add_webhook&name=" & Unique("hook") & "&event=DriverFlagged")
        ' An empty capture means the add answer carried no id; the delete below reuses this id.
        Dim id = Regex.Match(web.Html, """id"": (\d+)").Groups(1).Value
        Assert.NotEqual("", id)

        web.Get("/Services/Envoc.aspx?command=delete_webhook&webhookId=" & id)
        Assert.Contains("""success"": true", web.Html)
    End Sub

    <Fact>
    Public Sub EnvocPageRefusesWebhookCommandsWithoutSignIn()
        Assert.NotEqual(HttpStatusCode.OK, New Site().Get("/Services/Envoc.aspx?command=get_webhooks").StatusCode)
    End Sub

    <Fact>
    Public Sub FlaggedDriverNotificationQueuesTheSupportMail()
        Dim licence = Unique("DL")
        Dim web As New Site()
        web.PostJson("/Services/Envoc.aspx", "{""companyDriverId"": 7, ""driversLicenseNumber"": """ & licence & """, ""description"": ""Licence suspended""}")

        ' The LIKE pattern needs the unique licence before the description, so only this run's
        ' mail can match it; the page HTML becomes the failure message.
        Assert.True(CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject = 'Envoc Driver Flagged' AND EmailBody LIKE @p0",
                                "%License Number: " & licence & "%Decription: Licence suspended%")) > 0, web.Html)
    End Sub

End Class
