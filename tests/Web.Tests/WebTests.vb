Imports System.Net
Imports System.ServiceModel
Imports Xunit

Public Class WebTests
    Private Const LiveUser As String = "<OBVIVIO_LIVE_USER_ID>"
    Private Const LivePassword As String = "<OBVIVIO_LIVE_PASSWORD>"

    Private Shared Function LiveService() As obviVioTest.obviVioLiveLocalService.IobviVio_LiveClient
        Return New obviVioTest.obviVioLiveLocalService.IobviVio_LiveClient("obviVioLiveLocalService")
    End Function

    <Fact>
    Public Sub ClientSignInRefusesWrongPasswordAndSignsIn()
        Dim account As New Logic.ClientAccount With {.username = Unique("client"), .email = "client@example.test", .nameFirst = "Casey", .nameLast = "Client"}
        account.Create()
        account.ChangePassword("Secret#1")
        Dim web As New Site()
        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/Login.aspx").StatusCode)

        web.PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", account.username}, {"txtPassword", "wrong"})
        Assert.Contains("Invalid username or password.", web.Html)

        Dim r = web.PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", account.username}, {"txtPassword", "Secret#1"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("Default.aspx", r.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub DriverCreatesAnAccountAndSignsIn()
        Dim email = Unique("driver") & "@example.test"
        Dim web As New Site()
        web.Get("/Driver/CreateAccount.aspx")
        Dim r = web.PostBack("/Driver/CreateAccount.aspx", "btnCreate", {"txtEmail", email}, {"txtPassword", "Secret#2"}, {"txtPassword2", "Secret#2"},
                             {"txtNameFirst", "Dana"}, {"txtNameLast", "Driver"}, {"txtPhone", "5125550100"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("CreateAccount_Success.aspx", r.Headers.Location.ToString())

        Dim other As New Site()
        other.Get("/Driver/Login.aspx")
        other.PostBack("/Driver/Login.aspx", "btnLogin", {"txtEmail", email}, {"txtPassword", "wrong"})
        Assert.Contains("Invalid e-mail or password.", other.Html)
        r = other.PostBack("/Driver/Login.aspx", "btnLogin", {"txtEmail", email}, {"txtPassword", "Secret#2"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
    End Sub

    <Fact>
    Public Sub SeededClientAddsAnAccident()
        Dim place = Unique("Austin ")
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/EditAccident.aspx?cid=1").StatusCode)

        Dim r = web.PostBack("/Client/EditAccident.aspx?cid=1", "btnSave", {"txtDate", Today.ToString("yyyy-MM-dd")},
                             {"txtCityState", place}, {"txtInjured", "1"}, {"txtFatal", "0"}, {"txtDescription", "rear-ended at a light"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("/Client/Accidents.aspx?cid=1", r.Headers.Location.ToString())

        web.Get("/Client/Accidents.aspx?cid=1")
        Assert.Contains(place, web.Html)
    End Sub

    <Fact>
    Public Sub LiveServiceAnswersHelloWorld()
        Assert.Equal("<?xml version=""1.0"" encoding=""UTF-8""?><HelloWorld>Hello, Tester.</HelloWorld>", LiveService().HelloWorld("Tester"))
    End Sub

    <Fact>
    Public Sub OrderIsPlacedWithTheOrderService()
        Dim reference = CStr(New Random().Next(100000, 999999))
        Dim request As New obviVio.BackgroundCheckRequest With {
            .userId = "orders", .password = "orders-pw", .CustomerOrgId = "COMPANYORG", .CustomerName = "Fleet Co",
            .ReferenceId = reference, .LocationReferenceId = "COMPANYLOC", .IntegrationPartnerName = "Fleet",
            .ApplicantFirstName = "Pat", .ApplicantLastName = "Driver", .ApplicantSSN = "123456789", .ApplicantCountry = "US",
            .ApplicantState = "TX", .ApplicantCity = "Austin", .ApplicantStreet = "1 Main", .ApplicantZipCode = "78701",
            .ReasonForTest = "RANDOM", .TestTypePackageCode = "TCDOTU", .DotAgency = "FMCSA", .ExpirationDate = Today.AddDays(7)}

        Dim response As New obviVio.BackgroundCheckResponse(request.Send(False))

        Assert.Null(response.ErrorReason)
        Assert.Equal(reference, response.ClientReferenceId)
        Assert.Matches("^\d+$", response.ProviderReferenceId)
        Assert.StartsWith("http://127.0.0.1:8092/schedule?order=" & response.ProviderReferenceId, response.SchedulingUrl)
    End Sub

    <Fact>
    Public Sub ResultReportUpdatesTheDrugTest()
        Dim typeId = CInt(Scalar("INSERT INTO DrugAlcoholTestType (Name, i3Name, IsDrugTest, IsTestDOT) VALUES (@p0, 'TCDOTU', 1, 1); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("DOT urine ")))
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, Terminated) VALUES ('Pat', @p0, 0); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("Driver")))
        Dim providerId = CStr(New Random().Next(10000000, 99999999))
        Dim test As New Logic.DrugAlcoholTest With {.driverID = driverId, .driverName = "Driver, Pat", .testTypeID = typeId, .status = "Scheduled",
            .obviVioId = providerId, .testDate = Today}
        test.Save("[test]")
        Dim report = $"<BackgroundReports account=""COMPANYORG""><ProviderReferenceId><IdValue>{providerId}</IdValue></ProviderReferenceId>
            <BackgroundReportPackage><ClientReferenceId><IdValue name=""LocationCode"">COMPANYLOC</IdValue><IdValue name=""TRANSAFE"">{test.id}</IdValue></ClientReferenceId>
            <Screenings><Screening><ScreeningStatus><OrderStatus>Completed</OrderStatus></ScreeningStatus>
            <DrugAbuseReport><ApplicantInformation><PersonName><GivenName>Pat</GivenName><FamilyName>Driver</FamilyName></PersonName>
            <DemographicDetail><GovernmentId>123456789</GovernmentId><OtherId type=""obvivioparticipantid"">P{providerId}</OtherId></DemographicDetail></ApplicantInformation>
            <ScreeningVerificationResults><ReasonForTest>RANDOM</ReasonForTest><TestType type=""DOT"" packageCode=""TCDOTU""/>
            <SpecimenCollectionDate><AnyDate>{Today:yyyy-MM-dd}</AnyDate></SpecimenCollectionDate><Laboratory>LabCorp</Laboratory>
            <SpecimenIdNumber><IdValue>SPEC{providerId}</IdValue></SpecimenIdNumber>
            <TestResults><Substance><SubstanceType>Marijuana</SubstanceType><Results>NEGATIVE</Results></Substance></TestResults>
            <AdditionalItems qualifier=""billableTestResult"">NEGATIVE</AdditionalItems></ScreeningVerificationResults></DrugAbuseReport>
            </Screening></Screenings></BackgroundReportPackage></BackgroundReports>"

        Assert.Equal("<response><Status>Success</Status></response>", LiveService().BackgroundReports(LiveUser, LivePassword, report))

        Dim updated As New Logic.DrugAlcoholTest(test.id)
        Assert.Equal("SPEC" & providerId, updated.specimenID)
        Assert.True(updated.completed)
        Assert.True(updated.results)
    End Sub
End Class
