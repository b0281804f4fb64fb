' Finds MVR reports that are awaiting a notification, queues an email for each one that returned
' an error, and clears the pending flag on all of them. Run handles error reports first, inserting
' a row into AutomationServer_EmailsSent and then flagging the report. It then flags the reports
' without an error, writing no email row for them. No mail is sent directly: each row is stored
' with EmailSent=0, and its sender fields are copied from Company. GetSyncDelay returns 0 while
' either query finds a row.
Imports System.Data.SqlClient

Public Class EmailMvrNotification
    Inherits ServiceBase

    ''' <summary>
    ''' Carries the report and request fields used in the notification text; statusDescription is
    ''' filled only for error reports, as 'Error: ' followed by ErrorDescription.
    ''' </summary>
    Structure NewMvrReportData
        Property reportId As Integer
        Property remoteReportId As Integer
        Property clientName As String
        Property driverName As String
        Property birthDate As Date
        Property licenseNumber As String
        Property licenseState As String
        Property emailAfterReceipt As String
        Property statusDescription As String
    End Structure

    Public Overrides Sub Initialize()
    End Sub

    Public Overrides Function GetSyncDelay() As Integer
        ' Each check runs a full query, and the error query runs only when the first one returns
        ' no rows.
        If GetNewMvrReports.Count > 0 Then Return 0
        If GetNewErrorMvrReports.Count > 0 Then Return 0

        Return 86400
    End Function

    Public Overrides Function Run() As String
        Dim newErrorReports = GetNewErrorMvrReports()
        ' Each email row is inserted before its report is flagged, so a failed insert leaves that
        ' report pending.
        For Each report In newErrorReports
            EmailErrorReportNotification(report)
            FlagReportAsSent(report)
        Next

        Dim newMvrReports = GetNewMvrReports()
        ' Reports without an error only have their flag cleared in this loop.
        For Each report In newMvrReports
            FlagReportAsSent(report)
        Next

        Return String.Format("MVR Notification Emails. {0} New MVRs reported.  {1} Errors reported.", newMvrReports.Count, newErrorReports.Count)
    End Function

    Private Function GetNewErrorMvrReports() As List(Of NewMvrReportData)
        Dim rtn As New List(Of NewMvrReportData)
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            ' A NULL NeedsNotificationEmail counts as pending here but not in GetNewMvrReports. A
            ' report with error text and a NULL flag is therefore emailed, while one with no error
            ' and a NULL flag is never picked up. The LEFT JOIN allows a missing request, whose
            ' emailAfterReceipt then becomes ''.
            Dim cmd As New SqlCommand("SELECT rep.id, rep.reportId, rep.divisionName, (FirstName+' '+ISNULL(MiddleName,'')+' '+LastName)driverName, BirthDate, LicenseNumber, LicenseState, ISNULL(emailAfterReceipt,'')emailAfterReceipt,
                    ErrorDescription
                FROM SuperVision_MVRReport rep LEFT JOIN SuperVision_MVRRequest req ON req.reportId=rep.id
                WHERE ISNULL(ErrorDescription,'')<>'' AND ISNULL(NeedsNotificationEmail,1)=1", cn)
            Dim rdr = cmd.ExecuteReader
            Do While rdr.Read
                ' divisionName, BirthDate, LicenseNumber, LicenseState, FirstName and LastName are
                ' not NULL-guarded, and a NULL first or last name makes driverName NULL; any of
                ' these makes its CStr or CDate conversion throw and ends the run.
                rtn.Add(New NewMvrReportData() With {.reportId = CInt(rdr("id")),
                        .remoteReportId = CInt(rdr("reportId")),
                        .clientName = CStr(rdr("divisionName")),
                .driverName = CStr(rdr("driverName")),
                        .birthDate = CDate(rdr("BirthDate")),
                        .licenseNumber = CStr(rdr("LicenseNumber")),
                        .licenseState = CStr(rdr("LicenseState")),
                        .emailAfterReceipt = CStr(rdr("emailAfterReceipt")),
                        .statusDescription = "Error: " & rdr("ErrorDescription")
                        })
            Loop
        End Using
        Return rtn
    End Function

    Private Sub EmailErrorReportNotification(report As NewMvrReportData)
        ' An empty emailAfterReceipt, including one from a missing request row, falls back to the
        ' MVRNotificationDefaultEmail setting.
        Dim addr As String = If(report.emailAfterReceipt.Length > 0, report.emailAfterReceipt, My.Settings.MVRNotificationDefaultEmail)
        Dim subj As String = String.Format("{0}: MVR Report Error Notification from OBDAVIO USA", report.clientName)
        ' Birth Date is concatenated as a Date, so its text follows the default Date-to-String
        ' conversion of the current culture.
        Dim body As String = "Your requested Motor Vehicle Report (MVR) returned an error: " & report.statusDescription & vbNewLine &
            vbNewLine & "Report Information:" &
            vbNewLine & "Remote Report ID: " & report.remoteReportId &
            vbNewLine & "Driver Name: " & report.driverName &
            vbNewLine & "Birth Date: " & report.birthDate &
            vbNewLine & "License Number: " & report.licenseNumber &
            vbNewLine & "LicenseState: " & report.licenseState & vbNewLine & vbNewLine

        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            ' INSERT ... SELECT FROM Company writes one queued row per Company row, taking the
            ' sender address and name from that row.
            Dim cmd As New SqlCommand("INSERT INTO AutomationServer_EmailsSent (
                    EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent,
                    AttachmentData, AttachmentLength, AttachmentName)
                SELECT AutomationServerEmailFrom, AutomationServerEmailUser, @recipient, @subject, @body, 0,
                    @attachmentData, @attachmentLength, @attachmentName
                FROM Company", cn)
            cmd.Parameters.AddWithValue("recipient", addr)
            cmd.Parameters.AddWithValue("subject", subj)
            cmd.Parameters.AddWithValue("body", body)
            ' The attachment parameters are typed explicitly so that their NULL values go in as
            ' VarBinary, Int and NVarChar.
            cmd.Parameters.Add("attachmentData", SqlDbType.VarBinary).Value = DBNull.Value
            cmd.Parameters.Add("attachmentLength", SqlDbType.Int).Value = DBNull.Value
            cmd.Parameters.Add("attachmentName", SqlDbType.NVarChar).Value = DBNull.Value
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function GetNewMvrReports() As List(Of NewMvrReportData)
        Dim rtn As New List(Of NewMvrReportData)
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            ' This query requires a flag of exactly 1 and no error text, so its results never
            ' overlap the error set.
            Dim cmd As New SqlCommand("SELECT rep.id, rep.reportId, rep.divisionName, (FirstName+' '+ISNULL(MiddleName,'')+' '+LastName)driverName, BirthDate, LicenseNumber, LicenseState, ISNULL(emailAfterReceipt,'')emailAfterReceipt
                FROM SuperVision_MVRReport rep LEFT JOIN SuperVision_MVRRequest req ON req.reportId=rep.id
                WHERE ISNULL(ErrorDescription,'')='' AND ISNULL(NeedsNotificationEmail,0)=1", cn)
            Dim rdr = cmd.ExecuteReader
            Do While rdr.Read
                rtn.Add(New NewMvrReportData() With {.reportId = CInt(rdr("id")),
                        .remoteReportId = CInt(rdr("reportId")),
                        .clientName = CStr(rdr("divisionName")),
                        .driverName = CStr(rdr("driverName")),
                        .birthDate = CDate(rdr("BirthDate")),
                        .licenseNumber = CStr(rdr("LicenseNumber")),
                        .licenseState = CStr(rdr("LicenseState")),
                        .emailAfterReceipt = CStr(rdr("emailAfterReceipt"))
                        })
            Loop
        End Using
        Return rtn
    End Function

    Private Sub EmailNewReportNotification(report As NewMvrReportData)
        ' Uses the same recipient fallback and subject pattern as the error email, with a body
        ' confirming that the report was received.
        Dim addr As String = If(report.emailAfterReceipt.Length > 0, report.emailAfterReceipt, My.Settings.MVRNotificationDefaultEmail)
        Dim subj As String = String.Format("{0}: MVR Report Notification from OBDAVIO USA", report.clientName)
        Dim body As String = "Your requested Motor Vehicle Report (MVR) has been received.

Remote Report ID: " & report.remoteReportId &
            vbNewLine & "Driver Name: " & report.driverName &
            vbNewLine & "Birth Date: " & report.birthDate &
            vbNewLine &
            vbNewLine & "License Number: " & report.licenseNumber &
            vbNewLine & "LicenseState: " & report.licenseState & vbNewLine & vbNewLine

        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("INSERT INTO AutomationServer_EmailsSent (
                    EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent,
                    AttachmentData, AttachmentLength, AttachmentName)
                SELECT AutomationServerEmailFrom, AutomationServerEmailUser, @recipient, @subject, @body, 0,
                    @attachmentData, @attachmentLength, @attachmentName
                FROM Company", cn)
            cmd.Parameters.AddWithValue("recipient", addr)
            cmd.Parameters.AddWithValue("subject", subj)
            cmd.Parameters.AddWithValue("body", body)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Setting the flag to 0 removes the report from both queries, since each requires 1 (or NULL,
    ''' for errors).
    ''' </summary>
    Private Sub FlagReportAsSent(report As NewMvrReportData)
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("UPDATE SuperVision_MVRReport SET NeedsNotificationEmail=0 WHERE id=@reportId", cn)
            cmd.Parameters.AddWithValue("reportId", report.reportId)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
