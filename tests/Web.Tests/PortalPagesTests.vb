' Follows client and driver portal flows from the control a user clicks to the page or row it
' produces. SignedInClient gives a session signed in as the seeded client. NewId appends an
' identity select to an insert, so each arranging step returns the new row's id. Each test inserts
' uniquely named rows, takes the next address from the HTML or the Location header, opens it, and
' checks page text or database values.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Walks through client and driver pages as their users go: from the link or button to the page it leads to.</summary>
Public Class PortalPagesTests
    Private Shared Function SignedInClient() As Site
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Return web
    End Function

    ''' <summary>
    ''' For example, "INSERT INTO Vehicle ..." runs as "INSERT INTO Vehicle ...; SELECT
    ''' CAST(SCOPE_IDENTITY() AS int)". If no identity row was inserted, the select answers NULL and
    ''' CInt throws.
    ''' </summary>
    Private Shared Function NewId(sql As String, ParamArray values As Object()) As Integer
        Return CInt(Scalar(sql & "; SELECT CAST(SCOPE_IDENTITY() AS int)", values))
    End Function

    <Fact>
    Public Sub RecruitingPagesLinkShowsTheApplicationsPages()
        Dim last = Unique("Applicant")
        ' The application plus one PDF page titled General Questions give the Documents page
        ' something to list.
        Dim appId = NewId("INSERT INTO web_DriverApplication (clientId, applicantNameFirst, applicantNameLast, status, dateSubmitted) VALUES (1, 'Lee', @p0, 'in review', GETDATE())", last)
        Scalar("INSERT INTO web_DriverApplicationPdf (appId, pageTitle) VALUES (@p0, 'General Questions')", appId)
        Dim web = SignedInClient()
        web.Get("/Client/Recruiting.aspx?cid=1")
        ' The link must start with this application's aid; HtmlDecode turns &amp; back into &
        ' before the link is opened.
        Dim link = WebUtility.HtmlDecode(Regex.Match(web.Html, $"href=""(Documents\.aspx\?aid={appId}&[^""]+)""").Groups(1).Value)

        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/" & link).StatusCode)
        ' Applicants are shown last name first, as "Last, Lee".
        Assert.Contains(last & ", Lee", web.Html)
        Assert.Contains("General Questions", web.Html)
    End Sub

    <Fact>
    Public Sub ServiceRecordIsAddedForAScheduleOfTheVehicle()
        Dim unit = Unique("Unit")
        Dim vehicleId = NewId("INSERT INTO Vehicle (ContractID, Unit) VALUES (1, @p0)", unit)
        Dim scheduleId = NewId("INSERT INTO MaintenanceSchedules (contractId, label, daySchedule, isActive) VALUES (1, @p0, 90, 1)", unit & " oil")
        ' Linking the schedule to the vehicle is what the option asserted below depends on.
        Scalar("INSERT INTO VehicleMaintenanceSchedules (scheduleId, vehicleId) VALUES (@p0, @p1)", scheduleId, vehicleId)
        Dim web = SignedInClient()
        web.Get("/Client/Vehicles.aspx?cid=1")
        ' btnAddRecord answers with a redirect; its Location is the add page, which is opened
        ' next.
        Dim page = web.PostBack("/Client/Vehicles.aspx?cid=1", "btnAddRecord").Headers.Location.ToString()
        web.Get(page)
        Assert.Contains($"<option value=""{scheduleId}"">{unit} oil</option>", web.Html)

        Dim r = web.PostBack(page, "btnSave", {"ddlVehicle", CStr(vehicleId)}, {"ddlServiceType", CStr(scheduleId)}, {"dtService", Today.ToString("yyyy-MM-dd")})

        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        ' The expected id is widened to Long because Assert.Equal on Object compares boxed values,
        ' and a boxed Integer never equals a boxed Long.
        Assert.Equal(CLng(scheduleId), Scalar("SELECT scheduleId FROM VehicleServiceItems WHERE vehicleId=@p0 AND label=@p1", vehicleId, unit & " oil"))
    End Sub

    <Fact>
    Public Sub AgencyDriverWithAnApplicationIsReviewed()
        ' The agency is itself a contract, mapped to contract 1; the application and the driver
        ' below both belong to it.
        Dim agencyId = NewId("INSERT INTO ServiceContract (CustomerID, Status) VALUES (1, 'Active')")
        Scalar("INSERT INTO ContractAgencyMap (agencyId, contractId) VALUES (@p0, 1)", agencyId)
        Dim appId = NewId("INSERT INTO web_DriverApplication (clientId, driverAccountId, status) VALUES (@p0, 1, 'in review')", agencyId)
        Scalar("INSERT INTO web_DriverApplicationPdf (appId, pageTitle) VALUES (@p0, 'General Questions')", appId)
        Dim driverId = NewId("INSERT INTO Driver (ContractID, WebAppId, FirstName, MiddleName, LastName, Suffix, SSN, Terminated) VALUES (@p0, @p1, 'Lee', '', 'Agency', '', '123456789', 0)", agencyId, appId)
        Dim web = SignedInClient()
        Dim page = $"/Client/ReviewDriver.aspx?cid=1&id={driverId}"

        Assert.Equal(HttpStatusCode.OK, web.Get(page).StatusCode)
        Assert.Contains("General Questions", web.Html)
        Dim getDriver = web.PostBack(page, "btnGet").Headers.Location.ToString()
        Assert.EndsWith($"GetDriver.aspx?cid=1&contractId=1&agencyId={agencyId}&driverId={driverId}", getDriver)
        ' The Location from btnGet is resolved against the page's absolute address, whether it is
        ' relative or not, before the Get that moves the driver.
        web.Get(New Uri(New Uri("http://127.0.0.1:8081" & page), getDriver).ToString())
        Assert.Equal(1L, CLng(Scalar("SELECT ContractID FROM Driver WHERE ID=@p0", driverId))) ' the driver moved to the contract
        Scalar("DELETE FROM ContractAgencyMap WHERE agencyId=@p0", agencyId) ' contract 1 keeps only the agencies others gave it
    End Sub

    ''' <summary>The subcontract's rows are written as EditContract writes them.</summary>
    <Fact>
    Public Sub SubcontractIsListedAndLeadsToItsEditPage()
        Dim name = Unique("Subcontract ")
        Dim customerId = NewId("INSERT INTO Customer (Name, InActive, OwnerContractId) VALUES (@p0, 0, 1)", name)
        Dim contractId = NewId("INSERT INTO ServiceContract (CustomerID, Status) VALUES (@p0, 'Active')", customerId)
        Dim web = SignedInClient()
        web.Get("/Client/Contracts.aspx?cid=1")
        ' The row's adjacent cells must read the contract id, then 1, then the unique name;
        ' data-href holds the address of the edit page.
        Dim row = Regex.Match(web.Html, $"<tr data-href=""([^""]+)"">\s*<td>{contractId}</td><td>1</td><td>{name}</td>")
        Assert.True(row.Success)

        web.Get("/Client/" & WebUtility.HtmlDecode(row.Groups(1).Value))
        Assert.Contains($"value=""{name}""", web.Html)
    End Sub

    <Fact>
    Public Sub OrderingServicesWithoutARequiredChoiceSaysWhatIsMissing()
        Dim appId = NewId("INSERT INTO web_DriverApplication (clientId, applicantNameFirst, applicantNameLast, status, dateSubmitted) VALUES (1, 'Lee', @p0, 'submitted', GETDATE())", Unique("Applicant"))
        Dim mvrId = NewId("INSERT INTO DriverPreEmploymentMVR (ContractID, FIrstName, lastName, requesteddate) VALUES (1, 'Lee', @p0, GETDATE())", Unique("Applicant"))
        Dim web = SignedInClient()
        Dim page = $"/Client/SendApplication.aspx?id={appId}&cid=1"
        web.Get(page)
        ' The message is absent on first load, so its later appearance can only come from the
        ' postback, which sends no service checkbox.
        Assert.DoesNotContain("Choose at least one service.", web.Html)
        web.PostBack(page, "btnSubmit", {"txtRequestorTitle", "Safety Director"})
        Assert.Contains("Choose at least one service.", web.Html)

        page = $"/Client/SendPreEmploymentMVR.aspx?id={mvrId}&cid=1"
        web.Get(page)
        web.PostBack(page, "btnSubmit", {"chkAddApplicantToDriverList", "on"})
        Assert.Contains("Enter the hire date to add the applicant to the driver list.", web.Html)
        web.PostBack(page, "btnSubmit", {"chkAddApplicantToDriverList", "on"}, {"chkMVR", "on"})
        Assert.Contains("Choose at least one service, or only add the applicant to the driver list.", web.Html)
    End Sub

    <Fact>
    Public Sub NewDriver2ApplicantCreatesAnAccountFromTheSignInPage()
        Dim email = Unique("applicant") & "@example.test"
        Dim web As New Site()
        ' Opening StartApplication2 while signed out answers with a redirect to the Driver2
        ' sign-in page. That page is opened so its Create account link can be read.
        web.Get(web.Get("/Driver2/StartApplication2.aspx?Clientid=1").Headers.Location.ToString())
        Dim page = "/Driver2/" & Regex.Match(web.Html, "<a href=""([^""]+)"">Create account</a>").Groups(1).Value
        web.Get(page)
        ' Pairs of field name and value. txtPassword2 differs from txtPassword, so the first post
        ' must fail.
        Dim fields = {({"txtEmail", email}), ({"txtPassword", "Secret#3"}), ({"txtPassword2", "Secret#4"}), ({"txtNameFirst", "Dana"}), ({"txtNameLast", "Driver"}), ({"txtPhone", "5125550100"})}

        web.PostBack(page, "btnCreate", fields)
        Assert.Contains("The passwords do not match.", web.Html)
        Assert.Null(Scalar("SELECT id FROM web_DriverAccount WHERE email=@p0", email))

        ' Only the confirmation changes, so the second post resends every other field as before.
        fields(2)(1) = "Secret#3"
        web.Get(web.PostBack(page, "btnCreate", fields).Headers.Location.ToString())
        Assert.Equal("incomplete", Scalar("SELECT app.status FROM web_DriverApplication app INNER JOIN web_DriverAccount a ON a.id=app.driverAccountId
            WHERE a.email=@p0 AND app.clientId=1", email))
    End Sub
End Class
