' Pulls the signed-in employee's visit times back from their Google primary calendar, then pushes
' new future visits to it. The OAuth token stored on the Employee row becomes a UserCredential on
' an authorization-code flow built from the program's Google client, and that credential drives a
' CalendarService. Both passes run the same visit query, differing only in the condition added
' after its trailing AND. Visits already linked to an event are read back first; then unlinked
' future visits are inserted and their event IDs written back, so the second pass never inserts
' what the first pass read. Any exception ends the sync with False.
Imports System.Configuration
Imports System.Data.SqlClient
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Auth.OAuth2.Flows
Imports Google.Apis.Auth.OAuth2.Responses
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Json
Imports Google.Apis.Services
Imports Logic

''' <summary>
''' The signed-in employee's Google calendar sync (GoogleCalendarSetup's Sync button; the automation server's Google API
''' sync does the same for every employee): visits moved in Google take Google's times, then the open future visits of
''' the employee's contracts that have no event yet go to the employee's primary calendar. The sign-in is the token
''' kept in Employee.GoogleAPICredentials; the Google client and sign-in server are the program's (OauthProvider), the
''' Calendar API is at appSettings GoogleCalendarApiUrl (default: the sign-in server, this machine's Google stand-in).
''' </summary>
Public Module GoogleCalendarFunctions

    Public Function SyncGoogleCalendar() As Boolean
        Try
            ' ISNULL makes a missing token read as an empty string, so an employee who never
            ' connected Google returns False here without calling Google. Rows(0) expects the
            ' current user's Employee row to exist; if it doesn't, the exception lands in the
            ' Catch and also yields False.
            Dim token = Conversion.ToString(_Table("SELECT ISNULL(GoogleAPICredentials,'') FROM Employee WHERE ID=@id", New SqlParameter("id", User.current.id)).Rows(0)(0))
            If token = "" Then Return False
            Dim google = OauthProvider.CreateGoogleSmtpProvider()
            Dim flow As New AuthorizationCodeFlow(New AuthorizationCodeFlow.Initializer(google.AuthUri, google.TokenUri) With {
                .ClientSecrets = New ClientSecrets With {.ClientId = google.ClientId, .ClientSecret = google.ClientSecret}})
            ' The user key "user" only labels the credential. The token JSON is the one kept in
            ' GoogleAPICredentials, and the flow supplies the client ID and secret the credential
            ' uses when it needs a new access token.
            Dim credential As New UserCredential(flow, "user", NewtonsoftJsonSerializer.Instance.Deserialize(Of TokenResponse)(token))
            ' When GoogleCalendarApiUrl is not set, the base URI is the root of the token
            ' endpoint's host: a TokenUri whose path is /token becomes the same scheme and host
            ' with the path /.
            Dim service As New CalendarService(New BaseClientService.Initializer With {.HttpClientInitializer = credential, .ApplicationName = "Google Calendar Sync",
                .BaseUri = If(ConfigurationManager.AppSettings("GoogleCalendarApiUrl"), New Uri(New Uri(google.TokenUri), "/").ToString())})

            ' The query ends in a dangling AND so each pass can append its own condition. It keeps
            ' only open visits on active contracts that this employee appears on as specialist in
            ' ContractLoad.
            Dim visits = "SELECT ServiceContract.ID ContractID, Customer.Name ClientName, CustomerContact.StartTime NextVisit, CustomerContact.EndTime, CustomerContact.ID AS ContactID," &
                " CustomerContact.ShortDescription, CustomerContact.Description, CustomerContact.Location, CustomerContact.GoogleCalendarID" &
                " FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID LEFT JOIN CustomerContact ON ServiceContract.ID=CustomerContact.ContractID" &
                " WHERE ServiceContract.Status='Active' AND ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@specialistID)" &
                " AND CustomerContact.Status='Open' AND "
            ' First pass: visits already linked to an event, each fetched from the primary
            ' calendar by its stored event ID.
            For Each row As DataRow In _Table(visits & "ISNULL(CustomerContact.GoogleCalendarID,'')<>''", New SqlParameter("specialistID", User.current.id)).Rows
                Dim googleEvent = service.Events.Get("primary", CStr(row("GoogleCalendarID"))).Execute()
                ' A visit is written only when its start or end differs, so unchanged visits are
                ' not stamped as edited by Google Calendar.
                If googleEvent.Start.DateTime <> row("NextVisit") OrElse googleEvent.End.DateTime <> row("EndTime") Then
                    _Table("UPDATE CustomerContact SET StartTime=@start, EndTime=@end, EditedDate=GETDATE(), EditedBy='Google Calendar' WHERE ID=@id",
                           New SqlParameter("start", googleEvent.Start.DateTime), New SqlParameter("end", googleEvent.End.DateTime), New SqlParameter("id", row("ContactID")))
                End If
            Next
            ' Second pass: visits with no event yet. StartTime > GETDATE() keeps past visits out
            ' of the calendar.
            For Each row As DataRow In _Table(visits & "CustomerContact.StartTime > GETDATE() AND ISNULL(CustomerContact.GoogleCalendarID,'')=''", New SqlParameter("specialistID", User.current.id)).Rows
                ' The title joins client, contract ID, location and short description, and the
                ' description ends with the visit's ID. Reminders are a single popup 60 minutes
                ' before, replacing the calendar's defaults.
                Dim created = service.Events.Insert(New [Event] With {
                    .Start = New EventDateTime With {.DateTime = CDate(row("NextVisit"))}, .End = New EventDateTime With {.DateTime = CDate(row("EndTime"))},
                    .Summary = row("ClientName") & " - " & row("ContractID") & " (" & row("Location") & ") - " & row("ShortDescription"),
                    .Description = row("Description") & " (ID:" & row("ContactID") & ")", .Reminders = New [Event].RemindersData With {.UseDefault = False,
                    .Overrides = New List(Of EventReminder) From {New EventReminder With {.Method = "popup", .Minutes = 60}}}}, "primary").Execute()
                ' Storing the new event ID links the visit, so the next sync handles it in the
                ' first pass instead of inserting it again.
                _Table("UPDATE CustomerContact SET GoogleCalendarID=@googleId WHERE ID=@id", New SqlParameter("googleId", created.Id), New SqlParameter("id", row("ContactID")))
            Next
            Return True
        Catch ex As Exception
            ' A failure from the token, Google or the database is reported only as False. Updates
            ' written before the failure stay written, since each statement runs on its own
            ' connection.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs both queries and updates. Fill opens and closes the connection itself, and a statement
    ''' with no result set returns an empty table.
    ''' </summary>
    Private Function _Table(sql As String, ParamArray parameters As SqlParameter()) As DataTable
        Dim table As New DataTable
        Using cn As New SqlConnection(Database.ConnectionString), adapter As New SqlDataAdapter(sql, cn)
            adapter.SelectCommand.Parameters.AddRange(parameters)
            adapter.Fill(table)
        End Using
        Return table
    End Function
End Module
