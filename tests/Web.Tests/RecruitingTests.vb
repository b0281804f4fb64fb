Imports System.Net
Imports Xunit

' Recruiting's qualified drivers and the two client handlers that take a post (issue 28).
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
    End Sub
End Class
