' Builds the list of scheduled jobs, runs the ones that are due, and records each outcome to a
' text log file and to handlers of LogEntryAdded. Until Initialize runs, Services is empty and
' RunAllScheduled does nothing. Each call to RunAllScheduled checks every item and runs the due
' ones in list order through RunItem. RunItem turns any exception into a queued email, an ErrorLog
' row and log lines, so the exception does not escape. Shutdown passes through to each item's
' service.
Option Strict On

Imports System.IO
Imports System.Data.SqlClient

Class Engine
    Public Event LogEntryAdded(text As String)

    Public Property Services As New List(Of ScheduledItem)

    Dim StartTime As DateTime = Nothing

    ''' <summary>
    ''' Only the exact string "YES" selects the single Google API job; any other value, including
    ''' Nothing, registers the full list instead. Failures here are logged and then rethrown so the
    ''' caller sees that startup failed.
    ''' </summary>
    Public Sub Initialize(GoogleAPISync As String)
        Try
            If GoogleAPISync = "YES" Then
                Services.Add(New ScheduledItem("GoogleAPISync", New GoogleAPISync()))
            Else
                Services.Add(New ScheduledItem("SuperVisionCleanFtp", New SuperVisionCleanFtp()))
                Services.Add(New ScheduledItem("SuperVisionSyncFtpFrom", New SuperVisionSyncFtpFrom()))
                Services.Add(New ScheduledItem("SuperVisionSyncMvrsTo", New SuperVisionSyncMvrsTo()))
                Services.Add(New ScheduledItem("SuperVisionSyncRosterTo", New SuperVisionSyncRosterTo()))
                Services.Add(New ScheduledItem("TorvevikGetMvrs", New EnvocGetMvrs()))
                Services.Add(New ScheduledItem("TorvevikUpdateDrivers", New EnvocUpdateDrivers()))
                Services.Add(New ScheduledItem("EmailMvrNotification", New EmailMvrNotification()))
                Services.Add(New ScheduledItem("EmailMvrReport", New EmailMvrReport()))
                Services.Add(New ScheduledItem("AttachMvrToDriver", New AttachMvrToDriver()))
                Services.Add(New ScheduledItem("AttachMvrToDriverPreEmp", New AttachMvrToDriverPreEmp()))
                Services.Add(New ScheduledItem("BillReceivedMVRs", New BillReceivedMVRs()))
                Services.Add(New ScheduledItem("SendAllEmails", New SendAllEmails()))
                Services.Add(New ScheduledItem("SPH_Send", New SendSPH()))
                Services.Add(New ScheduledItem("Delete_Report_Builder_Reports", New DeleteReportBuilderReports()))
                Services.Add(New ScheduledItem("VehicleMaintenanceEmails", New SendVehicleMaintenanceEmails()))
                Services.Add(New ScheduledItem("CreateAutoIssues", New CreateAutoIssues()))
            End If

            ' Runs after every item is added, so if one service's Initialize throws, the services
            ' after it are never initialized.
            For Each Service In Services
                Service.Initialize()
            Next
            Log("Startup successful.")
        Catch ex As Exception
            Log("Error: " & ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Items run one after another in the order they were added, so a slow item delays the checks
    ''' for the items after it.
    ''' </summary>
    Public Sub RunAllScheduled()
        For Each service In Services
            If service.IsTimeToRun Then
                RunItem(service)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Catching here keeps one failing job from stopping RunAllScheduled from reaching the rest.
    ''' ScheduledItem.Run has already updated its error state before the exception arrives.
    ''' </summary>
    Public Sub RunItem(service As ScheduledItem)
        Log("Starting " & service.Name)
        Try
            Log(service.Run())
            Log("Finished " & service.Name)
        Catch ex As Exception
            LogException(service, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only the first item with a matching name and ignores its schedule; an unknown name does
    ''' nothing.
    ''' </summary>
    Public Sub RunItem(serviceName As String)
        For Each service In Services
            If service.Name = serviceName Then
                RunItem(service)
                Return
            End If
        Next
    End Sub

    Public Sub Shutdown()
        For Each Service In Services
            Service.Shutdown()
        Next
    End Sub

    ''' <summary>
    ''' Each call opens the file, appends one line and closes it, then raises the event with the
    ''' same timestamped text.
    ''' </summary>
    Private Sub Log(text As String)
        Dim lt As String = Now.ToString("yyyy-MM-ddTHH:mm:ss")
        Dim entry As String = lt & ": " & text

        Using w As StreamWriter = File.AppendText("log_" & StartTime.ToString("yyyyMMddHHmmss") & ".txt")
            w.WriteLine(entry)
        End Using
        RaiseEvent LogEntryAdded(entry)
    End Sub

    Private Sub LogException(service As ScheduledItem, ex As Exception)
        ' Computed after ScheduledItem.Run has raised ErrorCount, so it includes the backoff; on a
        ' first failure the next time is now plus 30 minutes, giving 30.
        Dim RetryMins As Integer = CInt((service.GetNextSyncTime - Now()).TotalMinutes)
        Try
            Using con As New SqlConnection(My.Settings.ConnectionString)
                con.Open()
                Dim com As New SqlCommand("", con)

                ' Selecting from Company queues one email per row of that table, with its sender
                ' column as the sender; EmailSent 0 leaves the email for later sending.
                com.CommandText = "INSERT INTO AutomationServer_EmailsSent (EmailFrom,EmailFromName,EmailTo,EmailSubject,EmailBody,EmailSent)
                SELECT AutomationServerEmailUser,AutomationServerEmailUser,@emailTo,@emailSubject,@emailBody,0
                FROM Company"
                com.Parameters.AddWithValue("emailTo", String.Format("{0}", My.Settings.ClientEmail))
                com.Parameters.AddWithValue("emailSubject", "AutoSync Module Fatal Error")
                ' The body is cut to its first 2500 characters, so a long stack trace is
                ' truncated.
                com.Parameters.AddWithValue("emailBody", Left(String.Format("A fatal error occurred in module {1}. Trying again in {2} minutes.{0}{0}Error was: {3}{0}{0}Stack trace is:{0}{4}{0}",
                             vbNewLine, service.Name, RetryMins, ex.Message, ex.StackTrace), 2500))
                com.ExecuteNonQuery()

                ' The same command is reused, so the earlier parameters stay attached and only
                ' @message is added.
                com.CommandText = "INSERT INTO ErrorLog (dateLogged,source,message) VALUES (GETDATE(),'AutoSync',@message)"
                com.Parameters.AddWithValue("message", ex.ToString())
                com.ExecuteNonQuery()
            End Using
        Catch innerEx As Exception
            ' Don't want the email to crash anything.
        Finally
            ' The Finally block logs the original error and the retry time whether or not the
            ' database writes succeeded.
            Log("Error: " & ex.Message)
            Log("Trying again in " & CStr(RetryMins) & " minutes.")
        End Try
    End Sub

End Class
