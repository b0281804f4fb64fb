Imports System.Net
Imports Xunit

' Recruiting's qualified drivers and the two client handlers that take a post.
Public Class RecruitingTests

    ' Recruiting lists a driver of an agency mapped to the contract; its link opens the driver in ReviewDriver.
    <Fact>
    Public Sub QualifiedDriverOfAnAgencyOpensForReview()
        Dim last = Unique("Qualified")
        Dim agencyId = CInt(Scalar("INSERT INTO Customer (Name) VALUES (@p0); INSERT INTO ServiceContract (CustomerID, Status) VALUES (SCOPE_IDENTITY(), 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("Agency ")))
        Scalar("INSERT INTO ContractAgencyMap (agencyId, contractId) VALUES (@p0, 1)", agencyId)
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, SSN, Terminated, ContractID) VALUES ('Quinn', @p0, '', '', '123456789', 0, @p1); SELECT CAST(SCOPE_IDENTITY() AS int)", last, agencyId))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get("/Client/Recruiting.aspx?cid=1")
        Dim link = Text.RegularExpressions.Regex.Match(web.Html, last & ", Quinn</td>.*?href=""([^""]+)""").Groups(1).Value
        Assert.Equal($"ReviewDriver.aspx?cid=1&amp;id={driverId}", link)

        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/" & WebUtility.HtmlDecode(link)).StatusCode)
        Assert.Contains("value=""" & last & """", web.Html)
        Scalar("DELETE FROM ContractAgencyMap WHERE agencyId=@p0", agencyId) ' contract 1 keeps only the agencies others gave it
    End Sub

    ' Delete with a return page (a relative address) deletes the application and goes back to that page.
    <Fact>
    Public Sub DeleteWithAReturnPageGoesBackThere()
        Dim appId = CInt(Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status) VALUES (1, 1, 'submitted'); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")

        Dim r = web.Get($"/Client/DeleteApplication.aspx?id={appId}&cid=1&return=Recruiting.aspx%3Fcid%3D1")

        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("Recruiting.aspx?cid=1", r.Headers.Location.ToString())
        Assert.Null(Scalar("SELECT id FROM web_DriverApplication WHERE id=@p0", appId))
    End Sub

    ' Not tested on a test's row posts its id and the reason to SetNotTested, which answers and marks the test.
    <Fact>
    Public Sub NotTestedMarksTheTestWithTheReason()
        Dim name = Unique("Tested ")
        Dim testId = CInt(Scalar("INSERT INTO DrugAlcoholTest (ContractID, DriverName, TestDate, Status, Notes) VALUES (1, @p0, GETDATE(), 'Scheduled', ''); SELECT CAST(SCOPE_IDENTITY() AS int)", name))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get("/Client/DrugAlcoholTests.aspx?cid=1")
        Assert.Contains($"setNotTested({testId})", web.Html)
        Assert.Contains("'SetNotTested.aspx'", web.Html)

        web.Post("/Client/SetNotTested.aspx", {"testId", CStr(testId)}, {"reason", "on leave"})

        Assert.Equal("success", web.Html)
        Assert.Equal("Not Tested", Scalar("SELECT Status FROM DrugAlcoholTest WHERE ID=@p0", testId))
        Assert.StartsWith("Reason Not Being Tested: on leave", CStr(Scalar("SELECT Notes FROM DrugAlcoholTest WHERE ID=@p0", testId)))
    End Sub

    ' Send link on Recruiting posts the contract, name and e-mail to EmailAppLink, which queues the link to start an application.
    <Fact>
    Public Sub SendLinkQueuesTheMailWithTheStartLink()
        Dim email = Unique("applicant") & "@example.test"
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get("/Client/Recruiting.aspx?cid=1")
        Assert.Contains("'EmailAppLink.aspx'", web.Html)

        web.Post("/Client/EmailAppLink.aspx", {"contractId", "1"}, {"driverName", "Pat Applicant"}, {"driverEmail", email})

        Assert.Equal("success", web.Html)
        Dim body = CStr(Scalar("SELECT EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo=@p0", email))
        Assert.Contains("Pat Applicant", body)
        Assert.Contains("Driver/StartApplication.aspx?clientId=1", body)
    End Sub

    ' A contract with no customer row still opens Recruiting, and Send link still queues the mail.
    <Fact>
    Public Sub SendLinkOfAContractWithNoCustomerQueuesTheMail()
        Dim contractId = CInt(Scalar("INSERT INTO ServiceContract (Status) VALUES ('Active'); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        Scalar("INSERT INTO web_ClientContractsMap (clientId, contractId) VALUES (1, @p0)", contractId)
        Dim email = Unique("applicant") & "@example.test"
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/Recruiting.aspx?cid=" & contractId).StatusCode)

        web.Post("/Client/EmailAppLink.aspx", {"contractId", CStr(contractId)}, {"driverName", "Pat Applicant"}, {"driverEmail", email})

        Assert.Equal("success", web.Html)
        Assert.Contains("Pat Applicant", CStr(Scalar("SELECT EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo=@p0", email)))
        Scalar("DELETE FROM web_ClientContractsMap WHERE contractId=@p0", contractId)
    End Sub
End Class
