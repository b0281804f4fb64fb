' Checks the GoogleAPISync job with the engine initialised in YES mode. Each employee's stored
' sign-in answer lets the job read that employee's mail from the SMTP sink and write visits to
' their calendar. SignIn performs the authorization-code exchange against the local sign-in
' service and returns the token reply. Each test stores that reply in
' Employee.GoogleAPICredentials before the job runs. Mail is sent from a client staff address to
' the employee over local SMTP, so it should come back as a GMAIL contact on the staff member's
' contract.
Imports System.Net
Imports Xunit

' GoogleAPISync ("YES" mode) against the Google stand-in, whose mailboxes are the SMTP sink's mail.
<Collection("database")>
Public Class GoogleJobTests

    ' The employee's Google sign-in through the stand-in: the token answer the program keeps per employee
    Private Shared Function SignIn(address As String) As String
        Dim request = CType(WebRequest.Create("http://127.0.0.1:8093/o/oauth2/v2/auth?client_id=autosync-client&redirect_uri=http://127.0.0.1&login_hint=" & address), HttpWebRequest)
        ' Redirects stay off so the authorization code can be read from the Location header
        ' instead of being followed.
        request.AllowAutoRedirect = False
        Dim code As String
        Using response = request.GetResponse()
            code = Web.HttpUtility.ParseQueryString(New Uri(response.Headers("Location")).Query)("code")
        End Using
        Using client As New WebClient()
            ' Trades the code for tokens, passing the same client id plus its secret; the raw
            ' reply body is returned as UTF-8 text.
            Return Text.Encoding.UTF8.GetString(client.UploadValues("http://127.0.0.1:8093/token", New Specialized.NameValueCollection From {
                {"grant_type", "authorization_code"}, {"code", code}, {"client_id", "autosync-client"}, {"client_secret", "autosync-secret"}}))
        End Using
    End Function

    <Fact>
    Public Sub VisitsGoToTheCalendarAndClientMailBecomesContacts()
        Dim u = Unique(), contractId As Long
        LiveMvrDriver(u, "TX", contractId)
        Dim employee = $"specialist{u}@obdavio.test", staff = $"staff{u}@example.test"
        Dim employeeId = Insert("INSERT INTO Employee (FirstName, LastName, UserName, Email, OBDAVIOEmployee, Inactive, GoogleAPICredentials) VALUES ('Sam', 'Spec', @p0, @p1, 1, 0, @p2)",
               "spec" & u, employee, SignIn(employee))
        ' Naming the employee as the contract's specialist is the link between the visit's
        ' contract and this employee.
        Insert("INSERT INTO ContractLoad (ContractID, ContractSpecialistID) VALUES (@p0, @p1)", contractId, employeeId)
        Dim visitId = Insert("INSERT INTO CustomerContact (ContractID, StartTime, EndTime, Status, ShortDescription, Description, Location) VALUES (@p0, @p1, @p2, 'Open', 'Audit', 'Annual audit', 'Yard')",
               contractId, Today.AddDays(3).AddHours(9), Today.AddDays(3).AddHours(11))
        ' Registering the sender as the contract's client staff is what lets the mail be matched
        ' to this contract.
        Insert("INSERT INTO ClientStaff (ContractID, CategoryID, Email) VALUES (@p0, 1, @p1)", contractId, staff)
        Using smtp As New Mail.SmtpClient("127.0.0.1", 2525)
            smtp.Send(staff, employee, $"Question {u}", "When is the next audit?")
        End Using

        Dim log As New List(Of String)
        Dim engine As New AutoSync.Engine
        AddHandler engine.LogEntryAdded, Sub(text) log.Add(text)
        engine.Initialize("YES")
        engine.RunItem("GoogleAPISync")

        Assert.NotEmpty(CStr(Scalar("SELECT GoogleCalendarID FROM CustomerContact WHERE ID = @p0", visitId)))
        Assert.Equal("RECEIVE", Scalar("SELECT SendReceive FROM CustomerContact WHERE ContractID = @p0 AND Source = 'GMAIL' AND ShortDescription = @p1", contractId, $"Question {u}"))
    End Sub

    ' Every client mail is imported, whatever its body's length (the message bodies come base64url-encoded)
    <Fact>
    Public Sub EveryClientMailBecomesAContact()
        Dim u = Unique(), contractId As Long
        LiveMvrDriver(u, "TX", contractId)
        Dim employee = $"mail{u}@obdavio.test", staff = $"staff{u}@example.test"
        Insert("INSERT INTO Employee (FirstName, LastName, UserName, Email, OBDAVIOEmployee, Inactive, GoogleAPICredentials) VALUES ('Sam', 'Spec', @p0, @p1, 1, 0, @p2)",
               "mail" & u, employee, SignIn(employee))
        Insert("INSERT INTO ClientStaff (ContractID, CategoryID, Email) VALUES (@p0, 1, @p1)", contractId, staff)
        Using smtp As New Mail.SmtpClient("127.0.0.1", 2525)
            ' Bodies of 5, 6 and 7 bytes leave remainders of 2, 0 and 1 when split into 3-byte
            ' base64 groups, so each padding case is met once.
            For Each body In {"Audit", "Audit?", "Audit?!"}
                smtp.Send(staff, employee, $"Mail {body.Length}", body)
            Next
        End Using

        Dim engine As New AutoSync.Engine
        engine.Initialize("YES")
        engine.RunItem("GoogleAPISync")

        Assert.Equal(3, CInt(Scalar("SELECT COUNT(*) FROM CustomerContact WHERE ContractID = @p0 AND Source = 'GMAIL'", contractId)))
    End Sub

End Class
