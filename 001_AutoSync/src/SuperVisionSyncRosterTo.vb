' Builds the full SuperVision roster of qualifying drivers and hands it to RosterSyncTo for
' upload. Initialize reads the account number, FTP settings and delay from Company. Run fills the
' sync's RosterEntries through BuildRoster, calls PushUpdates, emails any SkippedEntries, and only
' then stamps SuperVisionSyncToTime. An exception anywhere in that sequence becomes a failure
' message, and the sync time is left unchanged.
Imports System.Data.SqlClient
Imports System.Text
Imports SuperVision

Public Class SuperVisionSyncRosterTo : Inherits ServiceBase

    Dim SyncDelay As Integer
    Dim AccountNumber As String
    Dim FtpHost As String
    Dim FtpUsername As String
    Dim FtpPassword As String

    'Called when the window service is started.
    'Use this for read settings from DB.
    Public Overrides Sub Initialize()
        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()

            Dim cmdCompany = New SqlCommand("SELECT TOP 1 SupervisionAccountNumber,SuperVisionSyncToDelay,SuperVisionSyncToTime,
                    SuperVisionHost,SuperVisionUsername,SuperVisionPassword
                FROM Company", conn)

            Dim rd = cmdCompany.ExecuteReader()
            rd.Read()
            ' Milliseconds to seconds, rounded to Integer: 60000 becomes 60.
            SyncDelay = rd("SuperVisionSyncToDelay") / 1000
            AccountNumber = rd("SupervisionAccountNumber")

            ' ftp info
            FtpHost = rd("SuperVisionHost")
            FtpUsername = rd("SuperVisionUsername")
            FtpPassword = rd("SuperVisionPassword")
        End Using
    End Sub

    Public Overrides Function GetSyncDelay() As Integer
        ' Unlike the MVR sync, this delay does not depend on pending work.
        Return SyncDelay
    End Function

    Public Overrides Function Run() As String
        ' BuildRoster, PushUpdates and EmailSkipped share this object, which carries the account
        ' and FTP settings read in Initialize.
        Dim sync As New RosterSyncTo(AccountNumber, FtpHost, FtpUsername, FtpPassword)

        Try

            ' Format entries to send to FTP
            ' builds the Roster from the driver table
            BuildRoster(sync)

            ' pushes updates to server
            sync.PushUpdates()

            'emails us when we skip drivers
            EmailSkipped(sync.SkippedEntries)

            UpdateSyncToTime()

            ' let us know we succeeded and who failed
            Return "Roster sync to SuperVision complete. " & sync.RosterEntries.Count & " drivers in roster. " & sync.SkippedEntries.Count & " drivers skipped."
        Catch ex As Exception
            ' send error and let us know we failed
            Return "Roster sync to SuperVision Failed. " & ex.ToString()
        End Try

    End Function

    Public Sub BuildRoster(rosterSync As RosterSyncTo)
        ' Find all drivers to be added/updated in SyncTable
        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)

            conn.Open()
            ' A driver qualifies when the contract is Active with the LiveMVR item checked and the
            ' driver is not terminated. LiveMVR must be null or 1, a prequal driver must be
            ' DPQHired, dpqnothired must be unset and the release form must be on file. DLState <>
            ' 'LA' also drops NULL states. MVRExpire values past year 9990 come back as NULL in
            ' MVRExpire2.
            Dim cmd = New SqlCommand("SELECT sc.SuperVisionClientId, d.DLState, d.DLNumber,
	                d.FirstName, d.MiddleName, d.LastName, d.DOB,
	                d.ID, isnull(d.CDL,0) as CDL, d.SSN, d.Zip, d.HireDate, d.MVRExpire,case when d.MVRExpire > '9/1/9990' then null else d.MVRExpire end as MVRExpire2
                FROM Driver d LEFT JOIN ServiceContract sc ON sc.ID=d.ContractID

                -- Where contract is active and enrolled in LiveMVR
                WHERE d.ContractId IN (
	                SELECT mp.ServiceContractID FROM ContractServiceMap mp
	                LEFT JOIN ServiceContract sc ON sc.ID=mp.ServiceContractID
	                WHERE mp.ServiceItemID=(SELECT ID FROM ContractServiceItems WHERE InternalCode='LiveMVR')
	                AND sc.[Status]='Active' AND mp.Checked=1)

                -- And driver is active
                AND ISNULL(d.Terminated,0)=0 AND ISNULL(d.LiveMVR,1)=1
                AND ((ISNULL(d.DPQHired,0)=1 AND ISNULL(d.prequal,0)=1) OR ISNULL(d.prequal,0)=0) and ISNULL(d.dpqnothired,0)=0

                -- make sure driver has release form
                AND ((ISNULL(d.ID,0)>0 AND ISNULL(d.DocMVRReleaseForm,0)=1) OR ISNULL(D.ID,0)=0)

                -- And driver is not in LA
                AND d.DLState<>'LA'
                --AND d.ContractID <> 1 -- And contract ID <> 1 (for testing)
                ORDER BY Sc.SuperVisionClientId,d.DLNumber,D.ID
                ", conn)
            ' The default of 30 seconds is raised to 300 for this query.
            cmd.CommandTimeout = 5 * 60

            Using rdr = cmd.ExecuteReader()
                While rdr.Read()
                    ' A NULL DOB becomes the fixed #9/9/9998# literal, and other nulls stay
                    ' Nothing. LastMVRDate is MVRExpire2 minus 366 days, so an expiry 400 days
                    ' after a given day yields a date 34 days after it.
                    rosterSync.RosterEntries.Add(New RosterEntry With {
                        .ClientId = DbToStr(rdr("SuperVisionClientId")),
                        .State = DbToStr(rdr("DLState")),
                        .LicenseNumber = DbToStr(rdr("DLNumber")),
                        .FirstName = DbToStr(rdr("FirstName")),
                        .MiddleName = DbToStr(rdr("MiddleName")),
                        .LastName = DbToStr(rdr("LastName")),
                        .DOB = If(DbToDate(rdr("DOB")), #9/9/9998#),
                        .CDLDriver = DbToBool(rdr("CDL")),
                        .SSN = DbToStr(rdr("SSN")),
                        .PostalCode = DbToStr(rdr("Zip")),
                        .WorkStartDate = DbToDate(rdr("HireDate")),
                        .LastMVRDate = DbToDate(rdr("MVRExpire2"))?.AddDays(-366)
                    })
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds one line per skipped entry and inserts an unsent email row per Company row. Insert
    ''' errors are swallowed, so Run still stamps the sync time and reports success.
    ''' </summary>
    Public Sub EmailSkipped(skipped As List(Of RosterEntry))
        If skipped.Count = 0 Then Return

        Dim body As New StringBuilder
        body.AppendLine("Some drivers were skipped in SuperVision Roster Sync.")
        body.AppendLine()
        For Each entry In skipped
            body.AppendFormat("ClientId={0}, DriverReferenceNumber={1}, FirstName={2}, MiddleName={3}, LastName={4}, Error={5}",
                        entry.ClientId, entry.DriverReferenceNumber, entry.FirstName, entry.MiddleName, entry.LastName, entry.ErrorMessage)
            body.AppendLine()
        Next
        ' A 5000-character body loses its last 503 characters and gains "...", ending at exactly
        ' 4500.
        If body.Length > 4500 Then
            body.Remove(4497, body.Length - 4497)
            body.Append("...")
        End If

        Try
            Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
                conn.Open()

                Dim insEmailCmd = New SqlCommand("INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, AttachmentName, AttachmentData, AttachmentLength)
                    SELECT AutomationServerEmailUser, AutomationServerEmailUser, @emailTo, @emailSubject, @emailBody, 0, NULL, NULL, NULL
                    FROM Company", conn)
                insEmailCmd.Parameters.AddRange({
                    New SqlParameter("emailTo", $"{My.Settings.ClientEmail}"),
                    New SqlParameter("emailSubject", "SuperVision AutoServ Roster Errors"), 'subject
                    New SqlParameter("emailBody", body.ToString())})

                insEmailCmd.ExecuteNonQuery()

            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Sub UpdateSyncToTime()
        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            ' With no WHERE clause, every Company row gets the current server time.
            Dim cmd1 = New SqlCommand("UPDATE Company SET SuperVisionSyncToTime=GETDATE()", conn)
            cmd1.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Each helper maps DBNull to Nothing and otherwise converts the value, so missing columns
    ''' reach RosterEntry as empty Nullable values or Nothing strings.
    ''' </summary>
    Private Function DbToBool(src As Object) As Boolean?
        Return If(TypeOf src Is DBNull, Nothing, CType(src, Boolean?))
    End Function

    Private Function DbToDate(src As Object) As Date?
        Return If(TypeOf src Is DBNull, Nothing, CType(src, Date?))
    End Function

    Private Function DbToStr(src As Object) As String
        Return If(TypeOf src Is DBNull, Nothing, CStr(src))
    End Function

End Class
