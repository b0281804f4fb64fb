' Covers pages reached only from a link on a list page. Each test loads the list and lets
' FollowLink find and open the link by page name and row id. It then posts back on the opened page
' and checks the redirect and the database. Rows are inserted straight through Scalar on contract
' 1, the contract the signed-in client opens with cid=1, so their links exist before the list is
' loaded.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

' Pages reached only through a link on another page: each job is started from that link.
Public Class LinkedPagesTests

    ' Follows the link to pageName.aspx?id=id from the current page; answers the address it opened.
    Private Shared Function FollowLink(web As Site, folder As String, pageName As String, Optional id As Object = Nothing) As String
        ' Matches the quoted href as HTML writes it, with & escaped as &amp;. For pageName
        ' "MoveVehicle" and id 42 it captures "MoveVehicle.aspx?id=42&amp;cid=1"; with no id it
        ' captures just "ForgotPassword.aspx".
        Dim href = Regex.Match(web.Html, "href=""(" & pageName & "\.aspx" & If(id Is Nothing, "", "\?id=" & id & "&amp;cid=1") & ")""").Groups(1).Value
        Assert.NotEqual("", href)
        ' Decoding restores the & before the relative href is joined to the folder, giving
        ' "/Client/MoveVehicle.aspx?id=42&cid=1".
        Dim url = folder & WebUtility.HtmlDecode(href)
        Assert.Equal(HttpStatusCode.OK, web.Get(url).StatusCode)
        Return url
    End Function

    ' Move on the vehicle, roadside inspection and safety score lists moves the row to the contract chosen.
    <Fact>
    Public Sub MoveLinkOfAListMovesTheRow()
        ' Both inserts run in one batch. The second takes the customer's SCOPE_IDENTITY as
        ' CustomerID, so the final SELECT answers the new ServiceContract id, not the customer's.
        Dim target = CInt(Scalar("INSERT INTO Customer (Name, OwnerContractId) VALUES (@p0, 1); INSERT INTO ServiceContract (CustomerID, Status) VALUES (SCOPE_IDENTITY(), 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("Move target ")))
        Scalar("INSERT INTO web_ClientContractsMap (clientId, contractId) VALUES (1, @p0)", target)
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' Each entry holds the list page, the link's page name, the table, and the
        ' column-and-values clause. Every row starts on contract 1 so that it shows on the list
        ' opened with cid=1.
        For Each list In {({"Vehicles", "MoveVehicle", "Vehicle", "(Unit, ContractID) VALUES ('Unit 7', 1)"}),
                          ({"RoadsideInspections", "MoveRoadsideInspection", "RoadsideInspection", "(InspectionDate, ContractID) VALUES (GETDATE(), 1)"}),
                          ({"SafetyScores", "MoveSafetyScore", "SafetyScore", "(ScoreDate, ContractID) VALUES (GETDATE(), 1)"})}
            Dim id = CInt(Scalar($"INSERT INTO {list(2)} {list(3)}; SELECT CAST(SCOPE_IDENTITY() AS int)"))
            web.Get($"/Client/{list(0)}.aspx?cid=1")
            Dim page = FollowLink(web, "/Client/", list(1), id)

            Dim r = web.PostBack(page, "btnMove", {"ddlToContract", CStr(target)})

            Assert.EndsWith($"{list(0)}.aspx?cid=1", r.Headers.Location.ToString())
            Assert.Equal(target, CInt(Scalar($"SELECT ContractID FROM {list(2)} WHERE ID=@p0", id)))
        Next
    End Sub

    ' Remove on the maintenance schedule, service record, roadside inspection and training lists takes the row off the list.
    <Fact>
    Public Sub RemoveLinkOfAListTakesTheRowOff()
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' Here the third item is the whole table-and-values text. The first two entries insert a
        ' maintenance schedule and a service record, both removed through links on the Vehicles
        ' page.
        For Each list In {({"Vehicles", "RemoveSchedule", "MaintenanceSchedules (contractId, label, isActive) VALUES (1, 'Oil', 1)"}),
                          ({"Vehicles", "RemoveServiceItem", "VehicleServiceItems (contractId, vehicleId, label, serviceDate) VALUES (1, 0, 'Tires', GETDATE())"}),
                          ({"RoadsideInspections", "RemoveRoadsideInspection", "RoadsideInspection (InspectionDate, ContractID) VALUES (GETDATE(), 1)"}),
                          ({"Training", "RemoveTraining", "Training (TrainingDate, ContractID) VALUES (GETDATE(), 1)"})}
            Dim id = CInt(Scalar($"INSERT INTO {list(2)}; SELECT CAST(SCOPE_IDENTITY() AS int)"))
            web.Get($"/Client/{list(0)}.aspx?cid=1")
            Dim page = FollowLink(web, "/Client/", list(1), id)

            Dim r = web.PostBack(page, "btnDelete")

            Assert.EndsWith($"{list(0)}.aspx?cid=1", r.Headers.Location.ToString())
            web.Get($"/Client/{list(0)}.aspx?cid=1")
            ' The trailing &amp; anchors the id: without it, a removed row 12 would still seem
            ' present whenever row 123's link is on the page.
            Assert.DoesNotContain($"{list(1)}.aspx?id={id}&amp;", web.Html)
        Next
    End Sub

    ' Each sign-in page links its forgot-password page.
    <Fact>
    Public Sub SignInPagesLinkForgotPassword()
        Dim web As New Site()
        For Each signIn In {({"/Client/", "Login", "ForgotPassword"}), ({"/Driver/", "Login", "ForgotPassword"}), ({"/Driver2/", "Login2", "ForgotPassword2"})}
            web.Get(signIn(0) & signIn(1) & ".aspx")
            FollowLink(web, signIn(0), signIn(2))
            Assert.Contains("btnSubmit", web.Html)
        Next
    End Sub

    ' A signed-out visitor of a Driver2 page is sent to sign in and gets none of the page.
    <Fact>
    Public Sub Driver2PageSendsASignedOutVisitorToSignIn()
        Dim web As New Site()
        Dim r = web.Get("/Driver2/Dashboard2.aspx")
        ' The Location of the first response is checked, so the redirect itself is tested. Html
        ' then holds that redirect's own body, which must contain no page content such as
        ' btnLogout.
        Assert.EndsWith("/Driver2/Login2.aspx", r.Headers.Location.ToString())
        Assert.DoesNotContain("btnLogout", web.Html)
    End Sub

    ' The second wizard's criminal-background consent answered No stays on its step.
    <Fact>
    Public Sub Driver2BackgroundConsentRefusesNo()
        Dim contractId = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status, UsesCBC) VALUES (1, 'Active', 1); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        ' The application belongs to driver account 1, is incomplete and editable, and already
        ' stands on AgreementCBC.aspx with an address filled in.
        Dim appId = CInt(Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile, applicantAddress, applicantCity, applicantState, applicantZip)
            VALUES (1, @p0, 'incomplete', 1, 'AgreementCBC.aspx', '1 Main St', 'Monroe', 'LA', '71201'); SELECT CAST(SCOPE_IDENTITY() AS int)", contractId))
        Dim page = "/Driver2/AgreementCBC.aspx?appId=" & appId
        Dim web As New Site()
        web.Get(page)
        web.Get("/Driver2/Login2.aspx")
        web.PostBack("/Driver2/Login2.aspx", "btnLogin", {"txtEmail", "driver@example.test"}, {"txtPassword", "Secret#1"})
        web.Get(page)

        Dim r = web.PostBack(page, "btnNext", {"ynAgree$rbAnswer", "0"}, {"ynAgree2$rbAnswer", "1"})

        ' Status OK rather than a redirect shows the wizard stayed on the step. The unchanged
        ' currentFile shows it did not advance in the database either.
        Assert.Equal(HttpStatusCode.OK, r.StatusCode)
        Assert.Contains("You must agree to continue.", web.Html)
        Assert.Equal("AgreementCBC.aspx", Scalar("SELECT currentFile FROM web_DriverApplication WHERE id=@p0", appId))
    End Sub
End Class
