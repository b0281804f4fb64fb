' Drives the driver application wizards of two locally running sites over HTTP, as a signed-in
' driver would, and checks what each step wrote to the database behind them. Each test seeds its
' own rows through Db (NewApplication, or INSERTs that return SCOPE_IDENTITY), with values bound
' as @p0, @p1 in order, so each test works on an application of its own. A Wizard opens a wizard
' page, signs in as the seeded driver, then either walks with WalkToSubmit, which posts
' GoodAnswers with btnNext and follows each redirect until Submit.aspx, or posts one step with
' hand-set fields. Results are read back through Db.Column and Db.Scalar, and the status codes and
' Location headers of the replies show where each post led.
Imports System.Net
Imports Xunit

''' <summary>
''' Each wizard is opened once before the driver signs in: that first request compiles the folder's pages, which
''' Mono's ASP.NET may follow with a restart of the site (and a new session).
''' </summary>
Public Class ApplicationStepsTests
    ''' <summary>
    ''' The portal's wizard pages sit at its root, while the Web site's sit under /Driver, /Driver2,
    ''' /transfer and /Client, so each test's paths show which wizard it walks.
    ''' </summary>
    Private Const Portal As String = "http://localhost:8082"
    Private Const Web As String = "http://localhost:8081"

    <Fact>
    Public Sub PortalApplicationIsFilledStepByStepAndSubmitted()
        ' A fresh 'incomplete' application of seeded driver 1 on contract 1, which the driver may
        ' edit.
        Dim appId = Db.NewApplication()
        Dim driver As New Wizard(Portal)
        driver.Get("/Instructions.aspx?appId=" & appId)
        ' SignIn loads the login page, posts btnLogin with the seeded email and password, and
        ' throws unless the reply is a 302 redirect.
        driver.SignIn("/Login2.aspx")
        ' The employment summary asks for ten years without gaps: one employer since 2000.
        driver.Get("/EmploymentHistoryAdd.aspx?id=0&appid=" & appId)
        ' The Add form's fields end in Row, which GoodAnswers always leaves out, so the one
        ' employer covering 2000 to today is added by hand here; the walk alone would add none.
        driver.PostBack("/EmploymentHistoryAdd.aspx?id=0&appid=" & appId, "btnAdd", New Dictionary(Of String, String) From {
            {"txtCompanyNameRow", "Haulers"}, {"dtEmployedFromRow", "2000-01-01"}, {"dtEmployedToRow", Date.Today.ToString("yyyy-MM-dd")}})

        ' Every step gets GoodAnswers: dt* fields 2020-01-15, other text fields "A" plus the
        ' length of their name, Yes on each yes/no picker. The walk throws if a page answers other
        ' than 200 or Next does not redirect, and it stops at Submit.aspx or after 41 pages.
        Dim passed = driver.WalkToSubmit("/Instructions.aspx?appId=" & appId)

        ' Getting past the summary step shows that it accepted the single employer as ten years
        ' without gaps.
        Assert.Contains("/EmploymentSummary2.aspx?appId=" & appId, passed)
        Assert.Equal("/Submit.aspx?appId=" & appId, passed.Last())
        Assert.Contains("has been submitted", driver.Html)
        Assert.Equal("in review", Db.Column(appId, "status"))
        Assert.False(IsDBNull(Db.Column(appId, "dateSubmitted")))
        ' GoodAnswers puts 2020-01-15 into every dt* field, so this date in license1Expiration
        ' shows that the licence step's answer was saved.
        Assert.Equal(New Date(2020, 1, 15), Db.Column(appId, "license1Expiration"))
        Assert.Equal(1, Convert.ToInt32(Db.Column(appId, "Agreement_DrivingRecord")))
        ' Exactly one stored PDF per page. The portal's rows are looked up by lowercase page name
        ' without .aspx, while the Driver test below looks up names with .aspx.
        For Each page In {"generalquestions", "employmenthistory", "applicationcertification"}
            Assert.Equal(1, Convert.ToInt32(Db.Scalar("SELECT COUNT(*) FROM web_DriverApplicationPdf WHERE appId=@p0 AND pageFileName=@p1", appId, page)))
        Next
    End Sub

    <Fact>
    Public Sub PortalWizardButtonsFitTheStep()
        Dim appId = Db.NewApplication()
        ' The application is recorded as standing at the certification step, and the test then
        ' opens the first, certification and Submit pages directly instead of walking to them.
        Db.Scalar("UPDATE web_DriverApplication SET currentFile='ApplicationCertification.aspx' WHERE id=@p0", appId)
        Dim driver As New Wizard(Portal)
        driver.Get("/Instructions.aspx?appId=" & appId)
        driver.SignIn("/Login2.aspx")

        driver.Get("/Instructions.aspx?appId=" & appId)
        Assert.DoesNotContain("btnBack", driver.Html)
        driver.Get("/ApplicationCertification.aspx?appId=" & appId)
        ' On the last step before Submit, the master page's Next button reads Submit; ctl00$ is
        ' the master page's naming prefix.
        Assert.Contains("name=""ctl00$btnNext"" value=""Submit""", driver.Html)
        driver.Get("/Submit.aspx?appId=" & appId)
        Assert.DoesNotContain("btnNext", driver.Html)
        driver.Get("/EmploymentHistoryAdd.aspx?id=0&appId=" & appId)
        ' Back is pressed with no fields. The reply is the redirect itself, and its Location shows
        ' that Back from adding an employer returns to the employment summary.
        Dim r = driver.PostBack("/EmploymentHistoryAdd.aspx?id=0&appId=" & appId, "btnBack", New Dictionary(Of String, String))
        Assert.EndsWith("/EmploymentSummary2.aspx?appId=" & appId, r.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub Driver2ApplicationIsFilledStepByStepAndSubmitted()
        Dim appId = Db.NewApplication()
        Dim driver As New Wizard(Web)
        driver.Get("/Driver2/Instructions.aspx?appId=" & appId)
        driver.SignIn("/Driver2/Login2.aspx")

        Dim passed = driver.WalkToSubmit("/Driver2/Instructions.aspx?appId=" & appId)

        Assert.Contains("/Driver2/TrafficViolations.aspx?appId=" & appId, passed)
        Assert.Equal("/Driver2/Submit.aspx?appId=" & appId, passed.Last())
        Assert.Equal("in review", Db.Column(appId, "status"))
        ' "txtApplicantNameFirst" has 21 characters, so GoodAnswers posted "A21"; finding that in
        ' applicantNameFirst shows that Driver2 saved the walked answer.
        Assert.Equal("A" & "txtApplicantNameFirst".Length, Db.Column(appId, "applicantNameFirst"))
    End Sub

    <Fact>
    Public Sub DriverApplicationIsSignedStepByStepAndSubmitted()
        Dim appId = Db.NewApplication()
        Dim driver As New Wizard(Web)
        ' This wizard begins at General Questions rather than Instructions, and it signs in
        ' through Login.aspx rather than Login2.aspx.
        driver.Get("/Driver/GeneralQuestions.aspx?appId=" & appId)
        driver.SignIn("/Driver/Login.aspx")

        Dim passed = driver.WalkToSubmit("/Driver/GeneralQuestions.aspx?appId=" & appId)

        Assert.Equal("/Driver/Submit.aspx?appId=" & appId, passed.Last())
        Assert.Equal("in review", Db.Column(appId, "status"))
        Dim signatureId = Db.Column(appId, "CheckDrivingRecordSignatureId")
        ' The signature row holds exactly the string GoodAnswers posts for every txtData field, so
        ' the signature from the walk was stored unchanged.
        Assert.Equal("image/svg+xml;base64,PHN2Zy8+", Db.Scalar("SELECT data FROM web_Signature WHERE id=@p0", signatureId))

        ' The client of contract 1 gets the application as one PDF of the steps' pages.
        Dim client As New Wizard(Web)
        ' The client gets a second Wizard. SignIn is not used because this form takes txtUsername,
        ' while SignIn posts txtEmail.
        client.Get("/Client/Login.aspx")
        client.PostBack("/Client/Login.aspx", "btnLogin", New Dictionary(Of String, String) From {{"txtUsername", "client"}, {"txtPassword", "Secret#1"}})
        ' Document.aspx sits at the site root, outside /Client. A body starting with %PDF, the PDF
        ' file header, shows that a PDF came back rather than an HTML page.
        Dim pdf = client.Get("/Document.aspx?context=FullApplication&id=" & appId)
        Assert.Equal(HttpStatusCode.OK, pdf.StatusCode)
        Assert.StartsWith("%PDF", client.Html)
        For Each page In {"GeneralQuestions.aspx", "ViolationsCertificate.aspx", "ApplicationCertification.aspx"}
            Assert.Equal(1, Convert.ToInt32(Db.Scalar("SELECT COUNT(*) FROM web_DriverApplicationPdf WHERE appId=@p0 AND pageFileName=@p1", appId, page)))
        Next
    End Sub

    <Fact>
    Public Sub TransferOfTheApplicationToAnotherContractCompletes()
        ' A second contract is created, and on it an application already 'transfer pending'. The
        ' move row records contract 1 and 'in review' as where the application came from.
        Dim contractId = Convert.ToInt32(Db.Scalar("INSERT INTO ServiceContract (CustomerID, Status, DbaName) VALUES (1, 'Active', 'Second yard'); SELECT CAST(SCOPE_IDENTITY() AS int);"))
        Dim appId = Convert.ToInt32(Db.Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, applicantNameFirst, applicantNameLast) VALUES (1, @p0, 'transfer pending', 1, 'Dale', 'Driver'); SELECT CAST(SCOPE_IDENTITY() AS int);", contractId))
        Dim xferId = Convert.ToInt32(Db.Scalar("INSERT INTO web_DriverMoveApplication (appId, driverId, previousContractId, previousStatus, transferStartDate) VALUES (@p0, 1, 1, 'in review', GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS int);", appId))
        Dim driver As New Wizard(Web)
        ' Both folders the transfer uses, /transfer/transfer and /transfer, are opened once before
        ' sign-in, as the class summary requires of each wizard.
        driver.Get("/transfer/transfer/Default.aspx?xferId=" & xferId)
        driver.Get("/transfer/TransferApplication.aspx?xferId=" & xferId)
        driver.SignIn("/Driver/Login.aspx")
        driver.Get("/transfer/TransferApplication.aspx?xferId=" & xferId)
        ' btnStart replies with a redirect whose target redirects again. Both hops are taken here
        ' because WalkToSubmit needs its first page to answer 200.
        Dim started = driver.PostBack("/transfer/TransferApplication.aspx?xferId=" & xferId, "btnStart", New Dictionary(Of String, String))
        Dim first = driver.Get(started.Headers.Location.ToString()).Headers.Location.ToString()

        Dim passed = driver.WalkToSubmit(first)

        ' The walk's first page shows that starting the transfer leads to the Safety History step.
        Assert.Equal("/transfer/transfer/SafetyHistory.aspx?xferId=" & xferId, passed.First())
        Assert.Equal("/transfer/transfer/Submit.aspx?xferId=" & xferId, passed.Last())
        ' Completion sets transferCompleteDate and brings the application back to 'in review'.
        Assert.False(IsDBNull(Db.Scalar("SELECT transferCompleteDate FROM web_DriverMoveApplication WHERE id=@p0", xferId)))
        Assert.Equal("in review", Db.Column(appId, "status"))
    End Sub

    <Fact>
    Public Sub TransferThatIsNotTheDriversLeadsHome()
        Dim driver As New Wizard(Web)
        ' xferId 0 stands for a transfer that is not this driver's. Once the driver is signed in,
        ' the page replies with a redirect instead of the form, and its Location is taken as home.
        driver.Get("/transfer/TransferApplication.aspx?xferId=0")
        driver.SignIn("/Driver/Login.aspx")
        Dim home = driver.Get("/transfer/TransferApplication.aspx?xferId=0").Headers.Location.ToString()

        Assert.Equal(HttpStatusCode.OK, driver.Get(home).StatusCode)
        ' The href of the "Your applications" link is read from the home page's HTML, so the test
        ' follows whatever path home gives.
        Dim applications = Text.RegularExpressions.Regex.Match(driver.Html, "<a href=""([^""]+)"">Your applications</a>").Groups(1).Value
        driver.Get(applications)
        Assert.Contains("Your employment applications", driver.Html)
    End Sub

    <Fact>
    Public Sub StepRefusesAnEmptyRequiredAnswerAndKeepsTheDriverThere()
        Dim appId = Db.NewApplication()
        Dim driver As New Wizard(Portal)
        driver.Get("/Instructions.aspx?appId=" & appId)
        driver.SignIn("/Login2.aspx")
        driver.Get("/Instructions.aspx?appId=" & appId)
        ' Next on Instructions is posted with no fields, which moves the driver on so that the
        ' personal information step can be opened.
        driver.PostBack("/Instructions.aspx?appId=" & appId, "btnNext", New Dictionary(Of String, String))
        Const page As String = "/PersonalInformation.aspx?appId="
        driver.Get(page & appId)
        ' GoodAnswers reads the fields of the page loaded last, so the Get just above must come
        ' first. Only the first name is then blanked; every other answer stays good.
        Dim answers = driver.GoodAnswers()
        answers("txtApplicantNameFirst") = ""

        Dim r = driver.PostBack(page & appId, "btnNext", answers)

        ' A refused step replies 200 with the page and its message instead of redirecting.
        Assert.Equal(HttpStatusCode.OK, r.StatusCode)
        Assert.Contains("First name is required.", driver.Html)
        ' The last name had a good answer yet stays null, so nothing of a refused step is saved,
        ' and currentFile stays on that step.
        Assert.True(IsDBNull(Db.Column(appId, "applicantNameLast")))
        Assert.Equal("PersonalInformation.aspx", Db.Column(appId, "currentFile"))

        answers("txtApplicantNameFirst") = "Dale"
        r = driver.PostBack(page & appId, "btnNext", answers)

        ' With the name filled in, the same post redirects (302) to Address Info and the name is
        ' saved.
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("AddressInfo.aspx?appId=" & appId, r.Headers.Location.ToString())
        Assert.Equal("Dale", Db.Column(appId, "applicantNameFirst"))
    End Sub

    ' An application to a company with the background check on passes that step in each wizard, its rows saved and shown again.
    <Fact>
    Public Sub CriminalBackgroundStepKeepsItsAddressesAndFormerNames()
        Dim contractId = Convert.ToInt32(Db.Scalar("INSERT INTO ServiceContract (CustomerID, Status, DbaName, UsesCBC) VALUES (1, 'Active', 'Checked yard', 1); SELECT CAST(SCOPE_IDENTITY() AS int);"))
        ' Each entry holds a login page, the background-check step, and the step Next must lead
        ' to; there is one entry for the Driver wizard and one for Driver2.
        For Each wizardStep In {({"/Driver/Login.aspx", "/Driver/CBCRelease.aspx", "CurrentLicense.aspx"}), ({"/Driver2/Login2.aspx", "/Driver2/AgreementCBC.aspx", "ApplicationCertification.aspx"})}
            ' currentFile is the step's file name, taken after the last "/"; for example,
            ' "/Driver/CBCRelease.aspx" gives "CBCRelease.aspx", so the step can be opened
            ' directly.
            Dim appId = Convert.ToInt32(Db.Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile) VALUES (1, @p0, 'incomplete', 1, @p1); SELECT CAST(SCOPE_IDENTITY() AS int);",
                                                  contractId, wizardStep(1).Substring(wizardStep(1).LastIndexOf("/"c) + 1)))
            ' Driver2's Address Info step, before this one, requires the applicant's address; the first wizard asks none.
            If wizardStep(1).StartsWith("/Driver2/") Then Db.Scalar("UPDATE web_DriverApplication SET applicantAddress='1 Main St', applicantCity='Monroe', applicantState='LA', applicantZip='71201' WHERE id=@p0", appId)
            Dim page = wizardStep(1) & "?appId=" & appId
            Dim driver As New Wizard(Web)
            driver.Get(page)
            driver.SignIn(wizardStep(0))
            driver.Get(page)
            Dim answers = driver.GoodAnswers()
            ' GoodAnswers keys each field by the part of its name after the last "$", so rows of a
            ' repeater that share a field id fold into one key. Row fields are therefore set here
            ' under their full names.
            answers("rptAddresses$ctl00$txtAddress") = "1 Main St"
            answers("rptAddresses$ctl00$dtUntil") = ""
            ' The signature pad's data and its changed flag are likewise posted under their full
            ' names.
            answers("sigBackground$txtData") = "image/svg+xml;base64,PHN2Zy8+"
            answers("sigBackground$chkChanged") = "on"
            ' Each link-button postback carries the answers so far. Together they add a second
            ' address row (ctl01) and a first former-name row (ctl00), which are filled below.
            driver.PostLink(page, "btnAddAddress", answers)
            driver.PostLink(page, "btnAddName", answers)
            answers("rptAddresses$ctl01$txtAddress") = "9 Old Rd"
            answers("rptAddresses$ctl01$dtUntil") = "2019-05-01"
            answers("rptFormerNames$ctl00$txtName") = "Dale Formerly"
            answers("rptFormerNames$ctl00$dtName") = "2010-06-01"

            Dim r = driver.PostBack(page, "btnNext", answers)

            ' Next must redirect to the step that follows in this wizard.
            Assert.EndsWith(wizardStep(2) & "?appId=" & appId, r.Headers.Location.ToString())
            ' Reopening the step checks that the saved rows come back. Dates posted as yyyy-MM-dd
            ' are shown as MM/dd/yyyy; for example, 2019-05-01 appears as 05/01/2019.
            driver.Get(page)
            For Each shown In {"1 Main St", "9 Old Rd", "05/01/2019", "Dale Formerly", "06/01/2010"}
                Assert.Contains("value=""" & shown & """", driver.Html)
            Next
        Next
    End Sub

    ' A former name removed on the background-check step is left out of the stored release form too, in each wizard.
    <Fact>
    Public Sub RemovedFormerNameIsLeftOutOfTheStoredRelease()
        Dim contractId = Convert.ToInt32(Db.Scalar("INSERT INTO ServiceContract (CustomerID, Status, DbaName, UsesCBC) VALUES (1, 'Active', 'Checked yard', 1); SELECT CAST(SCOPE_IDENTITY() AS int);"))
        For Each wizardStep In {({"/Driver/Login.aspx", "/Driver/CBCRelease.aspx"}), ({"/Driver2/Login2.aspx", "/Driver2/AgreementCBC.aspx"})}
            ' The address is stored up front because Driver2's address step, which comes before
            ' this one, requires it.
            Dim appId = Convert.ToInt32(Db.Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile, applicantAddress, applicantCity, applicantState, applicantZip)
                VALUES (1, @p0, 'incomplete', 1, @p1, '1 Main St', 'Monroe', 'LA', '71201'); SELECT CAST(SCOPE_IDENTITY() AS int);", contractId, wizardStep(1).Substring(wizardStep(1).LastIndexOf("/"c) + 1)))
            Dim page = wizardStep(1) & "?appId=" & appId
            Dim driver As New Wizard(Web)
            driver.Get(page)
            driver.SignIn(wizardStep(0))
            driver.Get(page)
            Dim answers = driver.GoodAnswers()
            answers("rptAddresses$ctl00$dtUntil") = ""
            driver.PostLink(page, "btnAddName", answers)
            answers("rptFormerNames$ctl00$txtName") = "Dale Removed"
            answers("rptFormerNames$ctl00$dtName") = "2010-06-01"

            ' PostLink matches the id after a "$" in a __doPostBack target, so
            ' "ctl00$btnRemoveName" presses the remove button of the first former-name row. Next
            ' is never pressed before the PDF is read.
            driver.PostLink(page, "ctl00$btnRemoveName", answers)

            Dim pdf = CType(Db.Scalar("SELECT pdfData FROM web_DriverApplicationPdf WHERE appId=@p0", appId), Byte())
            ' Windows-1252 maps each byte to one character, so the PDF bytes can be searched for
            ' the name as text.
            Assert.DoesNotContain("Dale Removed", Text.Encoding.GetEncoding(1252).GetString(pdf))
        Next
    End Sub

    ' The stored social security number reaches the driver's browser masked only, and posting the step keeps it.
    <Fact>
    Public Sub CriminalBackgroundStepSendsTheSocialMaskedAndKeepsIt()
        Dim contractId = Convert.ToInt32(Db.Scalar("INSERT INTO ServiceContract (CustomerID, Status, DbaName, UsesCBC) VALUES (1, 'Active', 'Checked yard', 1); SELECT CAST(SCOPE_IDENTITY() AS int);"))
        ' The full number is stored before the driver ever opens the step.
        Dim appId = Convert.ToInt32(Db.Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile, CBCSocial) VALUES (1, @p0, 'incomplete', 1, 'CBCRelease.aspx', '123-45-6789'); SELECT CAST(SCOPE_IDENTITY() AS int);", contractId))
        Dim page = "/Driver/CBCRelease.aspx?appId=" & appId
        Dim driver As New Wizard(Web)
        driver.Get(page)
        driver.SignIn("/Driver/Login.aspx")
        driver.Get(page)

        ' Only the last four digits reach the page; the rest are starred.
        Assert.Contains("***-**-6789", driver.Html)
        Assert.DoesNotContain("123-45-6789", driver.Html)
        Dim answers = driver.GoodAnswers()
        ' The masked text is what the browser would post back, and the stored full number must
        ' survive that post unchanged.
        answers("txtDisplayed") = "***-**-6789"
        driver.PostBack(page, "btnNext", answers)

        Assert.Equal("123-45-6789", Db.Column(appId, "CBCSocial"))
    End Sub
End Class
