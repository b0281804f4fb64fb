' Runs a timed, two-way sync between the local SQL Server database and SuperVision. On load it
' reads credentials, delays and the last synced file time from the Company table, sets three timer
' intervals, tests the SuperVision connection, and starts the timers only if that test passes.
' Each timer tick checks an _IsTimeTo... gate, then stops its timer while the work runs and
' restarts it afterwards; the buttons run the same work directly, without the gates. Each sync
' path counts its own consecutive failures, which stretch the wait before the next try by (n+1)^2,
' and at three failures the timer stops firing that path. Messages go to the on-screen log and a
' per-run log file, and fatal errors also queue an email row in the database.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json
Imports SuperVision

Public Class Form1
    ''' <summary>
    ''' Fixed when the form is created, so every _Log call during one run appends to the same file.
    ''' </summary>
    Private _StartTime As DateTime = Now
    Private _AccountNumber As String
    Private _Host As String
    Private _Username As String
    Private _Password As String
    ''' <summary>
    ''' Starts at Now, so the first sync from cannot run until at least the shorter of the two
    ''' sync-from delays has passed since launch.
    ''' </summary>
    Private _SyncFromLastTime As Date = Now
    ''' <summary>
    ''' Newest SuperVision file date already handled; it is passed to GetUpdates and saved back to
    ''' Company.SuperVisionSyncFromTime after each successful pull.
    ''' </summary>
    Private _SyncFromLastFileTime As Date
    ''' <summary>
    ''' Both delays are in milliseconds: the default delay triggers a pull unconditionally, and the
    ''' MVR delay triggers an earlier pull only while MVR requests await reports.
    ''' </summary>
    Private _SyncFromDefaultDelay As Integer
    Private _SyncFromMvrDelay As Integer
    Private _SyncRosterToTime As Date
    ''' <summary>
    ''' Never loaded from the database, so it starts at Date's default value and the first MVR time
    ''' check passes immediately.
    ''' </summary>
    Private _SyncMVRsToTime As Date
    Private _SyncToDefaultDelay As Integer
    Private _SyncToMvrDelay As Integer
    Private _SyncCleanDelay As Integer
    Private _SyncCleanDays As Integer
    ''' <summary>
    ''' Consecutive-failure counters, one per sync path: each resets to 0 on success, squares the
    ''' wait via (count+1)^2, and disables its path at 3.
    ''' </summary>
    Private _RepeatingSyncRosterToFatalErrorCount As Integer = 0
    Private _RepeatingSyncMvrToFatalErrorCount As Integer = 0
    Private _RepeatingSyncFromFatalErrorCount As Integer = 0

    '=============
    ' boilerplate
    '=============
    Private Sub Form1_Load() Handles Me.Load
        _Log("Starting up. Loading settings. Testing connections.")

        ' load settings (including SuperVision credentials)
        '---------------------------------------------------
        Using conn = New SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            ' Columns are read below by ordinal position, so reordering this SELECT list breaks
            ' the casts that follow.
            Dim cmd = New SqlCommand("SELECT TOP 1
                    SupervisionAccountNumber, SuperVisionHost, SuperVisionUsername, SuperVisionPassword,
                    SuperVisionSyncFromTime, SuperVisionSyncFromDelay, SuperVisionSyncMvrFromDelay,
                    SuperVisionSyncToTime, SuperVisionSyncToDelay, SuperVisionSyncMvrToDelay,
                    SuperVisionSyncCleanDelay, SuperVisionSyncCleanDays
                FROM Company", conn)
            Dim rdr = cmd.ExecuteReader()
            If rdr.Read Then
                _AccountNumber = CStr(rdr(0))
                _Host = CStr(rdr(1))
                _Username = CStr(rdr(2))
                _Password = CStr(rdr(3))
                _SyncFromLastFileTime = CDate(rdr(4))
                _SyncFromDefaultDelay = CInt(rdr(5))
                _SyncFromMvrDelay = CInt(rdr(6))
                _SyncRosterToTime = CDate(rdr(7))
                _SyncToDefaultDelay = CInt(rdr(8))
                _SyncToMvrDelay = CInt(rdr(9))
                _SyncCleanDelay = CInt(rdr(10))
                _SyncCleanDays = CInt(rdr(11))

                clkSyncClean.Interval = _SyncCleanDelay
                ' The timer ticks at the shorter delay so both windows can be checked; for
                ' example, a 600000 default and a 60000 MVR delay give a tick every 60000 ms, and
                ' _IsTimeToSyncFrom decides what happens on each tick.
                clkSyncFrom.Interval = Math.Min(_SyncFromDefaultDelay, _SyncFromMvrDelay)
                clkSyncTo.Interval = Math.Min(_SyncToDefaultDelay, _SyncToMvrDelay)
            Else
                ' No Company row means no settings, so the form closes before any timer is
                ' started.
                _Log("Error connecting to database.")
                Close()
                Exit Sub
            End If
        End Using

        ' test connections
        '-----------------
        Dim connTestResult = New ConnectionTest(_Host, _Username, _Password).TestConnection()

        ' Timers start only after a passing connection test; a failure closes the form with all
        ' three timers still stopped.
        If Not connTestResult Then
            _Log("SuperVision connection failed")
            Close()
        Else
            clkSyncClean.Start()
            clkSyncTo.Start()
            clkSyncFrom.Start()
            _Log("Startup successful.")
        End If
    End Sub

    Private Sub Form1_Closing() Handles Me.Closing
        _Log("Shutting down")
    End Sub

    Private Sub btnExit_Click() Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnClean_Click() Handles btnClean.Click
        ' Stopping before the work and starting again afterwards keeps ticks from firing during a
        ' long run, and the interval counts from when the work ends.
        clkSyncClean.Stop()
        _SyncClean()
        clkSyncClean.Start()
    End Sub

    Private Sub btnSyncFrom_Click() Handles btnSyncFrom.Click
        clkSyncFrom.Stop()
        _SyncFrom()
        clkSyncFrom.Start()
    End Sub

    ''' <summary>
    ''' Manual sync-to skips both time gates and the failure counters, so it also runs a path that
    ''' has been turned off; a success there resets that path's counter.
    ''' </summary>
    Private Sub btnSyncTo_Click() Handles btnSyncTo.Click
        clkSyncTo.Stop()
        _SyncRosterTo()
        _SyncMvrsTo()
        clkSyncTo.Start()
    End Sub

    ''' <summary>
    ''' Cleaning has no gate and no failure counter, so it runs on every tick of its interval.
    ''' </summary>
    Private Sub clkClean_Tick() Handles clkSyncClean.Tick
        clkSyncClean.Stop()
        _SyncClean()
        clkSyncClean.Start()
    End Sub

    Private Sub clkSyncFrom_Tick() Handles clkSyncFrom.Tick
        If _IsTimeToSyncFrom() Then
            clkSyncFrom.Stop()
            _SyncFrom()
            clkSyncFrom.Start()
        End If
    End Sub

    Private Sub clkSyncTo_Tick() Handles clkSyncTo.Tick
        ' Both gates are evaluated before either sync runs; the MVR gate may also query the
        ' database.
        Dim goRosterSyncTo = _IsTimeToSyncRosterTo()
        Dim goMvrSyncTo = _IsTimeToSyncMVRsTo()
        If goRosterSyncTo Or goMvrSyncTo Then
            clkSyncTo.Stop()
            If goRosterSyncTo Then _SyncRosterTo()
            If goMvrSyncTo Then _SyncMvrsTo()
            clkSyncTo.Start()
        End If
    End Sub

    Private Sub _Log(ByVal message As String)
        Dim timestamp = Now.ToString("yyyy-MM-ddTHH:mm:ss")
        Dim logLine = timestamp & ": " & message
        txtLog.AppendText(logLine & vbNewLine)

        ' The file name comes from the start time, and the relative path resolves against the
        ' process's current directory; the file is opened and closed on each call.
        Using sw As StreamWriter = File.AppendText("log_" & _StartTime.ToString("yyyyMMddHHmmss") & ".txt")
            sw.WriteLine(logLine)
        End Using
    End Sub

    Private Sub _LogFatalError(ByVal message As String, ByVal ex As Exception)
        ' The on-screen and file log get only the short message; the error text and stack trace
        ' are appended for the email body alone.
        _Log(message)
        message += String.Format("{0}{0}Error was: {1}{0}{0}Stack Trace is:{2}", vbNewLine, ex.Message, ex.StackTrace)

        Try
            Using conn = New SqlConnection(My.Settings.ConnectionString)
                conn.Open()
                ' INSERT ... SELECT FROM Company adds one email row per Company row, with
                ' AutomationServerEmailUser as sender and EmailSent set to 0.
                Dim cmd = New SqlCommand("INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, AttachmentName, AttachmentData, AttachmentLength)
                    SELECT AutomationServerEmailUser, AutomationServerEmailUser, @emailTo, @emailSubject, @emailBody, 0, NULL, NULL, NULL
                    FROM Company", conn)
                cmd.Parameters.AddRange(New SqlParameter() {
                                    New SqlParameter("emailTo", $"{My.Settings.ClientEmail}"),
                                    New SqlParameter("emailSubject", "SuperVision AutoServ Fatal Error"),
                                    New SqlParameter("emailBody", message)
                                    })
                ' A failure while queueing the email is caught and discarded, so logging a fatal
                ' error does not throw back into the sync code.
                cmd.ExecuteNonQuery()
            End Using
        Catch ex2 As Exception
        End Try
    End Sub

    '================
    ' automated sync
    '================

    Private Sub _SyncClean()
        _Log("Starting clean of old SuperVision files.")

        Try
            ' The cutoff is now minus _SyncCleanDays days; for example, 30 gives the moment 30
            ' days before this call.
            Dim cutoffDateTime = Now.AddDays(-1 * _SyncCleanDays)
            Dim syncClean = New SyncClean(_Host, _Username, _Password)
            Dim result = syncClean.Clean(cutoffDateTime)
            _Log(String.Format("Clean of old SuperVision files complete. {0} deleted. {1} skipped.", result.deleted, result.skipped))
        Catch ex As Exception
            ' Clean failures touch no counter, so cleaning keeps running on every tick.
            _LogFatalError("Error while cleaning old SuperVision files.", ex)
        End Try
    End Sub

    Private Sub _SyncFrom()
        _Log("Starting sync from SuperVision.")
        ' Stamped before the work begins, so both the next gate check and the failure backoff
        ' measure from the start of this attempt.
        _SyncFromLastTime = Now

        Try
            ' get updates and handle them
            '----------------------------
            Dim syncFrom = New SyncFrom(_Host, _Username, _Password)
            syncFrom.GetUpdates(_SyncFromLastFileTime)

            ' The early exit happens only when the newest date is strictly older than the stored
            ' time; an equal date still processes files. This path leaves the failure counter and
            ' stored time unchanged.
            If syncFrom.LatestFileDate < _SyncFromLastFileTime Then
                _Log("Sync from SuperVision complete. No data to retrieve.")
                Exit Sub
            End If

            Dim importRejectsCount = 0
            Dim mvrReportsCount = 0
            Dim pointersCount = 0
            Dim unprocessedCount = 0

            ' One connection serves all files, and each file gets its own transaction, so a
            ' failing file is rolled back alone and recorded in ErrorFiles while the loop goes on.
            Using conn = New SqlConnection(My.Settings.ConnectionString)
                conn.Open()

                For Each importRejectFile In syncFrom.ImportRejects
                    importRejectsCount += 1

                    Try
                        Using transaction As SqlTransaction = conn.BeginTransaction
                            SyncFromHelpers.HandleImportRejects(importRejectFile, conn, transaction)
                            transaction.Commit()
                        End Using
                    Catch ex2 As Exception
                        ' Leaving the Using block without Commit disposes the transaction, which
                        ' rolls back that file's writes.
                        syncFrom.ErrorFiles.Add(New ErrorFile(importRejectFile, ex2))
                    End Try
                Next

                For Each mvrReportFile In syncFrom.MvrReports
                    mvrReportsCount += 1

                    Try
                        Using transaction As SqlTransaction = conn.BeginTransaction
                            SyncFromHelpers.HandleMvrReport(mvrReportFile, conn, transaction)
                            transaction.Commit()
                        End Using
                    Catch ex2 As Exception
                        syncFrom.ErrorFiles.Add(New ErrorFile(mvrReportFile, ex2))
                    End Try
                Next

                For Each pointerFile In syncFrom.Pointers
                    pointersCount += 1

                    Try
                        Using transaction As SqlTransaction = conn.BeginTransaction
                            SyncFromHelpers.HandlePointer(pointerFile, conn, transaction)
                            transaction.Commit()
                        End Using
                    Catch ex2 As Exception
                        syncFrom.ErrorFiles.Add(New ErrorFile(pointerFile, ex2))
                    End Try
                Next

                For Each unprocessedFile In syncFrom.Unprocessed
                    unprocessedCount += 1

                    Try
                        Using transaction As SqlTransaction = conn.BeginTransaction
                            SyncFromHelpers.HandleUnprocessed(unprocessedFile, conn, transaction)
                            transaction.Commit()
                        End Using
                    Catch ex2 As Exception
                        syncFrom.ErrorFiles.Add(New ErrorFile(unprocessedFile, ex2))
                    End Try
                Next

                ' Runs after the four loops, so it also sees files that failed above; it has no
                ' inner Try, so a failure here goes to the outer Catch, counts as fatal, and skips
                ' the stored-time update.
                For Each errorFile In syncFrom.ErrorFiles
                    Using transaction As SqlTransaction = conn.BeginTransaction
                        SyncFromHelpers.HandleErrorFile(errorFile, conn, transaction)
                        transaction.Commit()
                    End Using
                Next

                ' update SyncFromTime in database
                '---------------------------------
                Dim cmd = New SqlCommand("UPDATE Company SET SuperVisionSyncFromTime=@timestamp", conn)
                cmd.Parameters.AddWithValue("timestamp", syncFrom.LatestFileDate)
                cmd.ExecuteNonQuery()
            End Using

            ' The in-memory time advances only after the database update succeeds, so memory and
            ' database stay in step.
            _SyncFromLastFileTime = syncFrom.LatestFileDate
            _RepeatingSyncFromFatalErrorCount = 0
            _Log("Sync from SuperVision complete. " & importRejectsCount & " import rejects. " & mvrReportsCount & " mvr reports. " & pointersCount & " pointers. " & unprocessedCount & " unprocessed. " & syncFrom.ErrorFiles.Count & " errors.")
        Catch ex As Exception
            _RepeatingSyncFromFatalErrorCount += 1
            If _RepeatingSyncFromFatalErrorCount >= 3 Then
                _LogFatalError("A fatal error occurred while syncing from SuperVision three times in a row. SuperVision 'sync from' has been turned off.", ex)
            Else
                ' Example: a 60000 ms MVR delay after the first failure gives 60000*4 = 240000 ms
                ' (4 minutes), and after the second gives 9 minutes. The actual retry still
                ' depends on _IsTimeToSyncFrom.
                Dim nextSyncFrom = _SyncFromLastTime.AddMilliseconds(_SyncFromMvrDelay * Math.Pow(_RepeatingSyncFromFatalErrorCount + 1, 2))
                Dim nextSyncDiff = (nextSyncFrom - _SyncFromLastTime).TotalMinutes
                _LogFatalError(String.Format("A fatal error occurred while syncing from SuperVision. Restarting 'sync from' in {0} minutes.", nextSyncDiff), ex)
            End If
        End Try
    End Sub

    Private Function _IsTimeToSyncFrom() As Boolean
        ' After three straight failures only a successful manual sync, or a restart, re-enables
        ' this path.
        If _RepeatingSyncFromFatalErrorCount >= 3 Then
            Return False
        End If

        ' The default window has passed, so the pull runs whether or not any MVR requests are
        ' pending.
        If _SyncFromLastTime.AddMilliseconds(_SyncFromDefaultDelay * Math.Pow(_RepeatingSyncFromFatalErrorCount + 1, 2)) < Now Then
            Return True
        End If

        ' Inside the default window, the pull runs early at the MVR delay only if some request has
        ' been sent but has no report yet.
        Dim nextSyncFrom = _SyncFromLastTime.AddMilliseconds(_SyncFromMvrDelay * Math.Pow(_RepeatingSyncFromFatalErrorCount + 1, 2))
        If nextSyncFrom >= Now Then
            Return False
        End If

        Using conn = New SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim cmd = New SqlCommand("SELECT COUNT(id) FROM SuperVision_MVRRequest
                WHERE (NOT dateSent IS NULL) AND (reportId IS NULL)", conn)
            ' ExecuteScalar returns Object, so this comparison relies on late binding.
            Return cmd.ExecuteScalar() > 0
        End Using
    End Function

    Private Sub _SyncRosterTo()
        Try
            _Log("Starting roster sync to SuperVision.")
            ' The work runs in a fixed order: build the roster, push it, email the skipped
            ' drivers, then record the sync time.
            Dim rosterSync = New RosterSyncTo(_AccountNumber, _Host, _Username, _Password)

            SyncToHelpers.BuildRoster(rosterSync)
            rosterSync.PushUpdates()
            SyncToHelpers.EmailSkipped(rosterSync.SkippedEntries)
            SyncToHelpers.UpdateSyncToTime()

            ' Set on success and on failure alike, so the gate always waits from the latest
            ' attempt.
            _SyncRosterToTime = Now
            _RepeatingSyncRosterToFatalErrorCount = 0
            _Log("Roster sync to SuperVision complete. " & rosterSync.RosterEntries.Count & " drivers in roster. " & rosterSync.SkippedEntries.Count & " drivers skipped.")
        Catch ex As Exception
            _SyncRosterToTime = Now
            _RepeatingSyncRosterToFatalErrorCount += 1
            If _RepeatingSyncRosterToFatalErrorCount >= 3 Then
                _LogFatalError("A fatal error occurred while syncing roster to SuperVision three times in a row. SuperVision 'roster sync to' has been turned off.", ex)
            Else
                ' Example: a 3600000 ms (1 hour) delay gives a 4-hour wait after the first failure
                ' and 9 hours after the second.
                Dim nextSyncTo = _SyncRosterToTime.AddMilliseconds(_SyncToDefaultDelay * Math.Pow(_RepeatingSyncRosterToFatalErrorCount + 1, 2))
                Dim nextSyncDiff = (nextSyncTo - _SyncRosterToTime).TotalMinutes
                _LogFatalError(String.Format("A fatal error occurred while syncing roster to SuperVision. Restarting 'roster sync to' in {0} minutes.", nextSyncDiff), ex)
            End If
        End Try
    End Sub

    Private Function _IsTimeToSyncRosterTo() As Boolean
        If _RepeatingSyncRosterToFatalErrorCount >= 3 Then
            Return False
        End If

        ' Only time and the failure count decide this gate; unlike sync from, there is no database
        ' check.
        Dim nextSyncTo = _SyncRosterToTime.AddMilliseconds(_SyncToDefaultDelay * Math.Pow(_RepeatingSyncRosterToFatalErrorCount + 1, 2))
        If nextSyncTo >= Now Then
            Return False
        End If

        Return True
    End Function

    Private Sub _SyncMvrsTo()
        Try
            _Log("Starting MVR sync to SuperVision.")
            Dim productRequests = SyncToHelpers.BuildMVRRequests()

            Dim errors As Integer = 0
            ' Requests are sent one at a time; an exception in any of them ends the loop and
            ' counts as a fatal failure for this path.
            For Each request In productRequests
                Dim response = request.Send()
                ' The response is stored before the error check, so failed requests are recorded
                ' as well.
                SyncToHelpers.UpdateMVRRequest(request, response)

                ' A missing error list counts as zero errors.
                If If(response.responseErrors?.Count, 0) > 0 Then
                    SyncToHelpers.EmailMVRError(request, response)
                    errors += 1
                End If
            Next

            _SyncMVRsToTime = Now
            _RepeatingSyncMvrToFatalErrorCount = 0
            ' The requested count is the total minus the errors; for example, 5 requests with 2
            ' errors logs 3 requested.
            _Log($"MVR sync to SuperVision complete. {productRequests.Count - errors} MVRs requested.  {errors} errors.")
        Catch ex As Exception
            _SyncMVRsToTime = Now
            _RepeatingSyncMvrToFatalErrorCount += 1
            If _RepeatingSyncMvrToFatalErrorCount >= 3 Then
                _LogFatalError("A fatal error occurred while syncing MVRs to SuperVision three times in a row. SuperVision 'MVR sync to' has been turned off.", ex)
            Else
                Dim nextSyncTo = _SyncMVRsToTime.AddMilliseconds(_SyncToMvrDelay * Math.Pow(_RepeatingSyncMvrToFatalErrorCount + 1, 2))
                Dim nextSyncDiff = (nextSyncTo - _SyncMVRsToTime).TotalMinutes
                _LogFatalError(String.Format("A fatal error occurred while syncing MVRs to SuperVision. Restarting 'MVR sync to' in {0} minutes.", nextSyncDiff), ex)
            End If
        End Try
    End Sub

    Private Function _IsTimeToSyncMVRsTo() As Boolean
        If _RepeatingSyncMvrToFatalErrorCount >= 3 Then
            Return False
        End If

        ' The time gate is checked first, so the database is queried only once the MVR delay has
        ' passed.
        Dim nextSyncTo = _SyncMVRsToTime.AddMilliseconds(_SyncToMvrDelay * Math.Pow(_RepeatingSyncMvrToFatalErrorCount + 1, 2))
        If nextSyncTo >= Now Then
            Return False
        End If

        Using conn = New SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            ' Pending work means MVR requests whose RequestStatus is still NULL.
            Dim cmd = New SqlCommand("SELECT COUNT(id) FROM SuperVision_MVRRequest WHERE RequestStatus IS NULL", conn)
            Return cmd.ExecuteScalar() > 0
        End Using
    End Function

End Class
