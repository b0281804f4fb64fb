' Tests client-portal pages of the Web site through Site sessions signed in as the seeded client,
' checking both what a page shows and what it writes to the database. Each test seeds its rows
' with Scalar, usually ending an INSERT with SELECT CAST(SCOPE_IDENTITY() AS int) to get the new
' id. It then loads the page with Get, so the page's hidden fields are kept, and posts it back
' with PostBack, naming the button and the controls by id. Several tests ask for another
' contract's record under cid=1 and check that its data stays off the page.
Imports System.Net
Imports Xunit

' Client portal pages that stood on the schema, the seed or the database stand-in.
Public Class ClientPageTests

    ' EditContract inserts the Customer, then the ServiceContract with CustomerID = @@IDENTITY (the Customer's ID).
    <Fact>
    Public Sub NewSubcontractBelongsToItsOwnCustomer()
        Dim name = Unique("Sub ")
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' The page is loaded first so that PostBack can carry its hidden fields; "on" is the value
        ' a checked checkbox posts.
        web.Get("/Client/EditContract.aspx?cid=1")
        web.PostBack("/Client/EditContract.aspx?cid=1", "btnSave", {"txtName", name}, {"chkActive", "on"})
        ' The join checks that the new ServiceContract's CustomerID is the new Customer, owned by
        ' contract 1.
        Assert.Equal(name, Scalar("SELECT c.Name FROM ServiceContract sc INNER JOIN Customer c ON c.ID=sc.CustomerID WHERE c.OwnerContractId=1 AND c.Name=@p0", name))
    End Sub

    ' An alert setting of another contract, asked for under this one, is not shown: the default opens instead.
    <Fact>
    Public Sub AlertSettingOfAnotherContractIsNotShown()
        Dim notes = Unique("Note of another contract ")
        ' A second contract of customer 1, which is not contract 1 itself.
        Dim otherContract = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES (1, 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        Dim id = CInt(Scalar("INSERT INTO AutomationServer_Alert2 (ContractID, Category, Item, CreateIssue, CreateIssueDaysInAdvance, DaysInAdvance, AutoCloseIssue, EmailClient, EmailDriver, EmailContractSpecialist, IssuePriority, EmailSubject, EmailBody, Notes)
            VALUES (@p0, 'Driver', 'DL Expire', 1, 30, 30, 1, 1, 0, 1, 'Medium', 'DL Expire', 'body', @p1); SELECT CAST(SCOPE_IDENTITY() AS int)", otherContract, notes))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")

        ' The alert belongs to otherContract but is asked for with cid=1; the page still answers
        ' OK.
        Assert.Equal(HttpStatusCode.OK, web.Get($"/Client/EditAutoServerSetting.aspx?id={id}&cid=1&mid=1").StatusCode)

        Assert.Contains(">DL Expire<", web.Html)
        ' The notes are the only text unique to the other contract's alert, so their absence shows
        ' the default was opened.
        Assert.DoesNotContain(notes, web.Html)
    End Sub

    ' The pages of an application are listed under its own contract; another contract's application, asked for under this one, is not shown.
    <Fact>
    Public Sub ApplicationPagesOfAnotherContractAreNotShown()
        Dim otherContract = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES (1, 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)"))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' Contract 1 comes first, then the other contract; each gets its own application with one
        ' PDF page row.
        For Each contract In {1, otherContract}
            Dim last = Unique("Applicant")
            Dim appId = CInt(Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, applicantNameFirst, applicantNameLast) VALUES (1, @p0, 'in review', 'Lee', @p1); SELECT CAST(SCOPE_IDENTITY() AS int)", contract, last))
            Scalar("INSERT INTO web_DriverApplicationPdf (appId, pageTitle, pdfData) VALUES (@p0, @p1, @p2)", appId, last & " page", Text.Encoding.ASCII.GetBytes("%PDF-1.4"))

            web.Get($"/Client/Documents.aspx?aid={appId}&cid=1&ctx=DriverPQ")

            If contract = 1 Then
                Assert.Contains(last & ", Lee", web.Html)
                Assert.Contains(last & " page", web.Html)
            Else
                ' For the other contract, neither the applicant's name nor the page title may
                ' appear.
                Assert.DoesNotContain(last, web.Html)
            End If
        Next
    End Sub

    ' The request files the applicant's consent document (bytes) with the driver it adds.
    <Fact>
    Public Sub PreEmploymentMvrRequestFilesTheConsentDocument()
        Dim last = Unique("Applicant")
        ' The consent document's bytes and file name are stored on the pre-employment request row.
        Dim id = CInt(Scalar("INSERT INTO DriverPreEmploymentMVR (ContractID, FirstName, LastName, DOB, DLNumber, DLState, Class, CDL, ConsentDocData, ConsentDocFileName, ConsentDocFileType, RequestedDate)
            VALUES (1, 'Lee', @p0, '1980-03-04', 'X1', 'TX', 'A', 1, @p1, 'consent.pdf', 'pdf', GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS int)", last, Text.Encoding.ASCII.GetBytes("%PDF-1.4 consent")))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Dim page = $"/Client/SendPreEmploymentMVR.aspx?id={id}&cid=1"
        web.Get(page)
        Dim r = web.PostBack(page, "btnSubmit", {"chkMVR", "on"}, {"txtRequestorName", "Pat Safety"}, {"txtRequestorTitle", "Safety Director"}, {"chkChanged", "on"},
                             {"txtData", "image/svg+xml;base64,PHN2ZyB4bWxucz0iaHR0cDovL3d3dy53My5vcmcvMjAwMC9zdmciIHdpZHRoPSIxMCIgaGVpZ2h0PSIxMCIvPg=="})
        ' With redirects not followed, the success redirect is seen directly in its Location
        ' header.
        Assert.EndsWith("Recruiting2.aspx?cid=1", r.Headers.Location.ToString())
        ' The driver added from the request carries PreEmploymentMVRID, and its DocumentsNew row
        ' keeps the consent file's name.
        Assert.Equal("consent.pdf", Scalar("SELECT n.DocName FROM Driver d INNER JOIN DocumentsNew n ON n.ItemID=d.ID AND n.SubCategoryId=40 WHERE d.PreEmploymentMVRID=@p0", id))
    End Sub

    ' Move (Drivers page) opens for the seeded driver, named from its name parts.
    <Fact>
    Public Sub MovePageShowsTheSeededDriver()
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Assert.Equal(HttpStatusCode.OK, web.Get("/Client/MoveDriver.aspx?id=1&cid=1").StatusCode)
        ' The seeded driver is listed as last name, comma, first name.
        Assert.Contains("Driver, Dale", web.Html)
    End Sub

    ' A driver stored with no middle name, suffix or SSN is named on the pages that show one driver.
    <Fact>
    Public Sub PagesNameADriverWithNoMiddleNameOrSuffix()
        Dim last = Unique("Plain")
        ' MiddleName, Suffix and SSN are left out of the INSERT, which is the case this test
        ' covers.
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, Terminated, ContractID) VALUES ('Lee', @p0, 0, 1); SELECT CAST(SCOPE_IDENTITY() AS int)", last))
        Dim trainingId = CInt(Scalar("INSERT INTO Training (TrainingDate, ContractID, DriverID) VALUES (GETDATE(), 1, @p0); SELECT CAST(SCOPE_IDENTITY() AS int)", driverId))
        Dim historyId = CInt(Scalar("INSERT INTO DriverEmploymentHistory (DriverID, CompanyName, EmployedFrom, EmployedTo, ResultReceived) VALUES (@p0, 'Gulf Haulers', '2019-01-01', '2023-06-30', 0); SELECT CAST(SCOPE_IDENTITY() AS int)", driverId))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' Two pages outside /Client take the driver and the employment history as did and pid.
        For Each page In {$"/Client/MoveDriver.aspx?id={driverId}&cid=1", $"/Client/RemoveTraining.aspx?id={trainingId}&cid=1",
                          $"/SPHSubmittal.aspx?did={driverId}&pid={historyId}", $"/SPHSubmittalForm.aspx?did={driverId}&pid={historyId}"}
            Assert.Equal(HttpStatusCode.OK, web.Get(page).StatusCode)
            Assert.Contains(last & ", Lee", web.Html)
        Next
    End Sub

    ' Move with no target chosen (the list's blank item) asks for one and leaves the record on its contract.
    <Fact>
    Public Sub MoveWithNoTargetAsksForOneAndMovesNothing()
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        ' Each entry holds the page name, the table, and the column list with its values; every
        ' record starts on contract 1.
        For Each record In {({"MoveDriver", "Driver", "(FirstName, LastName, MiddleName, Suffix, Terminated, ContractID) VALUES ('Lee', 'Mover', '', '', 0, 1)"}),
                            ({"MoveVehicle", "Vehicle", "(Unit, ContractID) VALUES ('Unit 9', 1)"}),
                            ({"MoveAccident", "Accident", "(AccidentDate, ContractID) VALUES (GETDATE(), 1)"}),
                            ({"MoveRoadsideInspection", "RoadsideInspection", "(InspectionDate, ContractID) VALUES (GETDATE(), 1)"}),
                            ({"MoveSafetyScore", "SafetyScore", "(ScoreDate, ContractID) VALUES (GETDATE(), 1)"})}
            Dim id = CInt(Scalar($"INSERT INTO {record(1)} {record(2)}; SELECT CAST(SCOPE_IDENTITY() AS int)"))
            Dim page = $"/Client/{record(0)}.aspx?id={id}&cid=1"
            web.Get(page)

            ' "0" is the blank item's value. The page answers OK with a message instead of
            ' redirecting, and the ContractID stays 1.
            Dim r = web.PostBack(page, "btnMove", {"ddlToContract", "0"})

            Assert.Equal(HttpStatusCode.OK, r.StatusCode)
            Assert.Contains("Choose the contract to move to.", web.Html)
            Assert.Equal(1, CInt(Scalar($"SELECT ContractID FROM {record(1)} WHERE ID=@p0", id)))
        Next
    End Sub

    ' Get (ReviewDriver) takes an agency's driver: the driver is mailed a link that, after sign-in, opens the transfer.
    <Fact>
    Public Sub DriverGotFromAnAgencyIsMailedTheWayToTheTransfer()
        Dim agency = Unique("Agency ")
        ' SCOPE_IDENTITY after the second INSERT is the new ServiceContract's id, so agencyId is a
        ' contract id.
        Dim agencyId = CInt(Scalar("INSERT INTO Customer (Name) VALUES (@p0); INSERT INTO ServiceContract (CustomerID, Status) VALUES (SCOPE_IDENTITY(), 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)", agency))
        Scalar("INSERT INTO ContractAgencyMap (agencyId, contractId) VALUES (@p0, 1)", agencyId)
        ' The application belongs to driver account 1 under the agency's contract.
        Dim appId = CInt(Scalar("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit) VALUES (1, @p0, 'in review', 1); SELECT CAST(SCOPE_IDENTITY() AS int)", agencyId))
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, SSN, Terminated, ContractID, WebAppId) VALUES ('Dale', 'Driver', '', '', '123456789', 0, @p0, @p1); SELECT CAST(SCOPE_IDENTITY() AS int)", agencyId, appId))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get($"/Client/ReviewDriver.aspx?cid=1&id={driverId}")
        ' btnGet answers with a redirect. Following it gives a second redirect, to Recruiting.
        Dim getDriver = web.PostBack($"/Client/ReviewDriver.aspx?cid=1&id={driverId}", "btnGet").Headers.Location.ToString()
        Assert.EndsWith("Recruiting.aspx?cid=1", web.Get(getDriver).Headers.Location.ToString())

        ' The mail is found by the driver's address and by the agency name it contains.
        Dim mail = CStr(Scalar("SELECT EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo='driver@example.test' AND EmailBody LIKE @p0", "%" & agency & "%"))
        Assert.Contains("Driver, Dale", mail)
        Assert.Contains("from " & agency & " to Bayou Freight LLC", mail)
        ' Takes the path after Site.BaseUrl up to the first whitespace, so the link can be
        ' replayed against the same site.
        Dim link = Text.RegularExpressions.Regex.Match(mail, Site.BaseUrl & "(/\S+)").Groups(1).Value
        ' A fresh session without sign-in: the link is opened once, the driver signs in, then the
        ' same link opens with OK.
        Dim driver As New Site()
        driver.Get(link)
        driver.Get("/Driver/Login.aspx")
        driver.PostBack("/Driver/Login.aspx", "btnLogin", {"txtEmail", "driver@example.test"}, {"txtPassword", "Secret#1"})
        Assert.Equal(HttpStatusCode.OK, driver.Get(link).StatusCode)
        ' The transfer page shows the agency's name as a field value.
        Assert.Contains("value=""" & agency & """", driver.Html)
    End Sub

    ' Get takes an agency's driver stored with no middle name, suffix or SSN whose application has no driver account.
    <Fact>
    Public Sub AgencyDriverWhoseApplicationHasNoAccountIsGot()
        Dim last = Unique("Agent")
        Dim agencyId = CInt(Scalar("INSERT INTO Customer (Name) VALUES (@p0); INSERT INTO ServiceContract (CustomerID, Status) VALUES (SCOPE_IDENTITY(), 'Active'); SELECT CAST(SCOPE_IDENTITY() AS int)", Unique("Agency ")))
        Scalar("INSERT INTO ContractAgencyMap (agencyId, contractId) VALUES (@p0, 1)", agencyId)
        ' No driverAccountId is given, unlike the mailed-driver test above.
        Dim appId = CInt(Scalar("INSERT INTO web_DriverApplication (clientId, status, canDriverEdit) VALUES (@p0, 'in review', 1); SELECT CAST(SCOPE_IDENTITY() AS int)", agencyId))
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, Terminated, ContractID, WebAppId) VALUES ('Dale', @p0, 0, @p1, @p2); SELECT CAST(SCOPE_IDENTITY() AS int)", last, agencyId, appId))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        Dim page = $"/Client/ReviewDriver.aspx?cid=1&id={driverId}"
        Assert.Equal(HttpStatusCode.OK, web.Get(page).StatusCode)
        Assert.Contains("value=""" & last & """", web.Html)

        Dim getDriver = web.PostBack(page, "btnGet").Headers.Location.ToString()

        Assert.EndsWith("Recruiting.aspx?cid=1", web.Get(getDriver).Headers.Location.ToString())
        ' After Get, the driver's row is on contract 1.
        Assert.Equal(1, CInt(Scalar("SELECT ContractID FROM Driver WHERE ID=@p0", driverId)))
        Scalar("DELETE FROM ContractAgencyMap WHERE agencyId=@p0", agencyId) ' contract 1 keeps only the agencies others gave it
    End Sub

    ' A training added with a driver chosen from the list (no name typed) is listed under that driver's name.
    <Fact>
    Public Sub TrainingListNamesTheDriverChosen()
        Dim last = Unique("Trainee")
        Dim driverId = CInt(Scalar("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, Terminated, ContractID) VALUES ('Lee', @p0, '', '', 0, 1); SELECT CAST(SCOPE_IDENTITY() AS int)", last))
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get("/Client/EditTraining.aspx?cid=1")
        ' The driver is chosen by id and the first topic by lowest ID; the date is posted as
        ' yyyy-MM-dd.
        web.PostBack("/Client/EditTraining.aspx?cid=1", "btnSave", {"ddlDriver", CStr(driverId)}, {"ddlTopic", CStr(Scalar("SELECT MIN(ID) FROM TrainingTopic"))}, {"txtDate", Date.Today.ToString("yyyy-MM-dd")})
        web.Get("/Client/Training.aspx?cid=1")
        Assert.Contains(last & ", Lee", web.Html)
    End Sub

    ' Export answers the contract's vehicle list without the Move links of the page's grid.
    <Fact>
    Public Sub VehicleExportHoldsTheVehiclesAndNoMoveLink()
        Dim unit = Unique("Unit ")
        Scalar("INSERT INTO Vehicle (Unit, ContractID) VALUES (@p0, 1)", unit)
        Dim web As New Site()
        web.SignInClient("client", "Secret#1")
        web.Get("/Client/Vehicles.aspx?cid=1")
        Dim r = web.PostBack("/Client/Vehicles.aspx?cid=1", "btnExport")
        ' The export is answered as a file named after contract 1; PostBack still keeps its body
        ' in Html.
        Assert.Contains("VehicleList_1.xls", r.Content.Headers.ContentDisposition.ToString())
        Assert.Contains(unit, web.Html)
        Assert.DoesNotContain("MoveVehicle.aspx", web.Html)
    End Sub
End Class
