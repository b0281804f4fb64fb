' Synchronises each selected employee's Google Calendar and Gmail with SQL Server tables through
' the Google APIs. GetSyncDelay turns the recent rows of GoogleAPISyncLog into a delay in seconds,
' and Run walks the active employees that have stored Google credentials. For each employee,
' Connect rebuilds a token folder from the stored JSON and sets the shared serviceEmail and
' serviceCalendar fields, which UpdateEventsFromGoogle, SendNewEventsToGoogle and SyncEmails then
' use, so Connect has to succeed first. Start and end times edited in Google flow back into
' CustomerContact, open future contacts without a Google ID are pushed as new events, and recent
' mail becomes closed CustomerContact or ProspectContact rows matched by staff e-mail address.
' Outcomes are written to GoogleAPISyncLog.
Imports System.IO
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Gmail.v1
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Text
Imports Google.Apis.Gmail.v1.Data
Imports System.Text.RegularExpressions

Public Class GoogleAPISync
    Inherits ServiceBase

    ''' <summary>
    ''' Connect replaces these clients for each employee, and the sync methods that follow it in Run
    ''' read them, so they hold the current employee's authorisation only after Connect has returned
    ''' True.
    ''' </summary>
    Private serviceEmail As GmailService
    Private serviceCalendar As CalendarService
    ''' <summary>
    ''' These scopes are handed to the authorization flow in Connect: read-only Gmail access plus
    ''' calendar event access.
    ''' </summary>
    Private Scopes() As String = {GmailService.Scope.GmailReadonly, CalendarService.Scope.CalendarEvents}
    ''' <summary>
    ''' This name is sent with API requests through the service initializer built in Connect.
    ''' </summary>
    Private ApplicationName As String = "Google API CAMS Sync"
    Dim credential As UserCredential

    Public Sub New()

    End Sub

    Public Overrides Sub Initialize()

    End Sub

    ''' <summary>
    ''' Returns the wait in seconds before the next Run: 0 when no success row was logged in the
    ''' last 60 minutes, 3600 when one was, and 600 when the database cannot be queried. Example: a
    ''' success logged 75 minutes ago gives a DATEDIFF of 75, the count is 0, and the sync runs at
    ''' once; a success logged 20 minutes ago gives a count of 1 and a one-hour wait.
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        Try
            Using Conn As New SqlConnection(My.Settings.ConnectionString)
                Conn.Open()            'Command string for main query
                Dim strTest As String = "SELECT COUNT(ID) FROM GoogleAPISyncLog WHERE Result='Success' AND DATEDIFF(MINUTE, LogDate,GETDATE())<60"
                Dim cmd = New SqlCommand(strTest, Conn)
                Dim result = cmd.ExecuteScalar()
                ' The scalar comes back as an Object and is compared late-bound. COUNT never
                ' yields NULL, so an empty log gives 0 and triggers an immediate run.
                If result <= 0 Then
                    Return 0 'Run now.
                Else
                    Return 60 * 60 'Return 60 minutes.
                End If
            End Using
        Catch ex As Exception
            ' Any failure, including an unreachable database, backs off for 600 seconds, so a
            ' database outage is retried every ten minutes.
            Return 10 * 60
        End Try
    End Function

    ''' <summary>
    ''' Processes every selected employee in turn and returns a status line giving how many were
    ''' reached. count rises for each row read whether or not Connect or the later steps worked, so
    ''' it is the number of employees attempted, not the number synced.
    ''' </summary>
    Public Overrides Function Run() As String
        'valiables
        Dim strSQL As String
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader
        Dim connection As New SqlConnection(My.Settings.ConnectionString)
        Dim count As Long = 0

        Try
            'Open database connection
            connection.Open()
            cmd.Connection = connection

            ' Only active employees flagged OBDAVIOEmployee with non-empty stored credentials are
            ' synced. GoogleAPICredentials holds the token JSON that Connect writes to disk.
            strSQL = "SELECT ID,Email,UserName,ISNULL(GoogleAPICredentials,'') AS GoogleAPICredentials,GoogleAPILastCalendarSync,GoogleAPILastEmailSync FROM Employee WHERE ISNULL(Inactive,0)=0 AND ISNULL(OBDAVIOEmployee,0)=1 AND ISNULL(GoogleAPICredentials,'') <>'' ORDER BY LastName,FirstName"
            cmd.CommandText = strSQL
            dr = cmd.ExecuteReader()
            While dr.Read
                ' Column values are passed as Objects and converted to the String parameters. When
                ' Connect fails, the employee is skipped with no log entry and the loop moves on.
                If Connect(dr("ID"), dr("Email"), dr("UserName"), dr("GoogleAPICredentials")) Then
                    ' Pulling Google edits runs before pushing new events, so events created in
                    ' this pass are not read back until the next Run. The Boolean result is not
                    ' checked, so a failed pull does not stop the push.
                    UpdateEventsFromGoogle(dr("ID"), dr("Email"), dr("UserName"))
                    ' Each last-sync stamp is written only when its step reports success, so a
                    ' step that aborted leaves the previous stamp in place.
                    If SendNewEventsToGoogle(dr("ID"), dr("Email"), dr("UserName")) Then
                        UpdateLastSyncCalendar(dr("ID"))
                    End If
                    If SyncEmails(dr("ID"), dr("Email"), dr("UserName")) Then
                        UpdateLastSyncEmail(dr("ID"))
                    End If
                End If
                count += 1
            End While
            ' The reader must be closed before cmd is reused for the log insert, because a
            ' connection without multiple active result sets cannot run a second command while a
            ' reader is open on it.
            dr.Close()
            ' One SUCCESS row is written per completed Run, and GetSyncDelay reads this log to
            ' choose the next delay.
            strSQL = "INSERT INTO GoogleAPISyncLog (LogDate,Result,ErrorText) VALUES (GETDATE(),@Result,@ErrorText)"
            cmd.Parameters.Add(New SqlParameter("@Result", SqlDbType.VarChar)).Value = "SUCCESS"
            cmd.Parameters.Add(New SqlParameter("@ErrorText", SqlDbType.VarChar)).Value = ""
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            Return $"Google API Sync.  {count} Employees Processed."

        Catch ex As Exception
            ' An exception anywhere in the employee loop ends the whole Run. The error is logged
            ' as an ERROR row, and the message reports the employees reached before it.
            LogSyncError(ex.ToString)
            Return $"Google API Sync.  {count} Employees Processed before an error."
        Finally
            ' Closing in Finally also releases the connection when the reader or the insert threw.
            connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds an on-disk token store from the employee's stored JSON, authorises against it, and
    ''' builds the Gmail and Calendar clients into the class fields. It returns False on any
    ''' exception, which Run treats as skipping this employee. ID and Email are not used here.
    ''' </summary>
    Private Function Connect(ID As String, Email As String, UserName As String, Credentials As String) As Boolean
        Connect = False
        Try
            Dim JSONcredentials As String = Credentials
            Dim credential As UserCredential
            ' The folder is relative to the process working directory, because FileDataStore is
            ' given True (full path) below, and it differs per UserName.
            Dim TokenDir As String = "token.json." & UserName
            ' FileDataStore names each entry after the stored type's full name plus the key. This
            ' is therefore the file it reads for the TokenResponse stored under the key "user"
            ' that is passed to AuthorizeAsync.
            Dim TokenFileName As String = TokenDir & "\" & "Google.Apis.Auth.OAuth2.Responses.TokenResponse-user"
            ' Deleting the folder first discards any token left by an earlier Run, so only the
            ' database copy is used. Because the file is then new, the append-mode writer below
            ' effectively writes it from scratch.
            If Directory.Exists(TokenDir) Then Directory.Delete(TokenDir, True)
            My.Computer.FileSystem.CreateDirectory(TokenDir)
            Using sw As StreamWriter = New StreamWriter(TokenFileName, True)
                sw.WriteLine(JSONcredentials)
            End Using

            ' Get OAUTH credentials object
            Using stream = New FileStream("credentials.json",
                FileMode.Open, FileAccess.Read)
                ' credentials.json in the working directory supplies the OAuth client secrets.
                ' With a token already stored under "user", the broker loads it instead of
                ' starting an interactive consent. .Result blocks until authorisation finishes,
                ' and any failure surfaces as an exception caught below.
                credential = GoogleWebAuthorizationBroker.AuthorizeAsync(
                    New GoogleFlowInitializer With {.ClientSecrets = GoogleClientSecrets.FromStream(stream).Secrets},
                    Scopes,
                    "user",
                    CancellationToken.None,
                    New FileDataStore(TokenDir, True)).Result
            End Using

            ' Create the Gmail and Calendar API service objects
            Dim XLI As New BaseClientService.Initializer
            XLI.HttpClientInitializer = credential
            XLI.ApplicationName = ApplicationName
            ' Both services share this initializer, so Gmail and Calendar requests go to the
            ' BaseUri configured in settings.
            XLI.BaseUri = My.Settings.GoogleApiBaseUrl
            serviceEmail = New GmailService(XLI)
            serviceCalendar = New CalendarService(XLI)
            ' This is set only after both services exist, so a partial setup reports False.
            Connect = True

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Creates a Google event on the primary calendar for each open, future CustomerContact that
    ''' has no GoogleCalendarID yet and belongs to an active contract this employee handles, then
    ''' saves the new event's ID back to the row. Returns False if anything throws. Rows handled
    ''' before the failure keep their IDs and are not sent again, because the query skips rows that
    ''' have one.
    ''' </summary>
    Private Function SendNewEventsToGoogle(ID As String, Email As String, UserName As String) As Boolean
        Dim cmd As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim strSQL As String
        Dim dr As SqlDataReader
        Dim connection As New SqlConnection(My.Settings.ConnectionString)
        ' A second connection is needed because cmd2 runs updates while the reader on the first
        ' connection is still open.
        Dim connection2 As New SqlConnection(My.Settings.ConnectionString)
        Dim outFlag As Boolean = True
        Dim count As Long = 0

        Try
            connection.Open()
            connection2.Open()
            cmd.Connection = connection
            cmd2.Connection = connection2
            ' The parameters are created once with placeholder values, and only their values
            ' change per row.
            cmd2.Parameters.Add(New SqlParameter("@GoogleCalendarID", SqlDbType.VarChar)).Value = ""
            cmd2.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = 0
            strSQL = "SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit,CustomerClientType.Name ClientType, " &
            "CustomerType.Name CarrierType, CustomerContact.ID AS ContactID,CustomerContact.ShortDescription,CustomerContact.Description," &
            "CustomerContact.Location,CustomerContact.EndTime
            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID
                LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID
                LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID --AND CustomerContact.ContactTypeID IN (7,10) AND CustomerContact.Status='Open'
            WHERE ServiceContract.Status='Active'
	            AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID))
	            AND CustomerContact.StartTime > GETDATE()-- BETWEEN @dtStart AND @dtEnd
				AND CustomerContact.Status='Open'
                AND ISNULL(CustomerContact.GoogleCalendarID,'')=''
            ORDER BY NextVisit,Customer.Name,ServiceContract.ID"
            cmd.CommandText = strSQL
            ' The employee ID is matched against ContractLoad.ContractSpecialistID to select this
            ' employee's contracts.
            cmd.Parameters.AddWithValue("specialistID", ID)

            dr = cmd.ExecuteReader()
            While dr.Read
                Dim CalendarEvent As New [Event]
                CalendarEvent.Attendees = New List(Of EventAttendee)
                CalendarEvent.Start = New EventDateTime()
                CalendarEvent.End = New EventDateTime()
                CalendarEvent.Start.DateTime = dr("NextVisit")
                CalendarEvent.End.DateTime = dr("EndTime")
                ' Example: client "North Clinic", contract 42, location "Room 3" and short
                ' description "Review" give the summary "North Clinic - 42 (Room 3) - Review".
                CalendarEvent.Summary = dr("ClientName") & " - " & dr("ContractID") & " (" & dr("Location") & ") - " & dr("ShortDescription")
                ' The trailing "(ID:n)" links the event text back to its CustomerContact row for
                ' anyone reading it in the calendar.
                CalendarEvent.Description = dr("Description") & " (ID:" & dr("ContactID") & ")"
                'Set reminderts
                CalendarEvent.Reminders = New [Event].RemindersData()
                CalendarEvent.Reminders.UseDefault = True
                Dim OneHour As New EventReminder
                OneHour.Method = "popup"
                OneHour.Minutes = 60
                CalendarEvent.Reminders.Overrides = New List(Of EventReminder)
                CalendarEvent.Reminders.Overrides.Add(OneHour)

                ' UseDefault ends up False before Insert, so the event carries only the single
                ' 60-minute popup override instead of the calendar's default reminders.
                CalendarEvent.Reminders.UseDefault = False
                Dim SendRequest = serviceCalendar.Events.Insert(CalendarEvent, "primary")
                ' Execute blocks on the API call. An error here skips the remaining rows for this
                ' employee through the outer Catch.
                Dim createdEvent As [Event] = SendRequest.Execute()
                Dim GoogleEventID As String = createdEvent.Id
                strSQL = "UPDATE CustomerContact SET GoogleCalendarID=@GoogleCalendarID WHERE ID=@ID"
                cmd2.CommandText = strSQL
                ' Writing the ID drops the row out of this query next time and moves it into
                ' UpdateEventsFromGoogle's set, which requires a non-empty GoogleCalendarID.
                cmd2.Parameters("@GoogleCalendarID").Value = createdEvent.Id
                cmd2.Parameters("@ID").Value = dr("ContactID")
                cmd2.ExecuteNonQuery()
                count += 1
            End While
            dr.Close()
        Catch ex As Exception
            outFlag = False
        Finally
            connection.Close()
            connection2.Close()
        End Try
        Return outFlag


    End Function

    ''' <summary>
    ''' Re-reads every open CustomerContact that already has a Google event and belongs to this
    ''' employee's active contracts, past or future. When Google's start or end differs, it copies
    ''' both into the row and marks it as edited by 'Google Calendar'. Each event is handled in its
    ''' own Try, so a failed fetch skips only that row, and False is returned only when the query or
    ''' the connections fail.
    ''' </summary>
    Private Function UpdateEventsFromGoogle(ID As String, Email As String, UserName As String) As Boolean
        Dim cmd As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim strSQL As String
        Dim dr As SqlDataReader
        Dim connection As New SqlConnection(My.Settings.ConnectionString)
        Dim connection2 As New SqlConnection(My.Settings.ConnectionString)
        Dim outFlag As Boolean = True
        Dim count As Long = 0
        Dim changed As Long = 0

        Try
            connection.Open()
            connection2.Open()
            cmd.Connection = connection
            cmd2.Connection = connection2

            ' These are placeholder values; the real times and ID are set for each changed row.
            cmd2.Parameters.Add(New SqlParameter("@StartTime", SqlDbType.DateTime)).Value = Now
            cmd2.Parameters.Add(New SqlParameter("@EndTime", SqlDbType.DateTime)).Value = Now
            cmd2.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = 0
            strSQL = "SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit,CustomerContact.EndTime," &
            "CustomerClientType.Name ClientType, " &
            "CustomerType.Name CarrierType, CustomerContact.ID AS ContactID,CustomerContact.ShortDescription,CustomerContact.Description," &
            "CustomerContact.Location,CustomerContact.GoogleCalendarID
            FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID
                LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID
                LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID --AND CustomerContact.ContactTypeID IN (7,10) AND CustomerContact.Status='Open'
            WHERE ServiceContract.Status='Active'
	            AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID))
	            --AND (CustomerContact.StartTime > GETDATE() 
                AND CustomerContact.Status='Open'
                AND ISNULL(CustomerContact.GoogleCalendarID,'')<>''
            ORDER BY NextVisit,Customer.Name,ServiceContract.ID"
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("specialistID", ID)
            dr = cmd.ExecuteReader()
            While dr.Read
                Try
                    ' The event is looked up by its stored ID on the primary calendar of the
                    ' account that Connect authorised.
                    Dim GetRequest As Google.Apis.Calendar.v3.EventsResource.GetRequest = serviceCalendar.Events.Get("primary", dr("GoogleCalendarID"))
                    Dim GoogleEvent As Google.Apis.Calendar.v3.Data.Event = GetRequest.Execute()
                    ' Only a difference in the timed start or end triggers a write, so title or
                    ' description edits made in Google are not copied back. Example: if the
                    ' contact starts at 09:00 and the Google event was moved to 10:00, the row's
                    ' StartTime and EndTime are both overwritten with Google's values.
                    If (GoogleEvent.Start.DateTime <> dr("NextVisit")) Or (GoogleEvent.End.DateTime <> dr("EndTime")) Then
                        strSQL = "UPDATE CustomerContact SET StartTime=@StartTime,EndTime=@EndTime,EditedDate=GETDATE(),EditedBy='Google Calendar' WHERE ID=@ID "
                        cmd2.CommandText = strSQL
                        cmd2.Parameters("@StartTime").Value = GoogleEvent.Start.DateTime
                        cmd2.Parameters("@EndTime").Value = GoogleEvent.End.DateTime
                        cmd2.Parameters("@ID").Value = dr("ContactID")
                        cmd2.ExecuteNonQuery()
                        changed += 1
                    End If
                    count += 1
                Catch ex As Exception
                End Try
            End While
            dr.Close()
        Catch ex As Exception
            outFlag = False
        Finally
            connection.Close()
            connection2.Close()
        End Try
        Return outFlag
    End Function

    ''' <summary>
    ''' Lists the employee's Gmail messages in a short date window, including spam and trash,
    ''' fetches each one in full, and turns it into CustomerContact and ProspectContact rows for
    ''' every matching staff address. Returns True once all pages are listed, even if some messages
    ''' failed, because those failures are only logged. A failure while listing returns False and
    ''' leaves the e-mail sync stamp unchanged.
    ''' </summary>
    Private Function SyncEmails(ID As String, Email As String, UserName As String) As Boolean
        Dim count As Long = 0
        Dim countFrom As Long = 0
        Dim countTo As Long = 0
        Dim Success As Boolean = False

        Try
            ' The employee's e-mail address is passed as the Gmail user ID.
            Dim Request As UsersResource.MessagesResource.ListRequest = serviceEmail.Users.Messages.List(Email)

            Request.MaxResults = 1000
            Request.IncludeSpamTrash = True
            ' The window runs from two days before today to tomorrow. The Date values become text
            ' through VB's default conversion, so their format follows the machine's culture.
            ' Example: a run on the 10th gives after: the 8th and before: the 11th.
            Request.Q = "after:" & DateAdd(DateInterval.Day, -2, Now.Date) & " before:" & DateAdd(DateInterval.Day, 1, Now.Date)
            Dim response As ListMessagesResponse
            ' Each pass lists one page, and NextPageToken feeds the next request until Gmail
            ' returns no token.
            Do
            response = Request.Execute()
            If response IsNot Nothing AndAlso response.Messages IsNot Nothing Then
                For Each msg As Message In response.Messages
                    Try
                    Dim mFrom As String = ""
                    Dim mTo As String = ""
                    Dim mDate As String = ""
                    Dim mSubject As String = ""
                    Dim mBody As String = ""

                    ' The list response carries only message IDs, so each message is fetched again
                    ' to read its headers, body and labels.
                    Dim GetRequest As UsersResource.MessagesResource.GetRequest = serviceEmail.Users.Messages.Get(Email, msg.Id)
                    Dim msgDetails As Message = GetRequest.Execute
                    ' Header names are compared case-sensitively, and a later header with the same
                    ' name overwrites an earlier one.
                    For Each headers As MessagePartHeader In msgDetails.Payload.Headers
                        If headers.Name = "Date" Then
                            mDate = headers.Value
                        ElseIf headers.Name = "From" Then
                            mFrom = headers.Value
                        ElseIf headers.Name = "To" Then
                            mTo = headers.Value
                        ElseIf headers.Name = "Subject" Then
                            mSubject = headers.Value
                        End If
                    Next
                    ' A single-part message keeps its text in Payload.Body, while multipart
                    ' messages go through GetNestedBodyParts. When both Parts and Body are
                    ' missing, GetNestedBodyParts receives Nothing and returns the empty string.
                    If (msgDetails.Payload.Parts Is Nothing And msgDetails.Payload.Body IsNot Nothing) Then
                        If (msgDetails.Payload.Body.Data Is Nothing) Then
                            mBody = ""
                        Else
                            mBody = DecodeBase64String(msgDetails.Payload.Body.Data)
                        End If
                    Else
                        mBody = GetNestedBodyParts(msgDetails.Payload.Parts, "")
                    End If
                    ' InternalDate is milliseconds since the Unix epoch. date1 is the UTC clock
                    ' time, and date2 is the same instant in the server's local zone, which is the
                    ' value passed to the contact writers.
                    Dim date1 As DateTime = DateTimeOffset.FromUnixTimeMilliseconds(msgDetails.InternalDate).DateTime
                    Dim date2 As DateTime = DateTimeOffset.FromUnixTimeMilliseconds(msgDetails.InternalDate).LocalDateTime
                    ' Messages labelled SENT are matched on each recipient in To, and all others
                    ' on each sender in From. The single extracted address is the one looked up,
                    ' while the other header is passed whole for the description.
                    If msgDetails.LabelIds IsNot Nothing AndAlso msgDetails.LabelIds.Contains("SENT") Then
                        Dim rAddresses() As String = ExtractEmailAddressesFromString(mTo)
                        For inx As Integer = 0 To rAddresses.Count - 1
                            countFrom += CreateClientContact(msg.Id, mFrom, rAddresses(inx), date2, mSubject, mBody, "SEND", ID)
                            countFrom += CreateProspectContact(msg.Id, mFrom, rAddresses(inx), date2, mSubject, mBody, "SEND", ID)
                        Next
                    Else
                        Dim fromAddresses() As String = ExtractEmailAddressesFromString(mFrom)
                        For inx As Integer = 0 To fromAddresses.Count - 1
                            countTo += CreateClientContact(msg.Id, fromAddresses(inx), mTo, date2, mSubject, mBody, "RECEIVE", ID)
                            countTo += CreateProspectContact(msg.Id, fromAddresses(inx), mTo, date2, mSubject, mBody, "RECEIVE", ID)
                        Next
                    End If
                    'End should be here or other emails won't be saved
                    count += 1
                    Catch ex As Exception
                        ' A failing message is logged and skipped, so the rest of the page is
                        ' still processed.
                        LogSyncError(ex.ToString)
                    End Try
                Next
            End If
            ' Checking for a Nothing response makes the loop end instead of throwing.
            Request.PageToken = If(response IsNot Nothing, response.NextPageToken, Nothing)
            Loop While Not String.IsNullOrEmpty(Request.PageToken)
            Success = True
        Catch ex As Exception
            LogSyncError(ex.ToString)
        Finally
        End Try
        Return Success
    End Function

    Private Function ExtractEmailAddressesFromString(source As String) As String()
        Dim reEmail As MatchCollection = Regex.Matches(source, "([a-zA-Z0-9_\-\.]+)@([a-zA-Z0-9_\-\.]+)\.([a-zA-Z]{2,5})")
        Dim i As Integer
        Dim emails = New [String](reEmail.Count - 1) {}

        For i = 0 To emails.Length - 1
            emails(i) = reEmail(i).Value
        Next
        Return emails
    End Function

    ''' <summary>
    ''' Records one closed e-mail contact on each active contract whose ClientStaff e-mail equals
    ''' the address being matched, and returns how many rows were inserted. Nothing is done when the
    ''' message ID, To or From is empty. Any exception is swallowed, and the count reached so far is
    ''' returned.
    ''' </summary>
    Private Function CreateClientContact(mID As String, mFrom As String, mTo As String, mdate As Date, mSubject As String, mBody As String, SendReceive As String, EmpID As String) As Long
        Dim strSQL, strSQL1, strSQL2 As String
        Dim cmd1 As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim dr As SqlDataReader
        Dim connection As New SqlConnection(My.Settings.ConnectionString)
        Dim connection2 As New SqlConnection(My.Settings.ConnectionString)
        Dim NewID As Long
        Dim count As Long = 0

        Try
            connection.Open()
            connection2.Open()
            cmd1.Connection = connection
            cmd2.Connection = connection2
            cmd2.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
            ' These parameters are shared by the count query and the insert; only @ContractID
            ' changes per contract.
            cmd2.Parameters.Add(New SqlParameter("@EmployeeID", SqlDbType.BigInt)).Value = EmpID
            cmd2.Parameters.Add(New SqlParameter("@StartTime", SqlDbType.DateTime)).Value = mdate
            cmd2.Parameters.Add(New SqlParameter("@EndTime", SqlDbType.DateTime)).Value = mdate
            cmd2.Parameters.Add(New SqlParameter("@TravelTime", SqlDbType.Float)).Value = 0
            cmd2.Parameters.Add(New SqlParameter("@ContactTypeID", SqlDbType.BigInt)).Value = 4 'Work
            cmd2.Parameters.Add(New SqlParameter("@ShortDescription", SqlDbType.VarChar)).Value = mSubject
            ' Example: a message from x to y is stored as "From: x" and "To: y" on separate lines,
            ' followed by the decoded body.
            cmd2.Parameters.Add(New SqlParameter("@Description", SqlDbType.VarChar)).Value = "From: " & mFrom & vbNewLine & "To: " & mTo & vbNewLine & mBody
            cmd2.Parameters.Add(New SqlParameter("@Location", SqlDbType.VarChar)).Value = ""
            cmd2.Parameters.Add(New SqlParameter("@Status", SqlDbType.VarChar)).Value = "Closed"
            cmd2.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "GMAIL SYNC"
            cmd2.Parameters.Add(New SqlParameter("@Source", SqlDbType.VarChar)).Value = "GMAIL"
            cmd2.Parameters.Add(New SqlParameter("@GoogleMailID", SqlDbType.VarChar)).Value = mID
            cmd2.Parameters.Add(New SqlParameter("@SendReceive", SqlDbType.VarChar)).Value = SendReceive
            If (mID <> "") And (mTo <> "") And (mFrom <> "") Then
                ' The NOT IN test drops every contract once any GMAIL-sourced contact already
                ' holds this message ID. The subquery excludes NULL IDs, so NOT IN cannot evaluate
                ' to unknown and hide all rows.
                strSQL = "SELECT ServiceContract.ID FROM ClientStaff LEFT JOIN ServiceContract ON ClientStaff.ContractID=ServiceContract.ID" &
                    " WHERE TRIM(ClientStaff.Email)=TRIM(@EmailList) AND LEN(ClientStaff.Email)>3" &
                    " AND ClientStaff.CategoryID<>@ClientStaffOBDAVIOCategoryID AND ServiceContract.Status='Active'" &
                    " AND NOT @GoogleID IN (SELECT GoogleMailID FROM CustomerContact WHERE NOT GoogleMailID IS NULL AND ISNULL(Source,'')='GMAIL')" &
                    " AND ISNULL(ServiceContract.ID,0)>0" &
                    " ORDER BY ServiceContract.ID"
                ' For SEND the caller passes one extracted recipient in mTo, and for RECEIVE one
                ' extracted sender in mFrom. The other argument is the raw header, so only the
                ' extracted address is used for matching.
                If SendReceive = "SEND" Then
                    cmd1.Parameters.Add(New SqlParameter("@EmailList", SqlDbType.VarChar)).Value = mTo
                Else
                    cmd1.Parameters.Add(New SqlParameter("@EmailList", SqlDbType.VarChar)).Value = mFrom
                End If
                ' Staff in category 5 are left out of the match.
                cmd1.Parameters.Add(New SqlParameter("@ClientStaffOBDAVIOCategoryID", SqlDbType.BigInt)).Value = 5
                cmd1.Parameters.Add(New SqlParameter("@GoogleID", SqlDbType.VarChar)).Value = mID
                cmd1.CommandText = strSQL
                ' The reader stays open on the first connection while cmd2 works on the second,
                ' which is why two connections are opened.
                dr = cmd1.ExecuteReader()
                While dr.Read
                    strSQL2 = "SELECT COUNT(ID) FROM CustomerContact WHERE ISNULL(GoogleMailID,'')=@GoogleMailID AND ContractID=@ContractID"
                    cmd2.Parameters("@ContractID").Value = dr("ID")
                    cmd2.CommandText = strSQL2
                    ' This is a second check per contract: the insert is skipped when this
                    ' contract already has a contact with the message ID.
                    If CDbl(cmd2.ExecuteScalar()) = 0 Then
                        strSQL1 = "INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, TravelTime, ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate, Source, GoogleMailID, SendReceive)"
                        ' SELECT @@IDENTITY returns the identity value created by the insert as
                        ' the scalar result.
                        strSQL1 &= " VALUES (@ContractID, @EmployeeID, @StartTime, @EndTime, @TravelTime, @ContactTypeID, @ShortDescription, @Description, @Location, @Status, @EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @Source, @GoogleMailID, @SendReceive);SELECT @@IDENTITY;"
                        cmd2.Parameters("@ContractID").Value = dr("ID")
                        cmd2.CommandText = strSQL1
                        NewID = cmd2.ExecuteScalar()
                        count += 1
                    End If
                End While
                dr.Close()

            End If
        Catch ex As Exception
        Finally
            connection.Close()
            connection2.Close()
        End Try
        Return count

    End Function

    ''' <summary>
    ''' Follows the same steps as CreateClientContact, but matches ProspectStaff against active
    ''' prospects and writes ProspectContact rows keyed by ProspectID. The client and prospect paths
    ''' are independent, so one message can produce rows in both tables.
    ''' </summary>
    Private Function CreateProspectContact(mID As String, mFrom As String, mTo As String, mdate As Date, mSubject As String, mBody As String, SendReceive As String, EmpID As String) As Long
        Dim strSQL, strSQL1, strSQL2 As String
        Dim cmd1 As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim dr As SqlDataReader
        Dim connection As New SqlConnection(My.Settings.ConnectionString)
        Dim connection2 As New SqlConnection(My.Settings.ConnectionString)
        Dim NewID As Long
        Dim count As Long = 0

        Try
            connection.Open()
            connection2.Open()
            cmd1.Connection = connection
            cmd2.Connection = connection2
            cmd2.Parameters.Add(New SqlParameter("@ProspectID", SqlDbType.BigInt)).Value = 0
            cmd2.Parameters.Add(New SqlParameter("@EmployeeID", SqlDbType.BigInt)).Value = EmpID
            cmd2.Parameters.Add(New SqlParameter("@StartTime", SqlDbType.DateTime)).Value = mdate
            cmd2.Parameters.Add(New SqlParameter("@EndTime", SqlDbType.DateTime)).Value = mdate
            cmd2.Parameters.Add(New SqlParameter("@TravelTime", SqlDbType.Float)).Value = 0
            cmd2.Parameters.Add(New SqlParameter("@ContactTypeID", SqlDbType.BigInt)).Value = 4 'Work
            cmd2.Parameters.Add(New SqlParameter("@ShortDescription", SqlDbType.VarChar)).Value = mSubject
            cmd2.Parameters.Add(New SqlParameter("@Description", SqlDbType.VarChar)).Value = "From: " & mFrom & vbNewLine & "To: " & mTo & vbNewLine & mBody
            cmd2.Parameters.Add(New SqlParameter("@Location", SqlDbType.VarChar)).Value = ""
            cmd2.Parameters.Add(New SqlParameter("@Status", SqlDbType.VarChar)).Value = "Closed"
            cmd2.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "GMAIL SYNC"
            cmd2.Parameters.Add(New SqlParameter("@Source", SqlDbType.VarChar)).Value = "GMAIL"
            cmd2.Parameters.Add(New SqlParameter("@GoogleMailID", SqlDbType.VarChar)).Value = mID
            cmd2.Parameters.Add(New SqlParameter("@SendReceive", SqlDbType.VarChar)).Value = SendReceive
            If (mID <> "") And (mTo <> "") And (mFrom <> "") Then
                ' Uses the same NULL-filtered NOT IN check, here against ProspectContact.
                strSQL = "SELECT Prospect.ID FROM ProspectStaff LEFT JOIN Prospect ON ProspectStaff.ProspectID=Prospect.ID" &
                    " WHERE TRIM(ProspectStaff.Email)=TRIM(@EmailList) AND LEN(ProspectStaff.Email)>3" &
                    " AND ProspectStaff.CategoryID<>@ClientStaffOBDAVIOCategoryID AND Prospect.Status='Active'" &
                    " AND NOT @GoogleID IN (SELECT GoogleMailID FROM ProspectContact WHERE NOT GoogleMailID IS NULL AND ISNULL(Source,'')='GMAIL')" &
                    " AND ISNULL(Prospect.ID,0)>0" &
                    " ORDER BY Prospect.ID"
                If SendReceive = "SEND" Then
                    cmd1.Parameters.Add(New SqlParameter("@EmailList", SqlDbType.VarChar)).Value = mTo
                Else
                    cmd1.Parameters.Add(New SqlParameter("@EmailList", SqlDbType.VarChar)).Value = mFrom
                End If
                ' The parameter name is shared with the client query, and the same category 5 is
                ' excluded for prospect staff.
                cmd1.Parameters.Add(New SqlParameter("@ClientStaffOBDAVIOCategoryID", SqlDbType.BigInt)).Value = 5
                cmd1.Parameters.Add(New SqlParameter("@GoogleID", SqlDbType.VarChar)).Value = mID
                cmd1.CommandText = strSQL
                dr = cmd1.ExecuteReader()
                While dr.Read
                    strSQL2 = "SELECT COUNT(ID) FROM ProspectContact WHERE ISNULL(GoogleMailID,'')=@GoogleMailID AND ProspectID=@ProspectID"
                    cmd2.Parameters("@ProspectID").Value = dr("ID")
                    cmd2.CommandText = strSQL2
                    If CDbl(cmd2.ExecuteScalar()) = 0 Then
                        strSQL1 = "INSERT INTO ProspectContact (ProspectID, EmployeeID, StartTime, EndTime, TravelTime, ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate, Source, GoogleMailID, SendReceive)"
                        strSQL1 &= " VALUES (@ProspectID, @EmployeeID, @StartTime, @EndTime, @TravelTime, @ContactTypeID, @ShortDescription, @Description, @Location, @Status, @EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @Source, @GoogleMailID, @SendReceive);SELECT @@IDENTITY;"
                        cmd2.Parameters("@ProspectID").Value = dr("ID")
                        cmd2.CommandText = strSQL1
                        NewID = cmd2.ExecuteScalar()
                        count += 1
                    End If
                End While
                dr.Close()

            End If
        Catch ex As Exception
        Finally
            connection.Close()
            connection2.Close()
        End Try
        Return count

    End Function

    ''' <summary>
    ''' Gmail returns body data in the URL-safe Base64 alphabet. Swapping '-' for '+' and '_' for
    ''' '/' converts it to the standard alphabet that Convert.FromBase64String accepts; for example,
    ''' "ab-_" becomes "ab+/". The bytes are read as UTF-8 whatever charset the part declares, and
    ''' invalid input throws, which the per-message Catch logs.
    ''' </summary>
    Private Function DecodeBase64String(ByRef s As String) As String
        Dim decodstr As String = s.Replace("-", "+")
        decodstr = decodstr.Replace("_", "/")
        Dim decByte() As Byte = Convert.FromBase64String(decodstr)
        Return Encoding.UTF8.GetString(decByte)
    End Function

    ''' <summary>
    ''' Walks the MIME tree depth-first and appends to curr the decoded data of every leaf part that
    ''' carries inline data, in tree order, so plain-text and HTML alternatives both end up in the
    ''' result. Nested parts recurse with the text built so far, and a Nothing list returns curr
    ''' unchanged.
    ''' </summary>
    Private Function GetNestedBodyParts(ByVal part As IList(Of MessagePart), ByVal curr As String) As String
        Dim body As String = curr
        If (part Is Nothing) Then
            Return body
        Else
            For Each parts As MessagePart In part
                If (parts.Parts Is Nothing) Then
                    If (parts.Body IsNot Nothing AndAlso parts.Body.Data IsNot Nothing) Then
                        Dim ts As String = DecodeBase64String(parts.Body.Data)
                        body = body &
                        ts
                    End If
                Else
                    body = GetNestedBodyParts(parts.Parts, body)
                End If
            Next

            Return body
        End If

    End Function

    ''' <summary>
    ''' Stamps the employee's last calendar sync with the database clock. An empty ID is ignored,
    ''' and errors are swallowed so that Run continues.
    ''' </summary>
    Private Sub UpdateLastSyncCalendar(EmployeeID As String)
        Dim cmd As New SqlCommand
        Dim strSQL As String
        Dim connection As New SqlConnection(My.Settings.ConnectionString)

        Try
            If EmployeeID <> "" Then
                connection.Open()
                cmd.Connection = connection
                strSQL = "UPDATE Employee Set GoogleAPILastCalendarSync=GETDATE() WHERE ID=@UserID"
                cmd.Parameters.Add(New SqlParameter("@UserID", SqlDbType.BigInt)).Value = EmployeeID
                cmd.CommandText = strSQL
                cmd.ExecuteScalar()
            End If
        Catch ex As Exception
        Finally
            connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like UpdateLastSyncCalendar, but sets the e-mail sync stamp.
    ''' </summary>
    Private Sub UpdateLastSyncEmail(EmployeeID As String)
        Dim cmd As New SqlCommand
        Dim strSQL As String
        Dim connection As New SqlConnection(My.Settings.ConnectionString)

        Try
            If EmployeeID <> "" Then
                connection.Open()
                cmd.Connection = connection
                strSQL = "UPDATE Employee Set GoogleAPILastEmailSync=GETDATE() WHERE ID=@UserID"
                cmd.Parameters.Add(New SqlParameter("@UserID", SqlDbType.BigInt)).Value = EmployeeID
                cmd.CommandText = strSQL
                cmd.ExecuteScalar()
            End If
        Catch ex As Exception
        Finally
            connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes an ERROR row with the exception text on its own connection, so it still works when
    ''' the caller's connection is the one that failed. Errors raised while logging are swallowed,
    ''' so they never escape into a caller's Catch.
    ''' </summary>
    Private Sub LogSyncError(ErrorText As String)
        Try
            Using Conn As New SqlConnection(My.Settings.ConnectionString)
                Conn.Open()
                Using cmd As New SqlCommand("INSERT INTO GoogleAPISyncLog (LogDate,Result,ErrorText) VALUES (GETDATE(),@Result,@ErrorText)", Conn)
                    cmd.Parameters.Add(New SqlParameter("@Result", SqlDbType.VarChar)).Value = "ERROR"
                    cmd.Parameters.Add(New SqlParameter("@ErrorText", SqlDbType.VarChar)).Value = ErrorText
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch
        End Try
    End Sub

End Class
