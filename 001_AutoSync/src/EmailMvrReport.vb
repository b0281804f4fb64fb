' Finds vehicle-report rows flagged for email, builds an email with an attached rendered report
' for each, and clears each flag once its email is queued. GetSyncDelay decides whether the
' service runs again right away. Run drives one pass in three steps: GetNewMvrReports loads every
' flagged report and its details, EmailReport (which calls GenerateReport) queues a message, then
' FlagReportAsSent clears the flag. All state lives in the database, and each method opens its own
' connection from My.Settings.ConnectionString.
Imports System.Data.SqlClient
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports Logic
Imports ReportingClass

Public Class EmailMvrReport
    Inherits ServiceBase

    '=============================================================================
    Public Overrides Sub Initialize()
    End Sub

    '=============================================================================
    Public Overrides Function GetSyncDelay() As Integer
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            Dim cmdCount As New SqlCommand("SELECT COUNT(*) FROM SuperVision_MVRReport WHERE NeedsReportEmail=1", cn)

            Dim countReports As Integer = CInt(cmdCount.ExecuteScalar())
            If countReports > 0 Then
                Return 0    ' no delay
            End If
        End Using
        Return 86400        ' 1-day delay - we just got an empty queue
    End Function

    '=============================================================================
    Public Overrides Function Run() As String
        ' The whole batch is loaded before any email is queued, so rows flagged during the loop
        ' wait for the next run.
        Dim allReports As List(Of MvrReportData) = GetNewMvrReports()

        For Each reportData In allReports
            ' Queuing comes before flagging. If EmailReport throws, the exception leaves Run, so
            ' that report and every later one keep NeedsReportEmail=1 and are picked up again.
            ' Reports already handled stay cleared.
            EmailReport(reportData)
            FlagReportAsSent(reportData)
        Next

        Return String.Format("MVR Report Emails. {0} MVRs emailed.", allReports.Count)
    End Function

    '=============================================================================
    Private Function GetNewMvrReports() As List(Of MvrReportData)
        Dim reportList As New List(Of MvrReportData)

        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("", cn)

            ' The LEFT JOIN keeps reports with no request row, and ISNULL turns their address into
            ' an empty string, which EmailReport treats as "use the default". A report with
            ' several request rows comes back once per request. DivisionName, when present, takes
            ' the place of ClientName.
            cmd.CommandText = "SELECT ISNULL(req.emailAfterReceipt,'') emailAfterReceipt,
                    rep.id, rep.reportId, ISNULL(rep.DivisionName,rep.ClientName) clientName,
	                (rep.FirstName+' '+ISNULL(rep.MiddleName,'')+' '+rep.LastName) driverName,
	                rep.LicenseNumber, rep.LicenseState,isnull(rep.ErrorDescription,'') AS ErrorDescription
                FROM SuperVision_MVRReport rep LEFT JOIN SuperVision_MVRRequest req ON req.reportId=rep.id
                WHERE NeedsReportEmail=1"
            Using dbrMvr As SqlDataReader = cmd.ExecuteReader()
                While dbrMvr.Read()
                    Dim data As New MvrReportData With {
                        .emailAfterReceipt = dbrMvr("emailAfterReceipt"),
                        .reportId = dbrMvr("id"),
                        .remoteReportId = dbrMvr("reportId"),
                        .clientName = dbrMvr("clientName"),
                        .driverName = dbrMvr("driverName"),
                        .licenseNumber = dbrMvr("LicenseNumber"),
                        .licenseState = dbrMvr("LicenseState"),
                        .errorDesc = dbrMvr("ErrorDescription")
                    }
                    reportList.Add(data)
                End While
            End Using

            ' The parameter is added only after the header reader is closed. The header query has
            ' none, and each detail query reuses this one parameter with its value reset per
            ' report.
            cmd.Parameters.Add("reportId", SqlDbType.BigInt)
            For Each reportData In reportList
                cmd.Parameters("reportId").Value = reportData.reportId
                ' Only the first class row by id is used. A report with no class rows keeps the
                ' empty-string defaults.
                cmd.CommandText = "SELECT ISNULL(Code,''),ISNULL(Status,'') FROM SuperVision_Class WHERE reportId=@reportId ORDER BY id"
                Using dbrClass As SqlDataReader = cmd.ExecuteReader()
                    If dbrClass.Read() Then
                        reportData.licenseClass = dbrClass(0)
                        reportData.licenseStatus = dbrClass(1)
                    End If
                End Using

                cmd.CommandText = "SELECT ISNULL(Status,'') FROM SuperVision_MedicalCertificate WHERE reportId=@reportId ORDER BY id"
                Using dbrMedicalCert As SqlDataReader = cmd.ExecuteReader()
                    If dbrMedicalCert.Read() Then
                        reportData.medicalCertificateStatus = dbrMedicalCert(0)
                    End If
                End Using

                ' Merges incidents and additional alerts into one list, newest first. Each row
                ' keeps the date and description of whichever table it came from.
                cmd.CommandText = "SELECT ViolSusDate[Date],ISNULL(StateDescription,'') FROM SuperVision_Incident WHERE reportId=@reportId
                    UNION ALL SELECT Date,ISNULL(Description,'') FROM SuperVision_AdditionalAlert WHERE reportId=@reportId
                    ORDER BY Date DESC"
                Using dbrActivity As SqlDataReader = cmd.ExecuteReader()
                    While dbrActivity.Read()
                        Dim activity As New MvrReportActivity With {
                            .activityDate = Conversion.ToDate(dbrActivity(0)),
                            .description = dbrActivity(1)
                        }
                        reportData.activity.Add(activity)
                    End While
                End Using
            Next
        End Using

        Return reportList
    End Function

    '=============================================================================
    Private Sub EmailReport(report As MvrReportData)
        Dim sender As String = "support@fleetdesk.example"
        ' An empty emailAfterReceipt (including a report with no request row) falls back to
        ' MVRNotificationDefaultEmail.
        Dim recipient As String = If(report.emailAfterReceipt.Length > 0,
            report.emailAfterReceipt, My.Settings.MVRNotificationDefaultEmail
        )
        ' For example, clientName "North Depot" and driverName "Jo Q Lee" give "North Depot: MVR -
        ' Jo Q Lee".
        Dim subject As String = String.Format("{0}: MVR - {1}", report.clientName, report.driverName)
        Dim file As Byte() = GenerateReport(report)

        Dim body As String
        Dim sb As New StringBuilder
        sb.AppendLine("Please see the attached Motor Vehicle Report (MVR) for the driver listed below.")
        sb.AppendLine()
        sb.AppendLine("Report ID: " & report.remoteReportId)
        sb.AppendLine("Driver: " & report.driverName)
        sb.AppendLine()
        sb.AppendLine("License Number: " & report.licenseNumber)
        sb.AppendLine("License State: " & report.licenseState)
        sb.AppendLine("License Class: " & report.licenseClass)
        sb.AppendLine()
        ' The error block appears only when the report has a non-empty error description.
        If report.errorDesc <> "" Then
            sb.AppendLine("Error Description: " & report.errorDesc)
            sb.AppendLine()
        End If
        sb.AppendLine("License Status: " & report.licenseStatus)
        sb.AppendLine("Medical Certificate Status: " & report.medicalCertificateStatus)
        sb.AppendLine()
        sb.AppendLine("Activity Discovered:")
        For Each activity In report.activity
            ' Activities whose date equals NullDate print with a blank date, e.g. " - Suspension".
            ' Other dates print like "03-07-2021 - Suspension".
            Dim dateStr As String = If(activity.activityDate = NullDate, "", activity.activityDate.ToString("MM-dd-yyyy"))
            sb.AppendLine()
            sb.AppendFormat("{0} - {1}", dateStr, activity.description)
            sb.AppendLine()
        Next
        sb.AppendLine()
        sb.AppendLine("Example Fleet Group")
        sb.AppendLine("Support Services")
        sb.AppendLine("P.O. Box 100 | Springfield, XX 00000")
        sb.AppendLine("Office: 555-0100 (Ext. 5) | Fax: 555-0101")
        sb.AppendLine("www.fleetdesk.example")
        body = sb.ToString()
        sb = Nothing

        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()
            ' The INSERT ... SELECT FROM Company writes one email row for each row in Company,
            ' with the sender address also used as the display name.
            Dim cmdEmail As New SqlCommand("INSERT INTO AutomationServer_EmailsSent (
                    EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent,
                    AttachmentData, AttachmentLength, AttachmentName)
                SELECT @sender, @sender, @recipient, @subject, @body, 0,
                    @attachmentData, @attachmentLength, @attachmentName
                FROM Company", cn)

            cmdEmail.Parameters.AddWithValue("sender", sender)
            cmdEmail.Parameters.AddWithValue("recipient", recipient)
            cmdEmail.Parameters.AddWithValue("subject", subject)
            cmdEmail.Parameters.AddWithValue("body", body)
            cmdEmail.Parameters.AddWithValue("attachmentData", file)
            cmdEmail.Parameters.AddWithValue("attachmentLength", file.Length)
            ' The attachment name uses the local report id, not the remote one, so local id 42
            ' gives "MVR_42.pdf".
            cmdEmail.Parameters.AddWithValue("attachmentName", "MVR_" & report.reportId & ".pdf")
            cmdEmail.ExecuteNonQuery()
        End Using
    End Sub

    '=============================================================================
    Private Sub FlagReportAsSent(report As MvrReportData)
        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()

            Dim cmd As New SqlCommand("UPDATE SuperVision_MVRReport SET NeedsReportEmail=0 WHERE id=@reportId", cn)
            cmd.Parameters.AddWithValue("reportId", report.reportId)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    '=============================================================================
    Private Function GenerateReport(report As MvrReportData) As Byte()
        Dim setup As SetupClass

        Using cn As New SqlConnection(My.Settings.ConnectionString)
            cn.Open()

            Dim cmd As New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", cn)
            Dim dbr As SqlDataReader = cmd.ExecuteReader()

            ' Only the first Company row is read, and the code assumes there is one.
            dbr.Read()
            ' The third line joins city, state and zip. Trailing hyphens and spaces are trimmed
            ' from the zip, so "Springfield", "IL", "62701-" becomes "Springfield, IL 62701".
            setup = New SetupClass(
                My.Settings.ConnectionString,
                dbr("name"),
                dbr("address1"),
                CStr(dbr("city")) & ", " & dbr("state") & " " & CStr(dbr("zip")).TrimEnd("-"c, " "c),
                dbr("phone")
            )
        End Using

        ' Asks for a report object rather than a finished file. It is converted to a byte array
        ' and disposed before the bytes are returned.
        Dim report2 As Object = Reporting.MvrReportPrint(setup, StdReturnStructure.ReturnObjectTypeENUM.CrystalReportObject, report.reportId, True)
        Dim file As Byte() = Reporting.StreamToByteArray(report2)
        report2.Dispose()

        Return file
    End Function

    '=============================================================================
    Public Class MvrReportData
        Public Property emailAfterReceipt As String
        Public Property reportId As Integer
        Public Property remoteReportId As Integer
        Public Property clientName As String
        Public Property driverName As String
        Public Property licenseNumber As String
        Public Property licenseState As String
        ''' <summary>
        ''' These four default to empty strings so the email body prints blanks instead of failing
        ''' when a report has no matching detail rows.
        ''' </summary>
        Public Property licenseClass As String = ""
        Public Property licenseStatus As String = ""
        Public Property medicalCertificateStatus As String = ""
        Public Property errorDesc As String = ""
        ''' <summary>
        ''' Created with each instance, so the activity loop can add to it without a null check.
        ''' </summary>
        Public Property activity As New List(Of MvrReportActivity)
    End Class

    '=============================================================================
    Public Structure MvrReportActivity
        Public Property activityDate As Date
        Public Property description As String
    End Structure
End Class
