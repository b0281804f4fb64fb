' Drives the driver portal over HTTP and checks both the pages it returns and the rows it leaves
' in the database. Covered areas include sign-in, the employer lookup API, the training quiz and
' its certificate, account creation, document upload, password reset and steps of the driver
' application. Each test builds its own Portal session and adds any data it needs through Insert,
' using Seed.Unique names or new ids so runs do not collide. A PostBack usually follows a Get of
' the same address because it submits the page held in Html; the expired-session test depends on
' this by copying Html into a new session.
Imports System.Net
Imports Xunit

Public Class PortalTests

    ''' <summary>
    ''' The served form must carry the control names that every later postback submits.
    ''' </summary>
    <Fact>
    Public Sub SignInPageIsServed()
        Dim web As New Portal()
        Assert.Equal(HttpStatusCode.OK, web.Get("/Login2.aspx").StatusCode)
        Assert.Contains("name=""txtPassword""", web.Html)
        Assert.Contains("name=""btnLogin""", web.Html)
    End Sub

    ''' <summary>
    ''' The failed attempt comes first in the same session, so a refusal must not stop the correct
    ''' password from signing in right afterwards.
    ''' </summary>
    <Fact>
    Public Sub SignInRefusesWrongPasswordAndSignsInTheDriver()
        Dim web As New Portal()
        web.Get("/Login2.aspx")

        web.PostBack("/Login2.aspx", "btnLogin", {"txtEmail", DriverEmail}, {"txtPassword", "wrong"})
        Assert.Contains("Invalid e-mail or password", web.Html)

        Dim r = web.PostBack("/Login2.aspx", "btnLogin", {"txtEmail", DriverEmail}, {"txtPassword", DriverPassword})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("Dashboard2.aspx", r.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub SignInWithAReturnAddressThatIsNoUrlGoesToTheDashboard()
        Dim url = "/Login2.aspx?r=" & Uri.EscapeDataString("http://")
        Dim web As New Portal()
        web.Get(url)
        Dim r = web.PostBack(url, "btnLogin", {"txtEmail", DriverEmail}, {"txtPassword", DriverPassword})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("Dashboard2.aspx", r.Headers.Location.ToString())
    End Sub

    ''' <summary>
    ''' A unique name makes the search match exactly one employer, so the response must equal a
    ''' one-element JSON array with ID and CompanyName in that order. Fetching by id then returns
    ''' the employer's details, including City.
    ''' </summary>
    <Fact>
    Public Sub ApiCompanyAnswersEmployersAsJson()
        Dim name = Seed.Unique("Haulers ")
        Dim id = Insert("INSERT INTO Employer (DBAName, LegalName, Address1, City, State, Zip, PrimaryContact, Phone1, Fax) VALUES (@p0, 'Legal', '1 Main', 'Austin', 'TX', '78701', 'Pat', '5550101', '')", name)
        Dim web As New Portal()

        Dim r = web.Get("/api/company?str=" & Uri.EscapeDataString(name))
        Assert.Equal(HttpStatusCode.OK, r.StatusCode)
        Assert.Equal($"[{{""ID"":{id},""CompanyName"":""{name}""}}]", web.Html)

        web.Get("/api/company/" & id)
        Assert.Contains("""City"":""Austin""", web.Html)
    End Sub

    ''' <summary>
    ''' The topic passes at 50 percent and has two questions. Each question's first answer (OrderBy
    ''' 1) is right and its second is wrong. Answering right then wrong scores 1 of 2, which is 50,
    ''' exactly the pass mark, so the quiz must end as Complete and Pass.
    ''' </summary>
    <Fact>
    Public Sub QuizIsAnsweredToTheEndAndScored()
        Dim driver As New Logic.DriverAccount(DriverEmail)
        Dim topic = Insert("INSERT INTO TrainingTopic (Name, Description, VideoName, LMS, QuizPassPercent) VALUES (@p0, 'Backing up safely', 'https://video.example.test/1', 1, 50)", Seed.Unique("Backing "))
        For q = 1 To 2
            Dim question = Insert("INSERT INTO TrainingQuestion (TrainingID, QuestionText, OrderBy) VALUES (@p0, @p1, @p2)", topic, "Question " & q, q)
            Insert("INSERT INTO TrainingQuestionAnswer (QuestionID, AnswerText, Correct, OrderBy, InActive) VALUES (@p0, 'right', 1, 1, 0)", question)
            Insert("INSERT INTO TrainingQuestionAnswer (QuestionID, AnswerText, Correct, OrderBy, InActive) VALUES (@p0, 'wrong', 0, 2, 0)", question)
        Next
        Dim training = Insert("INSERT INTO Training (ContractID, DriverID, TopicID, TrainingStatus, TrainingAssignedDate) VALUES (@p0, @p1, @p2, 'Not Started', GETDATE())", driver.DriverContractID, driver.DriverID, topic)
        Dim web As New Portal()
        web.SignIn(DriverEmail, DriverPassword)

        Dim url = "/LMS/TrainingQuiz.aspx?id=" & training
        web.Get(url)
        Assert.Contains("Question 1 of 2", web.Html)
        web.PostBack(url, "btnNext", {"answer", "rbAnswer1"})            ' right
        ' After each answer, a fresh Get loads the next question or, after the last one, answers
        ' with a redirect.
        web.Get(url)
        Assert.Contains("Question 2 of 2", web.Html)
        web.PostBack(url, "btnNext", {"answer", "rbAnswer2"})            ' wrong
        Dim r = web.Get(url)
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.Contains("TrainingComplete.aspx", r.Headers.Location.ToString())

        Assert.Equal("Complete", Scalar("SELECT TrainingStatus FROM Training WHERE ID=@p0", training))
        ' Convert.ToString compares text, so the stored score must format as "50".
        Assert.Equal("50", Convert.ToString(Scalar("SELECT TrainingScore FROM Training WHERE ID=@p0", training)))

        Assert.Equal(HttpStatusCode.OK, web.Get(r.Headers.Location.ToString()).StatusCode)
        Assert.Contains("You answered 1 out of 2 questions correctly. Quiz status: Pass", web.Html)
        ' The certificate's metadata row is keyed by the training id in ItemID with SubCategoryID
        ' 69; its bytes sit in the Training document store, read next.
        Dim certificate = Convert.ToInt32(Scalar("SELECT ID FROM DocumentsNew WHERE ItemID=@p0 AND SubCategoryID=69", training))
        Using cn As New Data.SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString("Training"))
            cn.Open()
            Dim cmd As New Data.SqlClient.SqlCommand("SELECT DocBlob FROM Documents WHERE DocumentID=@id", cn)
            cmd.Parameters.AddWithValue("id", certificate)
            ' The first four bytes of the stored blob must be the PDF signature.
            Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(CType(cmd.ExecuteScalar(), Byte()), 0, 4))
        End Using

        ' Revisiting both pages after completion must not count another attempt or write a second
        ' certificate.
        web.Get(url)                                                      ' both pages revisited after passing
        web.Get(r.Headers.Location.ToString())
        Assert.Equal(1, Convert.ToInt32(Scalar("SELECT TrainingQuizAttempts FROM Training WHERE ID=@p0", training)))
        Assert.Equal(1, Convert.ToInt32(Scalar("SELECT COUNT(*) FROM DocumentsNew WHERE ItemID=@p0 AND SubCategoryID=69", training)))
    End Sub

    ''' <summary>
    ''' The topic has one question, so staying on the question shows "1 of 1".
    ''' </summary>
    <Fact>
    Public Sub QuizPostWithNoAnswerChosenStaysOnTheQuestionOrGoesBackToTheVideo()
        Dim driver As New Logic.DriverAccount(DriverEmail)
        Dim topic = Insert("INSERT INTO TrainingTopic (Name, Description, VideoName, LMS, QuizPassPercent) VALUES (@p0, 'Coupling', 'https://video.example.test/2', 1, 50)", Seed.Unique("Coupling "))
        Dim question = Insert("INSERT INTO TrainingQuestion (TrainingID, QuestionText, OrderBy) VALUES (@p0, 'Question 1', 1)", topic)
        Insert("INSERT INTO TrainingQuestionAnswer (QuestionID, AnswerText, Correct, OrderBy, InActive) VALUES (@p0, 'right', 1, 1, 0)", question)
        Dim training = Insert("INSERT INTO Training (ContractID, DriverID, TopicID, TrainingStatus, TrainingAssignedDate) VALUES (@p0, @p1, @p2, 'Not Started', GETDATE())", driver.DriverContractID, driver.DriverID, topic)
        Dim web As New Portal()
        web.SignIn(DriverEmail, DriverPassword)
        Dim url = "/LMS/TrainingQuiz.aspx?id=" & training
        web.Get(url)

        ' Posting Next with no answer field must return the same question with status 200, not
        ' move on.
        Assert.Equal(HttpStatusCode.OK, web.PostBack(url, "btnNext").StatusCode)
        Assert.Contains("Question 1 of 1", web.Html)
        ' Going back to the video redirects to the training page for the same id.
        Assert.EndsWith("/LMS/Training.aspx?id=" & training, web.PostBack(url, "btnBackToVideo").Headers.Location.ToString())
    End Sub

    ''' <summary>
    ''' The same quiz page is posted from a session that never signed in, which stands for a session
    ''' that ended.
    ''' </summary>
    <Fact>
    Public Sub QuizAnsweredAfterTheSessionEndedGoesToSignInAndKeepsNoAnswer()
        Dim driver As New Logic.DriverAccount(DriverEmail)
        Dim topic = Insert("INSERT INTO TrainingTopic (Name, Description, VideoName, LMS, QuizPassPercent) VALUES (@p0, 'Fueling', 'https://video.example.test/3', 1, 50)", Seed.Unique("Fueling "))
        Dim question = Insert("INSERT INTO TrainingQuestion (TrainingID, QuestionText, OrderBy) VALUES (@p0, 'Question 1', 1)", topic)
        Insert("INSERT INTO TrainingQuestionAnswer (QuestionID, AnswerText, Correct, OrderBy, InActive) VALUES (@p0, 'right', 1, 1, 0)", question)
        Dim training = Insert("INSERT INTO Training (ContractID, DriverID, TopicID, TrainingStatus, TrainingAssignedDate) VALUES (@p0, @p1, @p2, 'Not Started', GETDATE())", driver.DriverContractID, driver.DriverID, topic)
        Dim web As New Portal()
        web.SignIn(DriverEmail, DriverPassword)
        Dim url = "/LMS/TrainingQuiz.aspx?id=" & training
        web.Get(url)

        Dim ended As New Portal() With {.Html = web.Html}                  ' the same page, posted in a new session
        Dim r = ended.PostBack(url, "btnNext", {"answer", "rbAnswer1"})
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("/Login2.aspx", r.Headers.Location.ToString())
        ' No TrainingQuizLog row may exist for the training, so the answer sent without a session
        ' was not recorded.
        Assert.Equal(0, Convert.ToInt32(Scalar("SELECT COUNT(*) FROM TrainingQuizLog WHERE TrainingID=@p0", training)))
    End Sub

    ''' <summary>
    ''' Mismatched passwords must leave no account row. The same fields, with only the second
    ''' password corrected, then succeed.
    ''' </summary>
    <Fact>
    Public Sub CreateAccountRefusesTwoDifferentPasswords()
        Dim email = Seed.Unique("new") & "@example.test"
        Dim web As New Portal()
        web.Get("/CreateAccount.aspx")
        Dim fields = New Dictionary(Of String, String) From {{"txtEmail", email}, {"txtPassword", "Secret#1"}, {"txtPassword2", "Secret#2"}, {"txtNameFirst", "Pat"}, {"txtNameLast", "New"}, {"txtPhone", "5550101"}}

        Assert.Equal(HttpStatusCode.OK, web.PostBack("/CreateAccount.aspx", "btnCreate", fields).StatusCode)
        Assert.Contains("The passwords do not match.", web.Html)
        Assert.Equal(0, Convert.ToInt32(Scalar("SELECT COUNT(*) FROM web_DriverAccount WHERE email=@p0", email)))
        ' Only txtPassword2 changes, which shows the first refusal came from the mismatch alone.
        fields("txtPassword2") = "Secret#1"
        Assert.EndsWith("CreateAccount_Success.aspx", web.PostBack("/CreateAccount.aspx", "btnCreate", fields).Headers.Location.ToString())
    End Sub

    ''' <summary>
    ''' A blank phone alone must trigger the required-field message and create no account.
    ''' </summary>
    <Fact>
    Public Sub CreateAccountRefusesABlankPhone()
        Dim email = Seed.Unique("new") & "@example.test"
        Dim web As New Portal()
        web.Get("/CreateAccount.aspx")
        web.PostBack("/CreateAccount.aspx", "btnCreate", {"txtEmail", email}, {"txtPassword", "Secret#1"}, {"txtPassword2", "Secret#1"}, {"txtNameFirst", "Pat"}, {"txtNameLast", "New"}, {"txtPhone", ""})
        Assert.Contains("Please fill in every required field.", web.Html)
        Assert.Equal(0, Convert.ToInt32(Scalar("SELECT COUNT(*) FROM web_DriverAccount WHERE email=@p0", email)))
    End Sub

    ''' <summary>
    ''' The file goes to the upload handler first; btnSave then stores it with its notes. The stored
    ''' blob must equal the uploaded bytes.
    ''' </summary>
    <Fact>
    Public Sub UploadedDocumentIsStoredForTheDriver()
        Dim driver As New Logic.DriverAccount(DriverEmail)
        Dim web As New Portal()
        web.SignIn(DriverEmail, DriverPassword)
        Assert.Equal(HttpStatusCode.OK, web.Get("/DocUpload.aspx").StatusCode)
        Dim data = Text.Encoding.ASCII.GetBytes("%PDF-1.4 license copy")
        ' The handler call comes after loading DocUpload.aspx, so the later btnSave postback on
        ' that page can pick up the file.
        Assert.Equal(HttpStatusCode.OK, web.Upload("/hn_SimpleFileUploader.ashx", "license.pdf", data).StatusCode)

        web.PostBack("/DocUpload.aspx", "btnSave", {"txtNotes", "front and back"})
        Assert.Contains("Document(s) uploaded successfully!", web.Html)

        ' MAX(ID) picks the newest matching row in case earlier runs left documents with the same
        ' notes for this driver.
        Dim docId = Convert.ToInt32(Scalar("SELECT MAX(ID) FROM DocumentsNew WHERE ContractId=@p0 AND ItemID=@p1 AND UploadNotes='front and back'", driver.DriverContractID, driver.DriverID))
        Using cn As New Data.SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString("Driver"))
            cn.Open()
            Dim cmd As New Data.SqlClient.SqlCommand("SELECT DocBlob FROM Documents WHERE DocumentID=@id", cn)
            cmd.Parameters.AddWithValue("id", docId)
            Assert.Equal(data, CType(cmd.ExecuteScalar(), Byte()))
        End Using
    End Sub

    ' The uploader keeps nothing for a visitor who is not signed in, nor a file of a type no document has.
    <Fact>
    Public Sub UploaderRefusesAVisitorAndKeepsOnlyDocumentTypes()
        Dim data = Text.Encoding.ASCII.GetBytes("plain notes")
        ' A visitor who is not signed in must get a failing status from the handler.
        Assert.False(New Portal().Upload("/hn_SimpleFileUploader.ashx", "notes.pdf", data).IsSuccessStatusCode)   ' 401, turned by the sign-in middleware into a redirect

        Dim name = Seed.Unique("notes")
        Dim web As New Portal()
        web.SignIn(DriverEmail, DriverPassword)
        web.Get("/DocUpload.aspx")
        ' The handler answers 200 even for an .aspx file. The refusal shows on save: a warning,
        ' and no document named with the unique prefix.
        Assert.Equal(HttpStatusCode.OK, web.Upload("/hn_SimpleFileUploader.ashx", name & ".aspx", data).StatusCode)
        web.PostBack("/DocUpload.aspx", "btnSave", {"txtNotes", name})
        Assert.Contains("1 or more files selected", web.Html)
        Assert.Equal(0, Convert.ToInt32(Scalar("SELECT COUNT(*) FROM DocumentsNew WHERE DocName LIKE @p0", name & "%")))
    End Sub

    ''' <summary>
    ''' The account is inserted without a password. The reset mail sent to it is read from the
    ''' sent-mail table to obtain the code.
    ''' </summary>
    <Fact>
    Public Sub MailedResetCodeSetsANewPasswordOnceAndABadCodeIsRefused()
        Dim email = Seed.Unique("reset") & "@example.test"
        Insert("INSERT INTO web_DriverAccount (email, nameFirst, nameLast) VALUES (@p0, 'Pat', 'Reset')", email)
        Dim web As New Portal()
        web.Get("/ForgotPassword1.aspx")
        Assert.Contains("ForgotPassword_Success.aspx", web.PostBack("/ForgotPassword1.aspx", "btnSubmit", {"txtEmail", email}).Headers.Location.ToString())

        Dim body = Convert.ToString(Scalar("SELECT TOP 1 EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo=@p0 ORDER BY ID DESC", email))
        ' The capture accepts word characters, % and -, so a URL-escaped code is kept intact.
        Dim url = "/ResetPassword.aspx?code=" & Text.RegularExpressions.Regex.Match(body, "ResetPassword\.aspx\?code=([\w%-]+)").Groups(1).Value
        web.Get(url)
        Dim r = web.PostBack(url, "btnSubmit", {"txtPassword", "New#Pass1"}, {"txtPassword2", "New#Pass1"})
        Assert.EndsWith("/Login2.aspx", r.Headers.Location.ToString())
        web.SignIn(email, "New#Pass1")
        web.Get("/Dashboard2.aspx")
        Assert.Contains("Upload documents", web.Html)

        ' Reusing the same code must now fail. A made-up code fails the same way, and no password
        ' field is shown.
        web.Get(url)
        Assert.Contains("invalid or has expired", web.Html)
        web.Get("/ResetPassword.aspx?code=bad")
        Assert.Contains("invalid or has expired", web.Html)
        Assert.DoesNotContain("txtPassword", web.Html)
    End Sub

    ''' <summary>
    ''' The application record names EmploymentSummary2.aspx as the current step, and one job runs
    ''' from 2000 to today. Back and Add Employment must redirect without an answer, while Next must
    ''' stay on the page and ask for the certification.
    ''' </summary>
    <Fact>
    Public Sub EmploymentSummaryUnansweredLetsBackAndAddEmploymentGoAndNextAsks()
        Dim appId = Insert("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile) VALUES (1, 1, 'incomplete', 1, 'EmploymentSummary2.aspx')")
        Insert("INSERT INTO web_DriverApplicationEmploymentHistory (AppID, CompanyName, EmployedFrom, EmployedTo) VALUES (@p0, 'Haulers', '2000-01-01', GETDATE())", appId)
        Dim url = "/EmploymentSummary2.aspx?appId=" & appId
        Dim web As New Portal()
        web.Get(url)
        web.SignIn(DriverEmail, DriverPassword)

        ' Each postback is preceded by a Get that reloads the page it submits.
        web.Get(url)
        Assert.EndsWith("/Unemployment.aspx?appId=" & appId, web.PostBack(url, "btnBack").Headers.Location.ToString())
        web.Get(url)
        Assert.EndsWith("EmploymentHistoryAdd.aspx?id=0&appid=" & appId, web.PostBack(url, "btnAddEmployment").Headers.Location.ToString())
        web.Get(url)
        Assert.Equal(HttpStatusCode.OK, web.PostBack(url, "btnNext").StatusCode)
        Assert.Contains("Please answer: I certify that this employment history is complete and correct", web.Html)
    End Sub

    ''' <summary>
    ''' Jobs: 1990-01-01 to 1999-12-20, 2000-01-01 to today, and 2010 to 2011 inside the second one.
    ''' No MISSING row may result: not after the short job's 2011 end, since the longer job still
    ''' covers that time, and not for the 12-day break before 2000.
    ''' </summary>
    <Fact>
    Public Sub EmploymentSummaryFindsNoGapBesideAJobInsideALongerOne()
        Dim appId = Insert("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile) VALUES (1, 1, 'incomplete', 1, 'EmploymentSummary2.aspx')")
        Insert("INSERT INTO web_DriverApplicationEmploymentHistory (AppID, CompanyName, EmployedFrom, EmployedTo) VALUES (@p0, 'Haulers', '2000-01-01', GETDATE())", appId)
        Insert("INSERT INTO web_DriverApplicationEmploymentHistory (AppID, CompanyName, EmployedFrom, EmployedTo) VALUES (@p0, 'Weekend Freight', '2010-01-01', '2011-01-01')", appId)
        Insert("INSERT INTO web_DriverApplicationEmploymentHistory (AppID, CompanyName, EmployedFrom, EmployedTo) VALUES (@p0, 'Movers', '1990-01-01', '1999-12-20')", appId)
        Dim url = "/EmploymentSummary2.aspx?appId=" & appId
        Dim web As New Portal()
        web.Get(url)
        web.SignIn(DriverEmail, DriverPassword)

        ' Loading the page is what fills the summary rows checked next.
        Assert.Equal(HttpStatusCode.OK, web.Get(url).StatusCode)
        Assert.Equal(0, Convert.ToInt32(Scalar("SELECT COUNT(*) FROM web_DriverEmploymentSummary WHERE AppID=@p0 AND Status='MISSING'", appId)))
    End Sub

    ''' <summary>
    ''' Clicking Address Info in the side navigation must redirect to that step for the same
    ''' application.
    ''' </summary>
    <Fact>
    Public Sub SideNavigationOpensTheClickedStep()
        Dim appId = Insert("INSERT INTO web_DriverApplication (driverAccountId, clientId, status, canDriverEdit, currentFile) VALUES (1, 1, 'incomplete', 1, 'Licenses.aspx')")
        Dim url = "/Licenses.aspx?appId=" & appId
        Dim web As New Portal()
        web.Get(url)
        web.SignIn(DriverEmail, DriverPassword)

        web.Get(url)
        ' The button's name attribute is read from the page because the postback must send that
        ' exact name.
        Dim addressInfo = Text.RegularExpressions.Regex.Match(web.Html, "value=""Address Info"" name=""([^""]+)""").Groups(1).Value
        Dim r = web.PostBack(url, addressInfo)
        Assert.Equal(HttpStatusCode.Found, r.StatusCode)
        Assert.EndsWith("/AddressInfo.aspx?appId=" & appId, r.Headers.Location.ToString())
    End Sub
End Class
