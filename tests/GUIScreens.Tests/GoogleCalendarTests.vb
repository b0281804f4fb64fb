' Checks two Google paths of the program: the GoogleCalendarSetup Sync button and the Google API
' Sync screen reached from the MDI menu. Each test gets a fresh token answer from a local OAuth
' server through SignIn. It writes that answer over the signed-in employee's GoogleAPICredentials,
' after saving the old value so the Finally block can restore it. The sync test also links the
' employee to contract 1 and adds an open visit, then expects the visit to carry a
' GoogleCalendarID.
Imports System.Net
Imports Xunit

'GoogleCalendarSetup's Sync button: the signed-in employee's open visits go to their Google calendar (the Google stand-in);
'Administrative > Google API Sync signs an employee in with the program's own client.
Public Class GoogleCalendarTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test starts signed in as
    ''' admin and reads Logic.User.current from that sign-in.
    ''' </summary>
    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
    End Sub

    Private Shared Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    'The employee's Google sign-in through the stand-in with the program's client: the token answer kept per employee.
    Private Shared Function SignIn(address As String) As String
        Dim request = CType(WebRequest.Create("http://127.0.0.1:8093/o/oauth2/v2/auth?client_id=local-client&redirect_uri=http://127.0.0.1&login_hint=" & address), HttpWebRequest)
        ' With redirects off, the server's redirect comes back as the response itself, and its
        ' Location header carries the authorization code.
        request.AllowAutoRedirect = False
        Dim code As String
        Using response = request.GetResponse()
            ' For a query of ?code=ab%2F1&state=x the pairs split on &, the one starting with
            ' code= gives ab%2F1, and unescaping yields ab/1. Single throws if there is no code
            ' pair or more than one.
            code = Uri.UnescapeDataString(New Uri(response.Headers("Location")).Query.TrimStart("?"c).Split("&"c).Single(Function(p) p.StartsWith("code=")).Substring(5))
        End Using
        Using client As New WebClient()
            ' Trades the code for a token with an authorization_code grant sent as form fields;
            ' the raw response body is returned and stored unchanged.
            Return Text.Encoding.UTF8.GetString(client.UploadValues("http://127.0.0.1:8093/token", New Specialized.NameValueCollection From {
                {"grant_type", "authorization_code"}, {"code", code}, {"client_id", "local-client"}, {"client_secret", "local-secret"}}))
        End Using
    End Function

    <Fact>
    Public Sub SyncSendsTheEmployeesNewVisitsToTheirGoogleCalendar()
        Dim employee = Logic.User.current.id
        Dim oldCredentials = Scalar("SELECT GoogleAPICredentials FROM Employee WHERE ID=@p0", employee)
        Scalar("UPDATE Employee SET GoogleAPICredentials=@p0 WHERE ID=@p1", SignIn("admin@obdavio.test"), employee)
        ' The visit below is also on contract 1, status Open, two days ahead from 9 to 10, so it
        ' belongs to this employee's open visits.
        Scalar("INSERT INTO ContractLoad (ContractID, ContractSpecialistID) VALUES (1, @p0)", employee)
        Dim visitId = CInt(Scalar("INSERT INTO CustomerContact (ContractID, StartTime, EndTime, Status, ShortDescription, Description, Location) VALUES (1, @p0, @p1, 'Open', 'Audit', 'Annual audit', 'Yard'); SELECT SCOPE_IDENTITY()",
                                  Today.AddDays(2).AddHours(9), Today.AddDays(2).AddHours(10)))
        Try
            Using frm As New GUI.GoogleCalendarSetup()
                frm.Show()
                DirectCast(frm.Controls.Find("btnSyncEvents", True)(0), Button).PerformClick()
                Assert.Contains("Sync Success", frm.Controls.Find("txtResults", True)(0).Text)
            End Using
            ' ISNULL maps NULL to an empty string, so the check fails both when no ID was written
            ' and when an empty one was.
            Assert.NotEqual("", CStr(Scalar("SELECT ISNULL(GoogleCalendarID,'') FROM CustomerContact WHERE ID=@p0", visitId)))
        Finally
            ' Runs even when the click or an assertion threw: the visit goes first, then the
            ' contract link, then the saved credentials are put back.
            Scalar("DELETE FROM CustomerContact WHERE ID=@p0; DELETE FROM ContractLoad WHERE ContractID=1 AND ContractSpecialistID=@p1; UPDATE Employee SET GoogleAPICredentials=@p2 WHERE ID=@p1",
                   visitId, employee, oldCredentials)
        End Try
    End Sub

    <Fact>
    Public Sub GoogleApiSyncGetsTheEmployeesMails()
        Dim employee = Logic.User.current.id
        Dim oldCredentials = Scalar("SELECT GoogleAPICredentials FROM Employee WHERE ID=@p0", employee)
        Scalar("UPDATE Employee SET GoogleAPICredentials=@p0 WHERE ID=@p1", SignIn("admin@obdavio.test"), employee)
        ' The working folder is saved and restored in Finally because the change below holds for
        ' the whole test process.
        Dim folder = Environment.CurrentDirectory
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(GUI.MDI).Assembly.Location) 'the program runs from its folder
        Try
            GUI.FormsRegistration.Register()
            ' The menu click opens the GoogleAPISync default instance, which the Using block then
            ' disposes.
            GUI.My.MyProject.Forms.MDI.Show()
            GUI.My.MyProject.Forms.MDI.GoogleAPISyncToolStripMenuItem.PerformClick()
            Using frm = GUI.My.MyProject.Forms.GoogleAPISync
                Dim ddl = DirectCast(frm.Controls.Find("ddlEmployee", True)(0), ComboBox)
                ' Single throws unless exactly one entry's value is the signed-in employee's ID.
                ddl.SelectedItem = ddl.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = employee)
                DirectCast(frm.Controls.Find("btnGetEmails", True)(0), Button).PerformClick()
                Assert.Contains("Emails Sycned", frm.Controls.Find("txtResults", True)(0).Text) ' through the Google stand-in
            End Using
        Finally
            Environment.CurrentDirectory = folder
            Scalar("UPDATE Employee SET GoogleAPICredentials=@p0 WHERE ID=@p1", oldCredentials, employee)
        End Try
    End Sub
End Class
