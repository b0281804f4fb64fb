' Runs end-to-end checks of the client, driver and public pages, the live result web service and
' the order request. Each test arranges rows through Scalar, acts through one or more Site
' sessions, and asserts on status codes, Location headers, page HTML and database rows. The
' drug-test tests share three helpers. OrderThroughRequestTest4 configures contract 1 and a clinic
' vendor, then walks the request pages to a submitted request. ScheduledTest saves a scheduled
' test for a new driver under a given provider id, and ResultReport builds the XML result passed
' to BackgroundReports.
Imports System.Net
Imports System.ServiceModel
Imports Xunit

Public Class WebTests
    ''' <summary>
    ''' Passed as the first two arguments of every BackgroundReports call in this class.
    ''' </summary>
    Private Const LiveUser As String = "<OBVIVIO_LIVE_USER_ID>"
    Private Const LivePassword As String = "<OBVIVIO_LIVE_PASSWORD>"

    ''' <summary>
    ''' Builds a new client from the named endpoint configuration on each call, so no two calls
    ''' share a client.
    ''' </summary>
    Private Shared Function LiveService() As obviVioTest.obviVioLiveLocalService.IobviVio_LiveClient
        Return New obviVioTest.obviVioLiveLocalService.IobviVio_LiveClient("obviVioLiveLocalService")
    End Function

    ''' <summary>
    ''' A fresh account, created and given its password through Logic.ClientAccount before any page
    ''' is opened, is refused with a wrong password and then signed in.
    ''' </summary>
    <Fact>
    Public Sub ClientSignInRefusesWrongPasswordAndSignsIn()
        Dim account As New Logic.ClientAccount With {.username = Unique("client"), .email = "client@example.test", .nameFirst = "Casey", .nameLast = "Client"}
        account.Create()
        account.ChangePassword("Secret#1")
        Dim web As New Site()
        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/Login.aspx").StatusCode)

        ' A wrong password keeps the user on the sign-in page and shows the message instead of
        ' redirecting.
        web.PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", account.username}, {"txtPassword", "wrong"})
        Assert.Contains("Invalid username or password.", web.Html)

        Dim r = web.PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", account.username}, {"txtPassword", "Secret#1"})
        ' Success is a redirect to Default.aspx, read from Location rather than followed.
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("Default.aspx", r.Headers.Location.ToString())
    End Sub

    ' A sign-in opened with a path of the site to return to goes there once signed in.
    <Fact>
    Public Sub ClientSignInReturnsToTheSitePathGiven()
        Dim web As New Site()
        ' Escaping keeps the return path a single query value: "/Client/Vehicles.aspx?cid=1" is
        ' sent as "%2FClient%2FVehicles.aspx%3Fcid%3D1", so its ? and = are not taken as part of
        ' Login.aspx's own query.
        web.Get("/Client/Login.aspx?r=" & Uri.EscapeDataString("/Client/Vehicles.aspx?cid=1"))

        ' The postback address carries no r, so the return path has to come from the page loaded
        ' just above.
        Dim r = web.PostBack("/Client/Login.aspx", "btnLogin", {"txtUsername", "client"}, {"txtPassword", "Secret#1"})

        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("/Client/Vehicles.aspx?cid=1", r.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub DriverCreatesAnAccountSignsInAndStartsAnApplication()
        Dim email = Unique("driver") & "@example.test"
        Dim web As New Site()
        web.Get("/Driver/CreateAccount.aspx")
        Dim r = web.PostBack("/Driver/CreateAccount.aspx", "btnCreate", {"txtEmail", email}, {"txtPassword", "Secret#2"}, {"txtPassword2", "Secret#2"},
                             {"txtNameFirst", "Dana"}, {"txtNameLast", "Driver"}, {"txtPhone", "5125550100"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("CreateAccount_Success.aspx", r.Headers.Location.ToString())

        ' A second Site has its own cookies, so signing in here shows that the stored account
        ' works, independent of the session that created it.
        Dim other As New Site()
        other.Get("/Driver/Login.aspx")
        other.PostBack("/Driver/Login.aspx", "btnLogin", {"txtEmail", email}, {"txtPassword", "wrong"})
        ' The wrong password is tried first, on the same session that then signs in.
        Assert.Contains("Invalid e-mail or password.", other.Html)
        r = other.PostBack("/Driver/Login.aspx", "btnLogin", {"txtEmail", email}, {"txtPassword", "Secret#2"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)

        ' With the driver signed in, starting an application for client 1 redirects to
        ' Default.aspx and leaves an incomplete application joined to the account through
        ' driverAccountId.
        r = other.Get("/Driver/StartApplication.aspx?clientId=1")
        Assert.EndsWith("Default.aspx", r.Headers.Location.ToString())
        Assert.Equal("incomplete", Scalar("SELECT app.status FROM web_DriverApplication app INNER JOIN web_DriverAccount a ON a.id=app.driverAccountId
            WHERE a.email=@p0 AND app.clientId=1", email))
    End Sub

    ' Both account pages refuse an account while a required field is blank.
    <Fact>
    Public Sub AccountIsNotCreatedWithOnlyTheEmailFilled()
        ' Both driver portals' account pages are checked the same way, each with its own session
        ' and unique e-mail.
        For Each page In {"/Driver/CreateAccount.aspx", "/Driver2/CreateAccount2.aspx"}
            Dim email = Unique("driver") & "@example.test"
            Dim web As New Site()
            web.Get(page)
            web.PostBack(page, "btnCreate", {"txtEmail", email})
            Assert.Contains("Please fill in every required field.", web.Html)
            ' Nothing, not DBNull, means no account row exists for the e-mail.
            Assert.Null(Scalar("SELECT id FROM web_DriverAccount WHERE email=@p0", email))
        Next
    End Sub

    ''' <summary>
    ''' Saves a new accident through the edit page opened without an id, then finds its unique place
    ''' on the list.
    ''' </summary>
    <Fact>
    Public Sub SeededClientAddsAnAccident()
        Dim place = Unique("Austin ")
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/EditAccident.aspx?cid=1").StatusCode)

        ' The date is posted as yyyy-MM-dd; the injured and fatal counts are posted as text.
        Dim r = web.PostBack("/Client/EditAccident.aspx?cid=1", "btnSave", {"txtDate", Today.ToString("yyyy-MM-dd")},
                             {"txtCityState", place}, {"txtInjured", "1"}, {"txtFatal", "0"}, {"txtDescription", "rear-ended at a light"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        ' Saving redirects to the accident list of the same contract.
        Assert.EndsWith("/Client/Accidents.aspx?cid=1", r.Headers.Location.ToString())

        web.Get("/Client/Accidents.aspx?cid=1")
        Assert.Contains(place, web.Html)
    End Sub

    <Fact>
    Public Sub DrugTestIsOrderedAndScheduledThroughRequestTest4()
        ' Orders for a new last name with a fixed licence; the helper answers the request id read
        ' from the submit page's address.
        Dim requestId = OrderThroughRequestTest4("Pat", Unique("Driver"), "TX", "D1234567")
        Assert.Equal("Success", Scalar("SELECT Result FROM DrugAlcoholTestRequest WHERE ID=@p0", requestId))
        ' i3TestIDProvider must hold an all-digit provider reference once the order is placed.
        Assert.Matches("^\d+$", CStr(Scalar("SELECT i3TestIDProvider FROM DrugAlcoholTestRequest WHERE ID=@p0", requestId)))
    End Sub

    ' A test request of a contract the client can't reach shows none of its driver on the request pages of the client's contract.
    <Fact>
    Public Sub RequestPagesShowNoRequestOfAnotherContract()
        Dim last = Unique("Other")
        ' The new contract belongs to customer 1 but is not added to web_ClientContractsMap for
        ' the client.
        Dim otherContract = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES (1, 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        ' The unique last name is the marker the request pages must not show.
        Dim requestId = CInt(Scalar("INSERT INTO DrugAlcoholTestRequest (ContractID, DrugTestType, TestReason, FederalAgency, Observed, DriverFName, DriverMName, DriverLName,
            DriverDLNumber, DriverDLState, DriverDOB, DriverPhone1, DriverPhone2, DriverEmail1, DriverEmail2, DriverAddress1, DriverCity, DriverState, DriverZip, Notes,
            ClinicName, ClinicAddress, ClinicPhone, i3CollectionSiteLinkID, i3TestIDProvider, VendorID, ClinicECCF)
            VALUES (@p0, 'TCDOTU', '1', 'FMCSA', '0', 'Pat', '', @p1, 'D7654321', 'TX', '1980-01-02', '5125550199', '', 'pat@example.test', '', '1 Main St', 'Austin', 'TX', '78701', '',
            'Clinic', '', '', 0, '0', 0, '0'); SELECT CAST(SCOPE_IDENTITY() AS int)", otherContract, last))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' Both pages get the other contract's request id while cid names the client's own contract
        ' 1.
        For Each page In {$"/Client/RequestTest4.aspx?cid=1&rid={requestId}", $"/Client/RequestTestSubmit.aspx?id={requestId}&cid=1"}
            web.Get(page)
            Assert.DoesNotContain(last, web.Html)
        Next
    End Sub

    ' The request form of the client's contract, sent with the id of another contract's request, leaves that request as it was.
    <Fact>
    Public Sub RequestSubmitLeavesARequestOfAnotherContract()
        Dim otherContract = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES (1, 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        Const insert As String = "INSERT INTO DrugAlcoholTestRequest (ContractID, DrugTestType, TestReason, FederalAgency, Observed, DriverFName, DriverMName, DriverLName,
            DriverDLNumber, DriverDLState, DriverDOB, DriverPhone1, DriverPhone2, DriverEmail1, DriverEmail2, DriverAddress1, DriverCity, DriverState, DriverZip, Notes,
            ClinicName, ClinicAddress, ClinicPhone, i3CollectionSiteLinkID, i3TestIDProvider, VendorID, ClinicECCF)
            VALUES (@p0, 'TCDOTU', '1', 'FMCSA', '0', 'Pat', '', @p1, 'D7654321', 'TX', '1980-01-02', '5125550199', '', 'pat@example.test', '', '1 Main St', 'Austin', 'TX', '78701', '',
            'Clinic', '', '', 0, '0', 0, '0'); SELECT CAST(SCOPE_IDENTITY() AS int)"
        ' The same insert text serves both requests; only the contract and the unique last name
        ' differ.
        Dim ownId = CInt(Scalar(insert, 1, Unique("Own")))
        Dim otherId = CInt(Scalar(insert, otherContract, Unique("Other")))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' The form is loaded for the client's own request; the postback then goes to the address
        ' carrying the other contract's id.
        web.Get($"/Client/RequestTestSubmit.aspx?id={ownId}&cid=1")

        web.PostBack($"/Client/RequestTestSubmit.aspx?id={otherId}&cid=1", "btnSubmit")

        ' DBNull means the row still exists with Result never set; Nothing would mean the row was
        ' gone.
        Assert.IsType(Of DBNull)(Scalar("SELECT Result FROM DrugAlcoholTestRequest WHERE ID=@p0", otherId))
    End Sub

    ' A driver with no birth date recorded, chosen in the test request, fills the form with the birth date left empty.
    <Fact>
    Public Sub DriverWithNoBirthDateIsChosenInRequestTest4()
        Dim last = Unique("Undated")
        ' INSERT ... SELECT copies DLNumberCrypt from driver 1 into the new driver and sets no
        ' birth-date column, leaving it NULL.
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, MiddleName, DLNumberCrypt, DLState, Terminated, ContractID)
            SELECT 'Pat', @p0, '', DLNumberCrypt, 'TX', 0, 1 FROM Driver WHERE ID=1; SELECT CAST(SCOPE_IDENTITY() AS int)", last))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Const page As String = "/Client/RequestTest4.aspx?cid=1"
        web.Get(page)

        ' PostChange posts the page as a change of ddlDriver, as choosing a driver in the list
        ' would.
        web.PostChange(page, "ddlDriver", CStr(driverId))

        ' Control names carry their container's prefix, so only the ending txtNameLast is matched.
        ' In the rendered input, value must come before name.
        Assert.Matches("value=""" & last & """ name=""[^""]*txtNameLast""", web.Html)
        ' Any non-empty value on txtDateBirth fails this check; an empty value="" still passes.
        Assert.DoesNotMatch("value=""[^""]+"" name=""[^""]*txtDateBirth""", web.Html)
    End Sub

    ''' <summary>Orders a drug test in the client portal (RequestTest4, a clinic, RequestTestSubmit); answers the request's id.</summary>
    ' A request started from an earlier DOT test of the contract opens filled in with that test's driver and the DOT agency.
    <Fact>
    Public Sub RequestStartedFromADotTestIsFilledInWithItsDriverAndAgency()
        ' The random provider id is eight digits, from 10000000 to 99999998, since the upper bound
        ' of Next is exclusive.
        Dim test = ScheduledTest(CStr(New Random().Next(10000000, 99999999)))
        ' ScheduledTest sets neither a contract nor the DOT flag, so both are set here before the
        ' request page starts from this test.
        Scalar("UPDATE DrugAlcoholTest SET ContractID=1, IsDOT=1 WHERE ID=@p0", test.id)
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' tid names the earlier test the new request starts from.
        web.Get($"/Client/RequestTest4.aspx?cid=1&tid={test.id}")
        Assert.Contains(CStr(Scalar("SELECT LastName FROM Driver WHERE ID=@p0", test.driverID)), web.Html)
        ' The DOT agency comes preselected as FMCSA.
        Assert.Contains("<option selected=""selected"" value=""FMCSA"">", web.Html)
    End Sub

    ''' <summary>
    ''' Points contract 1 at org ORG1001 and location LOC1 and makes sure a clinic vendor exists. It
    ''' then searches clinics from the request form, picks the first result and submits. It answers
    ''' the request id parsed from the submit address. ResultsOfTestsOrderedInThePortalAreApplied
    ''' later quotes the same org and location in its reports.
    ''' </summary>
    Private Function OrderThroughRequestTest4(first As String, last As String, dlState As String, dlNumber As String) As Integer
        Scalar("UPDATE ServiceContract SET obviVioOrgId='ORG1001', obviVioLocationCode='LOC1', LabAccountNumber='DOT 4455' WHERE ID=1")
        ' IF NOT EXISTS keeps a single vendor row across runs. The vendor sits in the same city
        ' and ZIP as the search address below, which the assert after the search relies on.
        Scalar("IF NOT EXISTS (SELECT 1 FROM Vendor WHERE obviVioId='5125550101') INSERT INTO Vendor (Name, Address1, City, State, Zip, Phone1,
            Latitude, Longitude, DOTDrugTest, ECCF, obviVioId, TimeOpen, TimeClosed, ExcludeFromSearch) VALUES ('Capitol Occupational Health',
            '500 Congress Ave', 'Austin', 'TX', '78701', '5125550101', 30.2711, -97.7437, 1, 1, '5125550101', '1900-01-01 08:00', '1900-01-01 17:00', 0)")
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Const page As String = "/Client/RequestTest4.aspx?cid=1"
        web.Get(page)
        ' btnSearch posts the whole form. Names with $, such as ddlState$ddlState, address a
        ' dropdown inside a user control, and the order expires a week from today.
        web.PostBack(page, "btnSearch", {"ddlTestTypeDrug", "TCDOTU"}, {"ddlReason", "1"}, {"txtNameFirst", first}, {"txtNameLast", last},
                     {"txtDLNumber", dlNumber}, {"ddlDLState$ddlState", dlState}, {"txtDateBirth", "1980-01-02"}, {"txtPhone", "5125550199"},
                     {"txtOrderExpires", Today.AddDays(7).ToString("yyyy-MM-dd")}, {"txtAddress", "1 Main St"}, {"txtCity", "Austin"},
                     {"ddlState$ddlState", "TX"}, {"txtZip", "78701"}, {"txtMiles", "25"}, {"chkECCF", "on"})
        ' The seeded vendor's name in the results shows the search found it.
        Assert.Contains("Capitol Occupational Health", web.Html)

        ' FieldName resolves the full posted name of the Select button in gvClinics' first data
        ' row. ASP.NET numbers the header row ctl01, so ctl02 is the first clinic.
        Dim r = web.PostBack(page, web.FieldName("gvClinics$ctl02$btnSelect"))
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        ' The redirect goes to the submit page for the new request, with the request id in its
        ' query.
        Dim submit = r.Headers.Location.ToString()
        web.Get(submit)
        web.PostBack(submit, "btnSubmit")
        Assert.Contains("The test has been requested.", web.Html)
        ' For a submit address such as "RequestTestSubmit.aspx?id=57&cid=1" the capture is 57.
        Return CInt(Text.RegularExpressions.Regex.Match(submit, "id=(\d+)").Groups(1).Value)
    End Function

    ''' <summary>
    ''' Orders through the portal for each person, posts a result report quoting that order's ids,
    ''' and checks the test the report produces.
    ''' </summary>
    <Fact>
    Public Sub ResultsOfTestsOrderedInThePortalAreApplied()
        For Each person In {({"Pat", Unique("Driver"), "TX", Unique("D")}), ({"Dale", "Driver", "LA", "D1234567"})} ' a new person; the seeded driver
            Dim requestId = OrderThroughRequestTest4(person(0), person(1), person(2), person(3))
            Dim providerId = CStr(Scalar("SELECT i3TestIDProvider FROM DrugAlcoholTestRequest WHERE ID=@p0", requestId))
            ' Both ids are read back from the request so the report can quote them.
            Dim clientReferenceId = CStr(Scalar("SELECT i3TestIDClient FROM DrugAlcoholTestRequest WHERE ID=@p0", requestId))

            ' The government id is the licence state followed by the number, so "LA" and
            ' "D1234567" give "LAD1234567". The org and location match what
            ' OrderThroughRequestTest4 set on contract 1.
            Assert.Equal("<response><Status>Success</Status></response>",
                         LiveService().BackgroundReports(LiveUser, LivePassword, ResultReport("ORG1001", "LOC1", providerId, clientReferenceId, person(2) & person(3))))

            ' The resulting test is found by the provider id, compared as Long, and by the
            ' specimen id the report carried, which is "SPEC" plus the provider id.
            Dim testId = Scalar("SELECT ID FROM DrugAlcoholTest WHERE obviVioId=@p0 AND SpecimenID=@p1", CLng(providerId), "SPEC" & providerId)
            Assert.True(New Logic.DrugAlcoholTest(CInt(testId)).results)
            ' Exactly one update mail must exist per test. The CRLF after the id keeps test 12
            ' from matching the mail of test 123.
            Assert.Equal(1, Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject='obviVio Update Received' AND EmailBody LIKE @p0", $"%Drug Test: {testId}{vbCrLf}%"))
        Next
    End Sub

    ''' <summary>
    ''' Walks a forgotten password from request to reset to sign-in, taking the link from the mail
    ''' files written by the mail sink.
    ''' </summary>
    <Fact>
    Public Sub ForgottenClientPasswordIsResetThroughTheMailedLink()
        Dim email = Unique("reset") & "@example.test"
        Dim account As New Logic.ClientAccount With {.username = Unique("client"), .email = email, .nameFirst = "Robin", .nameLast = "Client"}
        account.Create()
        ' Mail files are read from SMTP_SINK_DIR, or from a fixed directory when that variable is
        ' unset.
        Dim sink = If(Environment.GetEnvironmentVariable("SMTP_SINK_DIR"), "/tmp/smtp-sink")
        Dim web As New Site()
        web.Get("/Client/ForgotPassword.aspx")

        Dim r = web.PostBack("/Client/ForgotPassword.aspx", "btnSubmit", {"txtEmail", email})

        Assert.EndsWith("ForgotPassword_Success.aspx", r.Headers.Location.ToString())
        ' The reset code is read from the database so the mailed link can be checked against it.
        Dim code = CStr(Scalar("SELECT code FROM web_PasswordReset WHERE accountType='client' AND accountId=@p0", account.id))
        ' Single throws unless exactly one mail file is addressed to this unique e-mail.
        Dim mail = IO.Directory.GetFiles(sink).Select(Function(f) IO.File.ReadAllText(f)).Single(Function(m) m.Contains("To: " & email))
        ' Removing "=" before CRLF joins lines the mail wrapped with quoted-printable soft breaks,
        ' so a link split across lines still matches.
        Assert.Contains("Client/ResetPassword.aspx?code=" & code, mail.Replace("=" & vbCrLf, ""))

        ' The code is escaped when it is put back into a query.
        Dim link = "/Client/ResetPassword.aspx?code=" & Uri.EscapeDataString(code)
        web.Get(link)
        web.PostBack(link, "btnSave", {"txtPassword", "Fresh#7"}, {"txtPassword2", "Fresh#7"})
        Assert.Contains("Your password has been changed.", web.Html)
        ' SignInClient throws when no redirect follows, so this sign-in is what proves the new
        ' password took.
        web.SignInClient(account.username, "Fresh#7")
    End Sub

    <Fact>
    Public Sub PreviousEmployerAnswersTheSafetyHistoryRequest()
        ' The driver's SSN 123456789 must appear on the page masked to its last four digits.
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, SSN, Terminated) VALUES ('Lee', @p0, '', '', '123456789', 0); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("Driver")))
        Dim historyId = CInt(Scalar("INSERT INTO DriverEmploymentHistory (DriverID, CompanyName, EmployedFrom, EmployedTo, ResultReceived) VALUES (@p0, 'Gulf Haulers', '2019-01-01', '2023-06-30', 0); SELECT CAST(SCOPE_IDENTITY() AS int)", driverId))
        ' The page is opened without any sign-in; did and pid name the driver and the history row.
        Dim page = $"/SPHSubmittal.aspx?did={driverId}&pid={historyId}"
        Dim web As New Site()
        web.Get(page)
        Assert.Contains("XXX-XX-6789", web.Html)

        Dim r = web.PostBack(page, "btnSave", {"yn1", "on"}, {"yn2", "on"}, {"yn3", "on"}, {"ddlReasonLeft", "Resignation"}, {"ddl9", "N/A"},
                             {"txtByName", "Morgan Safety"}, {"txtByTitle", "Safety Director"})

        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.Contains("SPHSubmittalComplete.aspx", r.Headers.Location.ToString())
        ' Filtering on ResultReceived=1 makes this read check the flag as well; a miss answers
        ' Nothing and fails the assert.
        Assert.Equal("Resignation", Scalar("SELECT ResultReasonLeaving FROM DriverEmploymentHistory WHERE ID=@p0 AND ResultReceived=1", historyId))
        ' The submitter's name is logged in the web link log for the history row.
        Assert.Equal("Morgan Safety", Scalar("SELECT SubmitBy FROM DriverEmploymentHistoryWebLinkLog WHERE DriverEmploymentHistoryID=@p0", historyId))
    End Sub

    ' The form mailed to a previous employer is saved once: an answer with accidents is mailed for review (here for a
    ' driver with no middle name or suffix on no contract), and the form posted again from a second window changes nothing.
    <Fact>
    Public Sub PreviousEmployerAnswersTheMailedFormOnce()
        Dim last = Unique("Driver")
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, SSN, Terminated) VALUES ('Lee', @p0, '123456789', 0); SELECT CAST(SCOPE_IDENTITY() AS int)", last))
        Dim historyId = CInt(Scalar("INSERT INTO DriverEmploymentHistory (DriverID, CompanyName, EmployedFrom, EmployedTo, ResultReceived) VALUES (@p0, 'Gulf Haulers', '2019-01-01', '2023-06-30', 0); SELECT CAST(SCOPE_IDENTITY() AS int)", driverId))
        Dim page = $"/SPHSubmittalForm.aspx?did={driverId}&pid={historyId}"
        ' Builds the full answer set; only yn4 and the reason for leaving differ between the two
        ' windows.
        Dim answers = Function(accidents As String, reason As String) {({"yn1$rbAnswer", "1"}), ({"yn2$rbAnswer", "1"}), ({"yn3$rbAnswer", "1"}), ({"yn4$rbAnswer", accidents}),
            ({"yn6$rbAnswer", "0"}), ({"yn7$rbAnswer", "0"}), ({"yn8$rbAnswer", "0"}), ({"yn10$rbAnswer", "0"}), ({"ddlReasonLeft", reason}), ({"ddl9", "N/A"}),
            ({"txtByName", "Morgan Safety"}), ({"txtByTitle", "Safety Director"})}
        ' Both sessions load the form before either posts, as two open windows would.
        Dim web As New Site(), second As New Site()
        web.Get(page)
        second.Get(page)

        Dim r = web.PostBack(page, "btnSave", answers("1", "Resignation"))
        ' The second window posts no accidents and Termination; the asserts below show neither of
        ' these answers was kept.
        second.PostBack(page, "btnSave", answers("0", "Termination"))

        Assert.Contains("SPHSubmittalComplete.aspx", r.Headers.Location.ToString())
        ' Exactly one mail mentions the unique last name: the first answer was mailed, and the
        ' second post added none.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject LIKE @p0", "%" & last & "%")))
        ' The first answer's reason for leaving stays in place.
        Assert.Equal("Resignation", Scalar("SELECT ResultReasonLeaving FROM DriverEmploymentHistory WHERE ID=@p0", historyId))
    End Sub

    ''' <summary>
    ''' Sends an application with the MVR choice and checks that the Support Services Request PDF is
    ''' both mailed and stored with the application.
    ''' </summary>
    <Fact>
    Public Sub SendApplicationQueuesTheRequestPdfForStatusUpdates()
        Dim last = Unique("Applicant")
        Dim appId = CInt(Scalar("INSERT INTO web_DriverApplication (clientId, applicantNameFirst, applicantNameLast, status, dateSubmitted) VALUES (1, 'Lee', @p0, 'submitted', GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS int)", last))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Dim page = $"/Client/SendApplication.aspx?id={appId}&cid=1"
        web.Get(page)
        Assert.Contains(last, web.Html)

        ' txtData carries an inline image value posted with chkChanged set.
        Dim r = web.PostBack(page, "btnSubmit", {"chkMVR", "on"}, {"txtRequestorTitle", "Safety Director"}, {"chkChanged", "on"},
                             {"txtData", "image/svg+xml;base64,PHN2ZyB4bWxucz0iaHR0cDovL3d3dy53My5vcmcvMjAwMC9zdmciIHdpZHRoPSIxMCIgaGVpZ2h0PSIxMCIvPg=="})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("Recruiting.aspx?cid=1", r.Headers.Location.ToString())
        ' Sending moves the application from submitted to in review.
        Assert.Equal("in review", Scalar("SELECT status FROM web_DriverApplication WHERE id=@p0", appId))
        ' The mail is found by subject, attachment name and a body pattern. For appId 57 and last
        ' name L the pattern is "%#57 - Lee  L%", with two spaces.
        Dim pdf = CType(Scalar("SELECT AttachmentData FROM AutomationServer_EmailsSent WHERE EmailSubject='Application Received from Client' AND AttachmentName='SupportServicesRequest.pdf' AND EmailBody LIKE @p0", $"%#{appId} - Lee  {last}%"), Byte())
        ' The first four bytes of the attachment must read %PDF.
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
        ' The application's stored page must hold exactly the bytes that were mailed.
        Assert.Equal(pdf, CType(Scalar("SELECT pdfData FROM web_DriverApplicationPdf WHERE appId=@p0 AND pageTitle='Support Services Request'", appId), Byte()))
    End Sub

    <Fact>
    Public Sub ClientUploadsAndDownloadsADocument()
        ' The file name is unique and the content carries it too, so the downloaded bytes can only
        ' match this upload.
        Dim fileName = Unique("inspection") & ".pdf"
        Dim data = Text.Encoding.ASCII.GetBytes("%PDF-1.4 " & fileName)
        Dim category = CStr(Scalar("SELECT ID FROM DocumentCatagoriesNew WHERE Name='Other'"))
        ' The document stores outlive a reload of the main database: clear blobs left under ids DocumentsNew will reuse.
        ScalarIn(Logic.Database.DocumentMannagerConnectionString("Other"), "DELETE FROM Documents WHERE DocumentID>@p0",
                 CLng(If(TypeOf Scalar("SELECT MAX(ID) FROM DocumentsNew") Is DBNull, 0, Scalar("SELECT MAX(ID) FROM DocumentsNew"))))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Const page As String = "/Client/DocumentsUploads.aspx?cid=1"
        web.Get(page)
        ' The category is chosen with a change postback before any file is uploaded.
        web.PostChange(page, "ddlCategory", category)
        ' the page's file chooser posts the chosen files to the uploader beside it
        Dim uploader = Text.RegularExpressions.Regex.Match(web.Html, "type=""file""[\s\S]*x\.open\('POST', '([^']+)'\)").Groups(1).Value
        ' The uploader address is taken from the page's own script that follows the file input.
        Assert.True(web.Upload("/Client/" & uploader, fileName, data).IsSuccessStatusCode)

        web.PostBack(page, "btnSave", {"ddlCategory", category}, {"txtNotes", "uploaded by a test"})

        ' DocName starts with the file name without its extension; the newest matching row of
        ' contract 1 is taken as the one saved here.
        Dim docId = CInt(Scalar("SELECT MAX(ID) FROM DocumentsNew WHERE DocName LIKE @p0 AND ContractId=1", IO.Path.GetFileNameWithoutExtension(fileName) & "%"))
        ' The bytes downloaded through Document.aspx must equal the uploaded ones.
        Assert.Equal(data, web.GetBytes("/Document.aspx?context=DocumentNew&id=" & docId))
    End Sub

    ' The uploader keeps nothing for a visitor who is not signed in, nor a file of a type no document has.
    <Fact>
    Public Sub UploaderRefusesAVisitorAndKeepsOnlyDocumentTypes()
        Dim data = Text.Encoding.ASCII.GetBytes("plain notes")
        ' A fresh Site has no sign-in, so the uploader must answer 401 Unauthorized.
        Assert.Equal(HttpStatusCode.Unauthorized, New Site().Upload("/Client/hn_SimpleFileUploader.ashx", "notes.pdf", data).StatusCode)

        Dim name = Unique("notes")
        Dim category = CStr(Scalar("SELECT ID FROM DocumentCatagoriesNew WHERE Name='Other'"))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Const page As String = "/Client/DocumentsUploads.aspx?cid=1"
        web.Get(page)
        web.PostChange(page, "ddlCategory", category)
        ' Signed in, the uploader answers OK even for an .aspx name; whether anything is kept only
        ' shows after the save below.
        Assert.Equal(HttpStatusCode.OK, web.Upload("/Client/hn_SimpleFileUploader.ashx", name & ".aspx", data).StatusCode)
        web.PostBack(page, "btnSave", {"ddlCategory", category}, {"txtNotes", name})
        ' The save answers with the file-count message, and no document with the unique name may
        ' be stored.
        Assert.Contains("1 or more files selected", web.Html)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM DocumentsNew WHERE DocName LIKE @p0", name & "%")))
    End Sub

    <Fact>
    Public Sub LiveServiceAnswersHelloWorld()
        ' Compares the service's whole XML answer, declaration included.
        Assert.Equal("<?xml version=""1.0"" encoding=""UTF-8""?><HelloWorld>Hello, Tester.</HelloWorld>", LiveService().HelloWorld("Tester"))
    End Sub

    ''' <summary>
    ''' Places an order directly with the request object, outside the portal, and reads the parsed
    ''' response.
    ''' </summary>
    <Fact>
    Public Sub OrderIsPlacedWithTheOrderService()
        ' A random six-digit reference from 100000 to 999998, sent as ReferenceId and expected
        ' back as ClientReferenceId.
        Dim reference = CStr(New Random().Next(100000, 999999))
        Dim request As New obviVio.BackgroundCheckRequest With {
            .userId = "orders", .password = "orders-pw", .CustomerOrgId = "COMPANYORG", .CustomerName = "Fleet Co",
            .ReferenceId = reference, .LocationReferenceId = "COMPANYLOC", .IntegrationPartnerName = "Fleet",
            .ApplicantFirstName = "Pat", .ApplicantLastName = "Driver", .ApplicantSSN = "123456789", .ApplicantCountry = "US",
            .ApplicantState = "TX", .ApplicantCity = "Austin", .ApplicantStreet = "1 Main", .ApplicantZipCode = "78701",
            .ReasonForTest = "RANDOM", .TestTypePackageCode = "TCDOTU", .DotAgency = "FMCSA", .ExpirationDate = Today.AddDays(7)}

        ' The response object is built from whatever Send answers.
        Dim response As New obviVio.BackgroundCheckResponse(request.Send(False))

        ' Expects no ErrorReason, the reference echoed back, a numeric provider reference, and a
        ' scheduling URL that names that reference as its order.
        Assert.Null(response.ErrorReason)
        Assert.Equal(reference, response.ClientReferenceId)
        Assert.Matches("^\d+$", response.ProviderReferenceId)
        Assert.StartsWith("http://127.0.0.1:8092/schedule?order=" & response.ProviderReferenceId, response.SchedulingUrl)
    End Sub

    <Fact>
    Public Sub ResultReportUpdatesTheDrugTest()
        Dim providerId = CStr(New Random().Next(10000000, 99999999))
        Dim test = ScheduledTest(providerId)
        ' The report quotes the test's own id as client reference and the plain SSN as government
        ' id.
        Dim report = ResultReport("COMPANYORG", "COMPANYLOC", providerId, CStr(test.id), "123456789")

        Assert.Equal("<response><Status>Success</Status></response>", LiveService().BackgroundReports(LiveUser, LivePassword, report))

        Dim updated As New Logic.DrugAlcoholTest(test.id)
        ' The result must fill the specimen id with SPEC plus the provider id and mark the test
        ' completed with results.
        Assert.Equal("SPEC" & providerId, updated.specimenID)
        Assert.True(updated.completed)
        Assert.True(updated.results)
    End Sub

    ' A report whose specimen id carries a name, and one without the applicant's demographic detail, each update their test.
    <Fact>
    Public Sub ResultWithANamedSpecimenIdOrWithoutDemographicDetailUpdatesTheTest()
        ' Each function changes one detail of an otherwise standard report. The first adds a name
        ' attribute to the specimen id; the second drops DemographicDetail. The regex works
        ' without Singleline only because that element sits on one line of the template.
        For Each change As Func(Of String, String) In {Function(r) r.Replace("<SpecimenIdNumber><IdValue>", "<SpecimenIdNumber><IdValue name=""SpecimenId"">"),
                                                      Function(r) Text.RegularExpressions.Regex.Replace(r, "<DemographicDetail>.*?</DemographicDetail>", "")}
            ' Each variant gets its own provider id and test, so the two reports update different
            ' rows.
            Dim providerId = CStr(New Random().Next(10000000, 99999999))
            Dim test = ScheduledTest(providerId)
            Assert.Equal("<response><Status>Success</Status></response>",
                         LiveService().BackgroundReports(LiveUser, LivePassword, change(ResultReport("COMPANYORG", "COMPANYLOC", providerId, CStr(test.id), "123456789"))))
            Assert.Equal("SPEC" & providerId, New Logic.DrugAlcoholTest(test.id).specimenID)
        Next
    End Sub

    ' The test is stored positive when a result is positive (and no longer once a negative result follows).
    <Fact>
    Public Sub PositiveResultMarksTheTestPositive()
        Dim providerId = CStr(New Random().Next(10000000, 99999999))
        Dim test = ScheduledTest(providerId)
        ' The same test receives a positive and then a negative result; TestPositive must follow
        ' the latest one, first 1 and then 0.
        For Each result In {"POSITIVE", "NEGATIVE"}
            Assert.Equal("<response><Status>Success</Status></response>",
                         LiveService().BackgroundReports(LiveUser, LivePassword, ResultReport("COMPANYORG", "COMPANYLOC", providerId, CStr(test.id), "123456789", result)))
            Assert.Equal(If(result = "POSITIVE", 1, 0), CInt(Scalar("SELECT TestPositive FROM DrugAlcoholTest WHERE ID=@p0", test.id)))
        Next
    End Sub

    ' The result of a test not ordered here is stored under the driver of its licence number, who has no middle name, suffix or SSN.
    <Fact>
    Public Sub ResultOfATestOrderedElsewhereIsStoredUnderItsDriver()
        Dim providerId = CStr(New Random().Next(10000000, 99999999))
        Dim dlNumber = Unique("D")
        Dim last = Unique("Driver")
        ' The driver is on contract 1 with a plain DLNumber and no middle name, suffix or SSN.
        Dim driverId = CInt(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName, DLNumber, DLState, Terminated) VALUES (1, 'Pat', @p0, @p1, 'TX', 0); SELECT CAST(SCOPE_IDENTITY() AS int)",
                                   last, dlNumber))

        ' Client reference 0 names no test, and the government id is the licence number alone.
        Assert.Equal("<response><Status>Success</Status></response>",
                     LiveService().BackgroundReports(LiveUser, LivePassword, ResultReport("COMPANYORG", "COMPANYLOC", providerId, "0", dlNumber)))

        ' The stored name reads Last, Pat; it is trimmed before comparing, so trailing blanks do
        ' not matter.
        Assert.Equal(last & ", Pat", Convert.ToString(Scalar("SELECT DriverName FROM DrugAlcoholTest WHERE obviVioId=@p0 AND DriverID=@p1", CLng(providerId), driverId)).Trim())
    End Sub

    ''' <summary>A DOT urine drug test ordered from obviVio (providerId) for a new driver, waiting for its result.</summary>
    Private Shared Function ScheduledTest(providerId As String) As Logic.DrugAlcoholTest
        ' Each call adds its own uniquely named test type, a DOT drug test with i3Name TCDOTU, and
        ' then a new driver.
        Dim typeId = CInt(Scalar("INSERT INTO DrugAlcoholTestType (Name, i3Name, IsDrugTest, IsTestDOT) VALUES (@p0, 'TCDOTU', 1, 1); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("DOT urine ")))
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, Terminated) VALUES ('Pat', @p0, 0); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("Driver")))
        ' The test is Scheduled for today and carries the provider id that the tests' result
        ' reports quote.
        Dim test As New Logic.DrugAlcoholTest With {.driverID = driverId, .driverName = "Driver, Pat", .testTypeID = typeId, .status = "Scheduled",
            .obviVioId = providerId, .testDate = Today}
        ' Callers read test.id afterwards, so Save must give the test its id.
        test.Save("[test]")
        Return test
    End Function

    ''' <summary>A result report as obviVio posts it to BackgroundReports (a completed urine test, negative unless told).</summary>
    Private Shared Function ResultReport(org As String, location As String, providerId As String, clientReferenceId As String, governmentId As String, Optional result As String = "NEGATIVE") As String
        ' Interpolates the arguments into a fixed template. org becomes the account, location and
        ' client reference become named IdValues, and the government id goes into
        ' DemographicDetail. P plus the provider id is the participant id, SPEC plus the provider
        ' id is the specimen id, and result appears in both Results and AdditionalItems. For
        ' provider 12345678 the specimen is SPEC12345678; the collection date is today.
        Return $"<BackgroundReports account=""{org}""><ProviderReferenceId><IdValue>{providerId}</IdValue></ProviderReferenceId>
            <BackgroundReportPackage><ClientReferenceId><IdValue name=""LocationCode"">{location}</IdValue><IdValue name=""TRANSAFE"">{clientReferenceId}</IdValue></ClientReferenceId>
            <Screenings><Screening><ScreeningStatus><OrderStatus>Completed</OrderStatus></ScreeningStatus>
            <DrugAbuseReport><ApplicantInformation><PersonName><GivenName>Pat</GivenName><FamilyName>Driver</FamilyName></PersonName>
            <DemographicDetail><GovernmentId>{governmentId}</GovernmentId><OtherId type=""obvivioparticipantid"">P{providerId}</OtherId></DemographicDetail></ApplicantInformation>
            <ScreeningVerificationResults><ReasonForTest>RANDOM</ReasonForTest><TestType type=""DOT"" packageCode=""TCDOTU""/>
            <SpecimenCollectionDate><AnyDate>{Today:yyyy-MM-dd}</AnyDate></SpecimenCollectionDate><Laboratory>LabCorp</Laboratory>
            <SpecimenIdNumber><IdValue>SPEC{providerId}</IdValue></SpecimenIdNumber>
            <TestResults><Substance><SubstanceType>Marijuana</SubstanceType><Results>{result}</Results></Substance></TestResults>
            <AdditionalItems qualifier=""billableTestResult"">{result}</AdditionalItems></ScreeningVerificationResults></DrugAbuseReport>
            </Screening></Screenings></BackgroundReportPackage></BackgroundReports>"
    End Function
End Class
