' Pulls LiveMVR result files through SuperVision.SyncFrom and records what they contain in SQL
' Server. Initialize must run first: it caches the last sync time, a delay and the FTP login from
' the Company table in fields. Run asks SyncFrom for updates since that time. It hands each
' import-reject, MVR-report, pointer and unprocessed file to its own handler in its own
' transaction, turns failures into error files and reports those last. It then writes the newest
' file date back to Company and to the field. Every notification goes through SendEmails, which
' only inserts a row into AutomationServer_EmailsSent inside the caller's transaction, so a file
' that rolls back also drops the emails it queued.
Imports System.Text
Imports SuperVision
''' <summary>
''' Overrides Initialize, GetSyncDelay and Run from ServiceBase; the private fields below are filled
''' by Initialize and read by Run.
''' </summary>
Public Class SuperVisionSyncFtpFrom
    Inherits ServiceBase

    ''' <summary>
    ''' Holds SuperVisionSyncFromDelay divided by 1000, as computed in Initialize.
    ''' </summary>
    Private SyncDelay As Integer
    ''' <summary>
    ''' Cut-off handed to GetUpdates; Run moves it forward to the newest file date whenever it gets
    ''' past its early return.
    ''' </summary>
    Private SyncFileTime As Date
    ''' <summary>
    ''' Host and login passed unchanged to the SyncFrom constructor on every run.
    ''' </summary>
    Private FtpHost As String
    Private FtpUsername As String
    Private FtpPassword As String

    Public Overrides Sub Initialize()
        ' The connection is opened only for this read and is closed when the Using block ends,
        ' which also ends the unclosed reader.
        Using connection As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            connection.Open()

            Dim GetConfigCommand As New SqlClient.SqlCommand("SELECT TOP 1 SuperVisionSyncFromTime,SuperVisionSyncFromDelay,
                    SuperVisionHost,SuperVisionUsername,SuperVisionPassword
                FROM Company", connection)

            Dim ConfigReader As SqlClient.SqlDataReader = GetConfigCommand.ExecuteReader
            ' Only the first Company row is used; if the table is empty, Read returns False and
            ' the first column access below throws, leaving every field unset.
            ConfigReader.Read()
            SyncFileTime = ConfigReader("SuperVisionSyncFromTime")
            ' The division yields a Double, and VB rounds it to the nearest Integer with ties
            ' going to even: 30000 gives 30, 1500 gives 2, and 2500 also gives 2.
            SyncDelay = ConfigReader("SuperVisionSyncFromDelay") / 1000
            FtpHost = ConfigReader("SuperVisionHost")
            FtpUsername = ConfigReader("SuperVisionUsername")
            FtpPassword = ConfigReader("SuperVisionPassword")
        End Using
    End Sub

    ''' <summary>
    ''' Returns the value cached by Initialize; before Initialize runs it is the Integer default 0.
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        Return SyncDelay
    End Function

    ''' <summary>
    ''' Returns a one-line summary. The early return skips the database entirely, so in that case
    ''' neither the files nor the stored timestamp change.
    ''' </summary>
    Public Overrides Function Run() As String

        ' A new SyncFrom is built on each run, so no file lists carry over between runs.
        Dim Syncer As New SuperVision.SyncFrom(FtpHost, FtpUsername, FtpPassword)
        ' After this call the object exposes the four file collections, ErrorFiles and
        ' LatestFileDate that the rest of Run reads.
        Syncer.GetUpdates(SyncFileTime)

        ' Only a strictly older latest date counts as no data; when LatestFileDate equals
        ' SyncFileTime the files are processed and the same timestamp is written back.
        If Syncer.LatestFileDate < SyncFileTime Then
            Return "Sync from SuperVision complete. No data to retrieve."
        End If

        ' Each counter is incremented before its Try, so it counts every file attempted, including
        ' those that fail and end up as error files.
        Dim CountImportRejects As Integer = 0
        Dim CountMvrReports As Integer = 0
        Dim CountPointers As Integer = 0
        Dim CountUnprocessed As Integer = 0

        ' One connection serves every transaction in turn; SqlConnection allows only one pending
        ' local transaction, so each one is committed or disposed before the next begins.
        Using connection As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            connection.Open()

            For Each ImportRejects In Syncer.ImportRejects
                CountImportRejects += 1
                Try
                    ' Commit happens only after the handler returns. If the handler throws,
                    ' disposing the uncommitted transaction rolls back every row and queued email
                    ' from that file, and the Catch records the file as an error instead.
                    Using transaction As SqlClient.SqlTransaction = connection.BeginTransaction
                        HandleImportRejects(ImportRejects, connection, transaction)
                        transaction.Commit()
                    End Using
                Catch ex As Exception
                    ' The failed file is reported by the ErrorFiles loop further down, not here.
                    Syncer.ErrorFiles.Add(New ErrorFile(ImportRejects, ex))
                End Try
            Next

            ' Same per-file transaction and error capture as the import rejects above; one bad MVR
            ' file does not stop the others.
            For Each MvrReport In Syncer.MvrReports
                CountMvrReports += 1
                Try
                    Using transaction As SqlClient.SqlTransaction = connection.BeginTransaction
                        HandleMvrReport(MvrReport, connection, transaction)
                        transaction.Commit()
                    End Using
                Catch ex As Exception
                    Syncer.ErrorFiles.Add(New ErrorFile(MvrReport, ex))
                End Try
            Next

            ' Pointer files only build and queue an email, so a failure here usually comes from
            ' the recipient lookup or the email insert.
            For Each Pointer In Syncer.Pointers
                CountPointers += 1
                Try
                    Using transaction As SqlClient.SqlTransaction = connection.BeginTransaction
                        HandlePointer(Pointer, connection, transaction)
                        transaction.Commit()
                    End Using
                Catch ex As Exception
                    Syncer.ErrorFiles.Add(New ErrorFile(Pointer, ex))
                End Try
            Next

            ' Unprocessed files are forwarded to the technical contact rather than parsed.
            For Each Unprocessed In Syncer.Unprocessed
                CountUnprocessed += 1
                Try
                    Using transaction As SqlClient.SqlTransaction = connection.BeginTransaction
                        HandleUnprocessed(Unprocessed, connection, transaction)
                        transaction.Commit()
                    End Using
                Catch ex As Exception
                    Syncer.ErrorFiles.Add(New ErrorFile(Unprocessed, ex))
                End Try
            Next

            ' This loop runs after the four above so that it includes every failure they added. It
            ' has no Try, so an exception here leaves Run before the timestamp update, and the
            ' next run starts again from the old SyncFileTime.
            For Each ErrorFile In Syncer.ErrorFiles
                Using transaction As SqlClient.SqlTransaction = connection.BeginTransaction
                    HandleErrorFile(ErrorFile, connection, transaction)
                    transaction.Commit()
                End Using
            Next

            ' The UPDATE has no WHERE, so every Company row gets the new time. It runs outside any
            ' transaction, so it persists whether or not individual files failed.
            Dim UpdateTimestampCommand As New SqlClient.SqlCommand("UPDATE Company SET SuperVisionSyncFromTime=@timestamp", connection)
            UpdateTimestampCommand.Parameters.AddWithValue("timestamp", Syncer.LatestFileDate)
            UpdateTimestampCommand.ExecuteNonQuery()
        End Using

        ' Keeps the in-memory cut-off in step with the database so the next Run can proceed
        ' without calling Initialize again.
        SyncFileTime = Syncer.LatestFileDate

        ' The error figure is the size of ErrorFiles after all loops, so it includes entries added
        ' in this method as well as any the collection already held.
        Return "Sync from SuperVision complete. " & CountImportRejects & " import rejects. " & CountMvrReports & " mvr reports. " & CountPointers & " pointers. " & CountUnprocessed & " unprocessed. " & Syncer.ErrorFiles.Count & " errors."
    End Function

    ''' <summary>
    ''' Sends one email per rejected driver, each with the shared file header followed by that
    ''' driver's details, always to the ClientEmail setting; a file with no rejects sends nothing.
    ''' </summary>
    Public Sub HandleImportRejects(reject As SuperVision.ImportRejectsFile, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        ' The header is built once per file and copied into each driver's body below.
        Dim body As String = ("Some recent driver additions/modifications to LiveMVR were rejected." & vbNewLine & vbNewLine &
                              "File Date: " & reject.FileDate.ToString("yyyy-MM-dd") & vbNewLine &
                              "File ID: " & reject.FileId & vbNewLine &
                              vbNewLine)

        For Each RejectData In reject.Rejects
            Dim RejectBody As String = (body &
                                        "Driver Reference Number: " & RejectData.DriverReferenceNumber & vbNewLine &
                                        "Name: " & RejectData.LastName & ", " & RejectData.FirstName & " " & RejectData.MiddleName & vbNewLine &
                                        "Birth Date: " & RejectData.BirthDate.ToString("yyyy-MM-dd") & vbNewLine &
                                        "License Number: " & RejectData.LicenseNumber & vbNewLine &
                                        "License State: " & RejectData.LicenseState & vbNewLine &
                                        "Error Code: " & RejectData.ErrorCode & vbNewLine &
                                        "Error Description: " & RejectData.ErrorDescription & vbNewLine &
                                        vbNewLine)

            ' A fresh single-entry list is built for each email so no email's recipient list is
            ' shared with another.
            Dim recipients As New List(Of String) From {My.Settings.ClientEmail}

            Dim email As New EmailData With {
                .Recipients = recipients,
                .Subject = "Rejected Import Rejects from LiveMVR",
                .Body = RejectBody
            }

            SendEmails(email, connection, transaction)
        Next
    End Sub

    ''' <summary>
    ''' Stores every report in an MVR file. For each report it resolves the request, contract and
    ''' driver, checks the contract's LiveMVR service and inserts the report with its comments,
    ''' classes, medical certificates, incidents and alerts. It then links the request to the report
    ''' and, for LiveMVR contracts, replaces the risk points and category with a sum of per-code
    ''' points. A single command object carries every statement, so parameter values persist across
    ''' statements and across reports until something overwrites them.
    ''' </summary>
    Public Sub HandleMvrReport(reportFile As SuperVision.MvrReportFile, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        ' Takes the request's DoNotBill flag and is stored in the report row; reset for each
        ' report so a value never leaks to the next one.
        Dim BilledNoDriver As Boolean = False
        ' Both commands are given the caller's transaction because SqlClient refuses to run a
        ' command on a connection with a pending local transaction unless the command carries it.
        Dim cmd As New SqlClient.SqlCommand("", connection, transaction)
        Dim cmdClient As New SqlClient.SqlCommand("", connection, transaction)

        ' Every parameter any statement below uses is registered once here as NULL. SQL Server
        ' ignores parameters a statement does not reference, so each statement only sets the
        ' values it needs. The underscore names carry looked-up or generated ids.
        cmd.Parameters.Add("_alertId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("_classId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("_contractId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("_driverId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("_incidentId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("_reportId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("_requestId", SqlDbType.BigInt).Value = DBNull.Value
        cmd.Parameters.Add("AbstractDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("AcknowledgedByFirstName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("AcknowledgedByLastName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("AcknowledgementDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("AcknowledgementStatus", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("AlertId", SqlDbType.Int).Value = DBNull.Value
        cmd.Parameters.Add("BirthDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("CDLStatus", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("City", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ClientId", SqlDbType.Int).Value = DBNull.Value
        cmd.Parameters.Add("ClientName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ClientRiskCategory", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ClientRiskPoints", SqlDbType.Float).Value = DBNull.Value
        cmd.Parameters.Add("ClientRiskScore", SqlDbType.Int).Value = DBNull.Value
        cmd.Parameters.Add("Code", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("CommercialIncident", SqlDbType.Bit).Value = DBNull.Value
        cmd.Parameters.Add("CommercialType", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ConvReinsDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("Date", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("DateOnRecord", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("Description", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("DivisionName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("DivisionTag", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("DriverReferenceNumber", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ErrorCode", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ErrorDescription", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerFirstName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerLastName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerMDLicenseNo", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerMDLicJurisd", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerMDRegistryNo", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerMiddleName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerPhoneNo", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerSpecialty", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExaminerSuffix", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ExpirationDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("ExternalReference", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("EyeColor", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("FirstName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Gender", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Height", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("IssueDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("LastName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("LicenseNumber", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("LicenseState", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Location", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("MedicalCertificateSourceID", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("MiddleName", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Miscellaneous", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("OriginalIssueDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("PostalCode", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ReportId", SqlDbType.Int).Value = DBNull.Value
        cmd.Parameters.Add("RequestedBy", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Restrictions", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("RiskPoints", SqlDbType.Int).Value = DBNull.Value
        cmd.Parameters.Add("SelfCertifDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("SelfCertificate", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("SkillPerfEvalExpDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("SkillPerfEvalIssueDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("State", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("StateCode", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("StateDescription", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("StatePoints", SqlDbType.Int).Value = DBNull.Value
        cmd.Parameters.Add("Status", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("StreetAddress", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Text", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("Type", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("VarianceExpDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("VarianceIssueDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("VarianceRescindedDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("ViolSusDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("WaiverExpDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("WaiverIssueDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("Weight", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("DoNotBill", SqlDbType.Bit).Value = DBNull.Value

        ' The LEFT JOIN finds a contract-specific point row for the code if one exists; ISNULL
        ' turns a missing override into ClientPointID 0 with AssignedPoints 0, so the caller can
        ' fall back to DefaultPoints.
        cmdClient.CommandText = "SELECT ISNULL(IncidentCodePointByContract.AssignedPoints,0) AS AssignedPoints,ISNULL(IncidentCodePoint.DefaultPoints,0) AS DefaultPoints,ISNULL(IncidentCodePointByContract.ID,0) AS ClientPointID FROM IncidentCodePoint LEFT JOIN IncidentCodePointByContract ON IncidentCodePoint.ID=IncidentCodePointByContract.IncidentID AND IncidentCodePointByContract.ContractID=@ContractID
                                WHERE IncidentCodePoint.CodeName=@CodeName"
        ' Placeholder values; both are replaced before each execution of cmdClient.
        cmdClient.Parameters.Add("ContractID", SqlDbType.BigInt).Value = 0
        cmdClient.Parameters.Add("CodeName", SqlDbType.VarChar).Value = ""

        ' Running total of points for the current report; reset before its incidents are read.
        Dim RiskCalcValue As Double = 0

        ' Collects messages from caught lookup errors while processing continues with zero ids.
        Dim ErrorInfo As New StringBuilder

        For Each report In reportFile.MvrReports
            BilledNoDriver = False
            Dim ContractId As Integer = 0
            Dim DriverId As Integer = 0

            ' Cleared for each report so that a report without a numeric quoteback does not reuse
            ' the previous report's request id. With NULL, the SuperVision_MVRRequest update near
            ' the end matches no row.
            cmd.Parameters("_requestId").Value = DBNull.Value
            ' A numeric quoteback is taken as the id of a SuperVision_MVRRequest row.
            If IsNumeric(report.Quoteback) Then
                ' The nested ISNULL prefers the driver's own contract, then the request's
                ' contract, then 0. For example, a driver on contract 12 whose request named
                ' contract 7 resolves to 12, and a request with no driver and no contract resolves
                ' to 0.
                cmd.CommandText =
                    "SELECT req.driverId, ISNULL(ISNULL(d.contractId,req.rContractId),0) contractId,isnull(req.DoNotBill,0) AS DoNotBill
                    FROM SuperVision_MVRRequest req LEFT JOIN Driver d ON d.ID=req.driverId
                    WHERE req.id=@_requestId"
                cmd.Parameters("_requestId").Value = report.Quoteback

                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                    ' No matching request leaves DriverId and ContractId at 0 and BilledNoDriver
                    ' False, so the fallbacks below take over.
                    If reader.Read Then
                        DriverId = reader(0)
                        ContractId = reader(1)
                        BilledNoDriver = reader(2)
                    End If
                End Using
            End If

            ' Fallback that matches the report's client id to a contract's SuperVisionClientId.
            If ContractId = 0 Then
                cmd.CommandText = "SELECT id FROM ServiceContract WHERE SuperVisionClientId=@ClientId"
                cmd.Parameters("ClientId").Value = report.ClientId
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                    Try
                        ' The reader is closed before HandleErrorProcessing runs because that
                        ' method inserts on the same connection, and a connection cannot run
                        ' another command while a reader is open on it. ContractId stays 0.
                        If Not reader.Read Then
                            reader.Close()
                            Dim ExceptionBodyNoContract As String =
                                "Cannot match up contract to MVR. Client ID: " & report.ClientId
                            HandleErrorProcessing(reportFile.Name, reportFile.Content.Length,
                                                  "MVR", reportFile.LastModified, ExceptionBodyNoContract,
                                                  connection, transaction)
                        Else
                            ' The first matching contract is taken.
                            ContractId = reader(0)
                        End If
                        ' A second row means more than one contract shares this client id. The
                        ' first id is kept and an email is queued. The IsClosed check skips this
                        ' when the no-match branch already closed the reader.
                        If Not reader.IsClosed AndAlso reader.Read Then
                            reader.Close()
                            Dim ExceptionBodyMultiClient As String =
                                "Client in MVR is ambiguous. Client ID: " & report.ClientId
                            HandleErrorProcessing(reportFile.Name, reportFile.Content.Length,
                                                  "MVR", reportFile.LastModified, ExceptionBodyMultiClient,
                                                  connection, transaction)
                        End If
                    Catch ex As RecoverableError
                        ErrorInfo.AppendLine(ex.Message)
                        ContractId = 0
                    End Try
                End Using
            End If

            ' True only when the contract has a checked ContractServiceMap row for service item 91
            ' with a positive id; it gates the risk-point calculation below.
            Dim HasLiveMVR As Boolean = False
            cmd.CommandText = "SELECT ISNULL(ID,0) AS ID FROM ContractServiceMap WHERE ServiceItemID=91 AND ISNULL(Checked,0)=1 AND ServiceContractID=@_contractId"
            ' _contractId keeps this value for the driver lookup that follows, which reads the
            ' same parameter.
            cmd.Parameters("_contractId").Value = ContractId
            Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                Try
                    If reader.Read Then
                        If reader(0) > 0 Then
                            HasLiveMVR = True
                        End If
                    End If
                Catch ex As RecoverableError
                    ErrorInfo.AppendLine(ex.Message)
                    ContractId = 0
                End Try
            End Using

            ' Runs only when the request gave no driver; it matches last name and license number
            ' within the contract found above.
            If DriverId = 0 Then
                Try
                    cmd.CommandText = "SELECT id FROM Driver WHERE LastName=@LastName AND DLNumber=@LicenseNumber AND ContractId=@_contractId"
                    cmd.Parameters("LastName").Value = report.LastName
                    cmd.Parameters("LicenseNumber").Value = report.LicenseNumber
                    Dim oDriverId = cmd.ExecuteScalar
                    ' ExecuteScalar returns Nothing when no row matches. An email is queued, and
                    ' assigning Nothing to the Integer below gives 0.
                    If oDriverId Is Nothing Then
                        Dim ExceptionBodyNoDriver As String =
                            "Cannot match up driver to MVR. Contract ID: " & ContractId & " Driver Last Name / License Number: " & report.LastName & " / " & report.LicenseNumber
                        HandleErrorProcessing(reportFile.Name, reportFile.Content.Length,
                                              "MVR", reportFile.LastModified, ExceptionBodyNoDriver,
                                              connection, transaction)
                    End If
                    DriverId = oDriverId
                Catch ex As Exception
                    ErrorInfo.AppendLine(ex.Message)
                    DriverId = 0
                End Try
            End If

            ' A zero id is stored as NULL rather than 0.
            cmd.Parameters("_contractId").Value = If(ContractId > 0, ContractId, CType(DBNull.Value, Object))
            cmd.Parameters("_driverId").Value = If(DriverId > 0, DriverId, CType(DBNull.Value, Object))
            ' Inserts the report and returns its new id through SELECT @@IDENTITY. The report is
            ' flagged for a report email, a driver document and billing, but not for a
            ' notification email. ClientRiskPoints from the file may be overwritten at the end for
            ' LiveMVR contracts.
            cmd.CommandText = "INSERT INTO SuperVision_MVRReport (contractId, driverId, receivedDate, ExternalReference, AbstractDate, RequestedBy, ReportId, ClientId, ClientName, DivisionName, DriverReferenceNumber, FirstName, MiddleName, LastName, BirthDate, Gender, EyeColor, Height, Weight, StreetAddress, City, State, PostalCode, LicenseNumber, LicenseState, ClientRiskPoints, ErrorCode, ErrorDescription, NeedsNotificationEmail, NeedsReportEmail, NeedsDriverDoc, NeedsBilled,DoNotBill,ReportSource)
                VALUES (@_contractid, @_driverId, GETDATE(), @ExternalReference, @AbstractDate, @RequestedBy, @ReportId, @ClientId, @ClientName, @DivisionName, @DriverReferenceNumber, @FirstName, @MiddleName, @LastName, @BirthDate, @Gender, @EyeColor, @Height, @Weight, @StreetAddress, @City, @State, @PostalCode, @LicenseNumber, @LicenseState, @ClientRiskPoints, @ErrorCode, @ErrorDescription, 0, 1, 1, 1,@DoNotBill,'[SuperVision]');
                SELECT @@IDENTITY;"
            ' If with two arguments returns the first when it is not Nothing, so a missing string
            ' or value is sent as SQL NULL.
            cmd.Parameters("ExternalReference").Value = If(report.ExternalReference, DBNull.Value)
            cmd.Parameters("AbstractDate").Value = If(report.AbstractDate.HasValue, report.AbstractDate.Value, DBNull.Value)
            cmd.Parameters("ReportId").Value = If(report.ReportId.HasValue, report.ReportId, DBNull.Value)
            cmd.Parameters("RequestedBy").Value = If(report.RequestedBy, DBNull.Value)
            cmd.Parameters("ClientId").Value = report.ClientId
            cmd.Parameters("ClientName").Value = If(report.ClientName, DBNull.Value)
            cmd.Parameters("DivisionName").Value = If(report.DivisionName, DBNull.Value)
            cmd.Parameters("DivisionTag").Value = If(report.DivisionTag, DBNull.Value)
            cmd.Parameters("DriverReferenceNumber").Value = If(report.DriverReferenceNumber, DBNull.Value)
            ' FirstName, LastName, BirthDate, LicenseNumber and LicenseState are passed as read,
            ' without the DBNull fallback used for the other fields.
            cmd.Parameters("FirstName").Value = report.FirstName
            cmd.Parameters("MiddleName").Value = If(report.MiddleName, DBNull.Value)
            cmd.Parameters("LastName").Value = report.LastName
            cmd.Parameters("BirthDate").Value = report.BirthDate
            cmd.Parameters("Gender").Value = If(report.Gender, DBNull.Value)
            cmd.Parameters("EyeColor").Value = If(report.EyeColor, DBNull.Value)
            cmd.Parameters("Height").Value = If(report.Height, DBNull.Value)
            cmd.Parameters("Weight").Value = If(report.Weight, DBNull.Value)
            cmd.Parameters("StreetAddress").Value = If(report.StreetAddress, DBNull.Value)
            cmd.Parameters("City").Value = If(report.City, DBNull.Value)
            cmd.Parameters("State").Value = If(report.State, DBNull.Value)
            cmd.Parameters("PostalCode").Value = If(report.PostalCode, DBNull.Value)
            cmd.Parameters("LicenseNumber").Value = report.LicenseNumber
            cmd.Parameters("LicenseState").Value = report.LicenseState
            cmd.Parameters("CDLStatus").Value = If(report.CDLStatus, DBNull.Value)
            cmd.Parameters("ClientRiskPoints").Value = If(report.ClientRiskPoints.HasValue, report.ClientRiskPoints.Value, DBNull.Value)
            cmd.Parameters("ClientRiskCategory").Value = If(report.ClientRiskCategory, DBNull.Value)
            cmd.Parameters("ClientRiskScore").Value = If(report.ClientRiskScore.HasValue, report.ClientRiskScore.Value, DBNull.Value)
            cmd.Parameters("ErrorCode").Value = If(report.ErrorCode, DBNull.Value)
            cmd.Parameters("ErrorDescription").Value = If(report.ErrorDescription, DBNull.Value)
            cmd.Parameters("DoNotBill").Value = BilledNoDriver
            ' @@IDENTITY comes back as a Decimal and is converted to Long here.
            Dim reportId As Long = cmd.ExecuteScalar

            ' Every child insert below reads this id to point back at the report.
            cmd.Parameters("_reportId").Value = reportId

            ' The command text is set once because the loop changes only the Text value.
            cmd.CommandText =
                "INSERT INTO SuperVision_LicenseComment (reportId, [Text]) VALUES (@_reportId, @Text)"
            For Each comment In report.LicenseComments
                cmd.Parameters("Text").Value = comment
                cmd.ExecuteNonQuery()
            Next

            ' The class insert text is reassigned on each pass because the restriction and
            ' endorsement loops replace it.
            For Each cls In report.Classes
                cmd.CommandText =
                    "INSERT INTO SuperVision_Class (reportId, Code, Description, Type, Status, IssueDate, ExpirationDate, OriginalIssueDate)
                    VALUES (@_reportId, @Code, @Description, @Type, @Status, @IssueDate, @ExpirationDate, @OriginalIssueDate);
                    SELECT @@IDENTITY;"

                cmd.Parameters("Code").Value = If(cls.Code, DBNull.Value)
                cmd.Parameters("Description").Value = If(cls.Description, DBNull.Value)
                cmd.Parameters("Type").Value = If(cls.Type, DBNull.Value)
                cmd.Parameters("Status").Value = If(cls.Status, DBNull.Value)
                cmd.Parameters("IssueDate").Value = If(cls.IssueDate.HasValue, cls.IssueDate, DBNull.Value)
                cmd.Parameters("ExpirationDate").Value = If(cls.ExpirationDate.HasValue, cls.ExpirationDate, DBNull.Value)
                cmd.Parameters("OriginalIssueDate").Value = If(cls.OriginalIssueDate.HasValue, cls.OriginalIssueDate, DBNull.Value)

                ' The new class id becomes _classId for that class's restriction and endorsement
                ' rows.
                cmd.Parameters("_classId").Value = cmd.ExecuteScalar

                cmd.CommandText =
                    "INSERT INTO SuperVision_Restriction (classId, [Text]) VALUES (@_classId, @Text)"
                For Each restriction In cls.Restrictions
                    cmd.Parameters("Text").Value = restriction
                    cmd.ExecuteNonQuery()
                Next

                cmd.CommandText =
                    "INSERT INTO SuperVision_Endorsement (classId, [Text]) VALUES (@_classId, @Text)"
                For Each endorsement In cls.Endorsements
                    cmd.Parameters("Text").Value = endorsement
                    cmd.ExecuteNonQuery()
                Next
            Next

            ' Set once before the loop because nothing inside the loop replaces the command text.
            cmd.CommandText =
                "INSERT INTO SuperVision_MedicalCertificate (reportId,ExpirationDate,Status,SelfCertificate,Description,IssueDate,SelfCertifDate,CommercialType,DateOnRecord,Location,VarianceIssueDate,VarianceExpDate,VarianceRescindedDate,WaiverIssueDate,WaiverExpDate,SkillPerfEvalIssueDate,SkillPerfEvalExpDate,Restrictions,MedicalCertificateSourceID,ExaminerFirstName,ExaminerMiddleName,ExaminerLastName,ExaminerSuffix,ExaminerMDLicenseNo,ExaminerMDLicJurisd,ExaminerSpecialty,ExaminerMDRegistryNo,ExaminerPhoneNo,Miscellaneous)
                VALUES (@_reportId,@ExpirationDate,@Status,@SelfCertificate,@Description,@IssueDate,@SelfCertifDate,@CommercialType,@DateOnRecord,@Location,@VarianceIssueDate,@VarianceExpDate,@VarianceRescindedDate,@WaiverIssueDate,@WaiverExpDate,@SkillPerfEvalIssueDate,@SkillPerfEvalExpDate,@Restrictions,@MedicalCertificateSourceID,@ExaminerFirstName,@ExaminerMiddleName,@ExaminerLastName,@ExaminerSuffix,@ExaminerMDLicenseNo,@ExaminerMDLicJurisd,@ExaminerSpecialty,@ExaminerMDRegistryNo,@ExaminerPhoneNo,@Miscellaneous)"
            For Each medcert In report.MedicalCertificates
                cmd.Parameters("ExpirationDate").Value = If(medcert.ExpirationDate.HasValue, medcert.ExpirationDate, DBNull.Value)
                cmd.Parameters("Status").Value = If(medcert.Status, DBNull.Value)
                cmd.Parameters("SelfCertificate").Value = If(medcert.SelfCertificate, DBNull.Value)
                cmd.Parameters("Description").Value = If(medcert.Description, DBNull.Value)
                cmd.Parameters("IssueDate").Value = If(medcert.IssueDate.HasValue, medcert.IssueDate, DBNull.Value)
                cmd.Parameters("SelfCertifDate").Value = If(medcert.SelfCertifDate.HasValue, medcert.SelfCertifDate, DBNull.Value)
                cmd.Parameters("CommercialType").Value = If(medcert.CommercialType, DBNull.Value)
                cmd.Parameters("DateOnRecord").Value = If(medcert.DateOnRecord.HasValue, medcert.DateOnRecord, DBNull.Value)
                cmd.Parameters("Location").Value = If(medcert.Location, DBNull.Value)
                cmd.Parameters("VarianceIssueDate").Value = If(medcert.VarianceIssueDate.HasValue, medcert.VarianceIssueDate, DBNull.Value)
                cmd.Parameters("VarianceExpDate").Value = If(medcert.VarianceExpDate.HasValue, medcert.VarianceExpDate, DBNull.Value)
                cmd.Parameters("VarianceRescindedDate").Value = If(medcert.VarianceRescindedDate.HasValue, medcert.VarianceRescindedDate, DBNull.Value)
                cmd.Parameters("WaiverIssueDate").Value = If(medcert.WaiverIssueDate.HasValue, medcert.WaiverIssueDate, DBNull.Value)
                cmd.Parameters("WaiverExpDate").Value = If(medcert.WaiverExpDate.HasValue, medcert.WaiverExpDate, DBNull.Value)
                cmd.Parameters("SkillPerfEvalIssueDate").Value = If(medcert.SkillPerfEvalIssueDate.HasValue, medcert.SkillPerfEvalIssueDate, DBNull.Value)
                cmd.Parameters("SkillPerfEvalExpDate").Value = If(medcert.SkillPerfEvalExpDate.HasValue, medcert.SkillPerfEvalExpDate, DBNull.Value)
                cmd.Parameters("Restrictions").Value = If(medcert.Restrictions, DBNull.Value)
                cmd.Parameters("MedicalCertificateSourceID").Value = If(medcert.MedicalCertificateSourceID, DBNull.Value)
                cmd.Parameters("ExaminerFirstName").Value = If(medcert.ExaminerFirstName, DBNull.Value)
                cmd.Parameters("ExaminerMiddleName").Value = If(medcert.ExaminerMiddleName, DBNull.Value)
                cmd.Parameters("ExaminerLastName").Value = If(medcert.ExaminerLastName, DBNull.Value)
                cmd.Parameters("ExaminerSuffix").Value = If(medcert.ExaminerSuffix, DBNull.Value)
                cmd.Parameters("ExaminerMDLicenseNo").Value = If(medcert.ExaminerMDLicenseNo, DBNull.Value)
                cmd.Parameters("ExaminerMDLicJurisd").Value = If(medcert.ExaminerMDLicJurisd, DBNull.Value)
                cmd.Parameters("ExaminerSpecialty").Value = If(medcert.ExaminerSpecialty, DBNull.Value)
                cmd.Parameters("ExaminerMDRegistryNo").Value = If(medcert.ExaminerMDRegistryNo, DBNull.Value)
                cmd.Parameters("ExaminerPhoneNo").Value = If(medcert.ExaminerPhoneNo, DBNull.Value)
                cmd.Parameters("Miscellaneous").Value = If(medcert.Miscellaneous, DBNull.Value)

                cmd.ExecuteNonQuery()
            Next
            ' Starts each report's risk sum at zero so points never carry over from the previous
            ' report.
            RiskCalcValue = 0
            For Each incident In report.Incidents
                ' Reassigned on each pass because the attribute insert below replaces the command
                ' text.
                cmd.CommandText =
                    "INSERT INTO SuperVision_Incident (reportId,Type,ViolSusDate,ConvReinsDate,StateDescription,StatePoints,CommercialIncident,AcknowledgementDate,AcknowledgedByFirstName,AcknowledgedByLastName,AcknowledgementStatus,AlertId,RiskPoints)
                    VALUES (@_reportId,@Type,@ViolSusDate,@ConvReinsDate,@StateDescription,@StatePoints,@CommercialIncident,@AcknowledgementDate,@AcknowledgedByFirstName,@AcknowledgedByLastName,@AcknowledgementStatus,@AlertId,@RiskPoints);
                    SELECT @@IDENTITY;"
                cmd.Parameters("Type").Value = If(incident.Type, DBNull.Value)
                cmd.Parameters("ViolSusDate").Value = If(incident.ViolSusDate.HasValue, incident.ViolSusDate, DBNull.Value)
                cmd.Parameters("ConvReinsDate").Value = If(incident.ConvReinsDate.HasValue, incident.ConvReinsDate, DBNull.Value)
                cmd.Parameters("StateDescription").Value = If(incident.StateDescription, DBNull.Value)
                cmd.Parameters("StatePoints").Value = If(incident.StatePoints.HasValue, incident.StatePoints, DBNull.Value)
                cmd.Parameters("CommercialIncident").Value = If(incident.CommercialIncident.HasValue, incident.CommercialIncident, DBNull.Value)
                cmd.Parameters("AcknowledgementDate").Value = If(incident.AcknowledgementDate.HasValue, incident.AcknowledgementDate, DBNull.Value)
                cmd.Parameters("AcknowledgedByFirstName").Value = If(incident.AcknowledgedByFirstName, DBNull.Value)
                cmd.Parameters("AcknowledgedByLastName").Value = If(incident.AcknowledgedByLastName, DBNull.Value)
                cmd.Parameters("AcknowledgementStatus").Value = If(incident.AcknowledgementStatus, DBNull.Value)
                cmd.Parameters("AlertId").Value = If(incident.AlertId.HasValue, incident.AlertId, DBNull.Value)
                cmd.Parameters("RiskPoints").Value = If(incident.RiskPoints.HasValue, incident.RiskPoints, DBNull.Value)

                ' The new incident id is what each attribute row below refers to.
                cmd.Parameters("_incidentId").Value = cmd.ExecuteScalar

                cmd.CommandText =
                    "INSERT INTO SuperVision_IncidentAttribute (incidentId,Type,[Text]) VALUES (@_incidentId,@Type,@Text)"
                For Each attr In incident.Attributes
                    cmd.Parameters("Type").Value = If(attr.Type, DBNull.Value)
                    cmd.Parameters("Text").Value = If(attr.Text, DBNull.Value)

                    cmd.ExecuteNonQuery()

                    ' Only attributes typed "ACD Code" on a LiveMVR contract with a known contract
                    ' add points. And evaluates every operand, which is harmless here because
                    ' IsNothing never throws.
                    If HasLiveMVR = True And ContractId > 0 And Not IsNothing(attr.Type) And Not IsNothing(attr.Text) Then
                        If attr.Type = "ACD Code" Then
                            cmdClient.Parameters("ContractID").Value = ContractId
                            cmdClient.Parameters("CodeName").Value = attr.Text
                            ' The Using closes this reader before the next attribute's insert runs
                            ' on the shared connection.
                            Using reader As SqlClient.SqlDataReader = cmdClient.ExecuteReader
                                If reader.Read Then
                                    ' A positive ClientPointID means the contract has its own
                                    ' points for this code, so AssignedPoints is added; otherwise
                                    ' DefaultPoints is added. For example, one code with a
                                    ' contract override of 4 and another with a default of 3 give
                                    ' 7. A code missing from IncidentCodePoint returns no row and
                                    ' adds nothing.
                                    If reader(2) > 0 Then
                                        RiskCalcValue = (RiskCalcValue + reader(0))
                                    Else
                                        RiskCalcValue = RiskCalcValue + reader(1)
                                    End If
                                End If
                            End Using
                        End If
                    End If

                Next
            Next

            ' Alerts are stored like incidents but never add risk points.
            For Each ad In report.AdditionalAlerts
                cmd.CommandText =
                    "INSERT INTO SuperVision_AdditionalAlert (reportId,Date,Description,AcknowledgementDate,AcknowledgedByFirstName,AcknowledgedByLastName,AcknowledgementStatus,AlertId,RiskPoints)
                    VALUES (@_reportId,@Date,@Description,@AcknowledgementDate,@AcknowledgedByFirstName,@AcknowledgedByLastName,@AcknowledgementStatus,@AlertId,@RiskPoints);
                    SELECT @@IDENTITY;"
                cmd.Parameters("Date").Value = If(ad.Date.HasValue, ad.Date, DBNull.Value)
                cmd.Parameters("Description").Value = If(ad.Description, DBNull.Value)
                cmd.Parameters("AcknowledgementDate").Value = If(ad.AcknowledgementDate.HasValue, ad.AcknowledgementDate, DBNull.Value)
                cmd.Parameters("AcknowledgedByFirstName").Value = If(ad.AcknowledgedByFirstName, DBNull.Value)
                cmd.Parameters("AcknowledgedByLastName").Value = If(ad.AcknowledgedByLastName, DBNull.Value)
                cmd.Parameters("AcknowledgementStatus").Value = If(ad.AcknowledgementStatus, DBNull.Value)
                cmd.Parameters("AlertId").Value = If(ad.AlertId.HasValue, ad.AlertId, DBNull.Value)
                cmd.Parameters("RiskPoints").Value = If(ad.RiskPoints.HasValue, ad.RiskPoints, DBNull.Value)

                ' The new alert id is what the alert's attribute rows below refer to.
                cmd.Parameters("_alertId").Value = cmd.ExecuteScalar

                cmd.CommandText =
                    "INSERT INTO SuperVision_AdditionalAlertAttribute (alertId,Type,Text) VALUES (@_alertId,@Type,@Text)"
                For Each attr In ad.Attributes
                    cmd.Parameters("Type").Value = If(attr.Type, DBNull.Value)
                    cmd.Parameters("Text").Value = If(attr.Text, DBNull.Value)

                    cmd.ExecuteNonQuery()
                Next
            Next

            ' Records which report answered the request; when no request id was found, the NULL id
            ' matches no row.
            cmd.CommandText =
                "UPDATE SuperVision_MVRRequest
                SET reportId=@_reportId, ExternalReference=@ExternalReference
                WHERE id=@_requestId"
            cmd.Parameters("ExternalReference").Value = If(report.ExternalReference, DBNull.Value)
            cmd.ExecuteNonQuery()

            ' For LiveMVR contracts the file's ClientRiskPoints is replaced by the calculated sum,
            ' even when that sum is 0.
            If reportId > 0 And HasLiveMVR = True Then
                cmd.CommandText = "UPDATE SuperVision_MVRReport SET ClientRiskPoints=@ClientRiskPoints,ClientRiskCategory=@ClientRiskCategory WHERE ID=@_reportId"
                cmd.Parameters("ClientRiskPoints").Value = RiskCalcValue

                ' Cases are tested top down: 10 or more is High, 7 or 6 is Medium, 5.5 or 1 is
                ' Low, and 0.5 or 0 is Clear.
                Select Case RiskCalcValue
                    Case Is >= 10
                        cmd.Parameters("ClientRiskCategory").Value = "High"
                    Case Is >= 6
                        cmd.Parameters("ClientRiskCategory").Value = "Medium"
                    Case Is >= 1
                        cmd.Parameters("ClientRiskCategory").Value = "Low"
                    Case Else
                        cmd.Parameters("ClientRiskCategory").Value = "Clear"
                End Select

                cmd.ExecuteNonQuery()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Queues one email per pointer file. The header holds the driver and license details, with one
    ''' Activity Date line per sub-pointer, addressed to the client's contacts as returned by
    ''' GetEmailsFor.
    ''' </summary>
    Public Sub HandlePointer(pointer As SuperVision.PointerFile, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim body As String = ("Pointer data was received from LiveMVR." & vbNewLine & vbNewLine &
                              "Abstract Date: " & pointer.AbstractDate.ToString("yyyy-MM-dd") & vbNewLine &
                              "Report ID: " & pointer.ReportID & vbNewLine &
                              "Driver Reference Number: " & pointer.DriverReferenceNumber & vbNewLine &
                              "Name: " & pointer.LastName & ", " & pointer.FirstName & " " & pointer.MiddleName & vbNewLine &
                              "Birth Date: " & pointer.BirthDate.ToString("yyyy-MM-dd") & vbNewLine &
                              vbNewLine &
                              "License Number: " & pointer.LicenseNumber & vbNewLine &
                              "License State: " & pointer.LicenseState & vbNewLine &
                              "---" & vbNewLine)

        For Each subPointer In pointer.Pointers
            body &= ("Activity Date: " & subPointer.ActivityDate.ToString("yyyy-MM-dd") & vbNewLine)
        Next

        ' GetEmailsFor never returns an empty list, because it falls back to the ClientEmail
        ' setting.
        Dim emailList = GetEmailsFor(pointer.ClientID, connection, transaction)

        Dim email As New EmailData With {
            .Recipients = emailList,
            .Subject = "Pointer Data from LiveMVR",
            .Body = body
        }

        SendEmails(email, connection, transaction)
    End Sub

    ''' <summary>
    ''' Forwards an unrecognised file's details and contents to the CompTechEmail setting; nothing
    ''' is written apart from the queued email.
    ''' </summary>
    Public Sub HandleUnprocessed(unprocessed As SuperVision.UnprocessedFile, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim Exceptionbody As String = ("A file from LiveMVR was not processed." & vbNewLine & vbNewLine &
                              "File Name: " & unprocessed.Name & vbNewLine &
                              "Size: " & unprocessed.Size & vbNewLine &
                              "Type: " & unprocessed.Type & vbNewLine &
                              "Last Modified: " & unprocessed.LastModified & vbNewLine)
        ' The contents are appended through ToString, so what appears depends on the type of
        ' Content.
        Exceptionbody &= (vbNewLine & vbNewLine & "Contents: " & unprocessed.Content.ToString)

        Dim emailList As New List(Of String) From {
            My.Settings.CompTechEmail
        }

        Dim email As New EmailData With {
            .Recipients = emailList,
            .Subject = "Error processing file from LiveMVR",
            .Body = Exceptionbody
        }

        SendEmails(email, connection, transaction)
    End Sub

    ''' <summary>
    ''' Reports a file whose handler threw, with the exception message, to the ClientEmail setting;
    ''' it runs in its own transaction after the failed file's work was rolled back.
    ''' </summary>
    Public Sub HandleErrorFile(errfile As SuperVision.ErrorFile, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim body As String = ("An error occurred while processing a file from LiveMVR." & vbNewLine & vbNewLine &
                              "File Name: " & errfile.File.Name & vbNewLine &
                              "Size: " & errfile.File.Size & vbNewLine &
                              "Type: " & errfile.File.Type & vbNewLine &
                              "Last Modified: " & errfile.File.LastModified & vbNewLine &
                              vbNewLine &
                              "Exception: " & errfile.Exception.Message & vbNewLine)

        Dim emailList As New List(Of String) From {
            My.Settings.ClientEmail
        }

        Dim email As New EmailData With {
        .Recipients = emailList,
        .Subject = "Error processing file from LiveMVR",
        .Body = body
        }

        SendEmails(email, connection, transaction)
    End Sub

    ''' <summary>
    ''' Builds the same error email as HandleErrorFile from plain strings, for lookup problems found
    ''' inside HandleMvrReport. It is queued in that file's transaction, so if the file later fails
    ''' the email is rolled back and only the error-file email remains.
    ''' </summary>
    Public Sub HandleErrorProcessing(FileName As String, FileSize As String, FileType As String, FileLastModified As String, ErrorMessage As String, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim body As String = ("An error occurred while processing a file from LiveMVR." & vbNewLine & vbNewLine &
                              "File Name: " & FileName & vbNewLine &
                              "Size: " & FileSize & vbNewLine &
                              "Type: " & FileType & vbNewLine &
                              "Last Modified: " & FileLastModified & vbNewLine &
                              vbNewLine &
                              "Exception: " & ErrorMessage & vbNewLine)

        Dim emailList As New List(Of String) From {
            My.Settings.ClientEmail
        }

        Dim email As New EmailData With {
        .Recipients = emailList,
        .Subject = "Error processing file from LiveMVR",
        .Body = body
        }

        SendEmails(email, connection, transaction)
    End Sub

    ''' <summary>
    ''' Has no As clause, so it returns Object, holding a List(Of String) of contacts on the
    ''' client's contracts who have LiveMVR checked and notifications enabled. A 24-hour suppression
    ''' counts only until a day has passed since its timestamp.
    ''' </summary>
    Private Function GetEmailsFor(ClientId As String, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim cmd As New SqlClient.SqlCommand("SELECT ClientStaff.Email FROM ServiceContract sc LEFT JOIN ContractServiceMap mp ON mp.ServiceContractID=sc.ID
            Left Join ClientStaff ON sc.ID=ClientStaff.ContractID
            WHERE SuperVisionClientId =@clientId And mp.ServiceItemID=(SELECT ID FROM ContractServiceItems WHERE InternalCode='LiveMVR') AND mp.Checked=1
            And DisableEmailNotifications=0 And (DisableEmailNotifications24Hour=0 Or GETDATE() > DATEADD(DAY, 1, DisableEmailNotifications24HourTimestamp))
			And ISNULL(ENLiveMVR,0)=1 And ISNULL(ClientStaff.Email,'')<>''", connection, transaction)

        ' AddWithValue infers the parameter type from the String it is given.
        cmd.Parameters.AddWithValue("clientId", ClientId)

        Dim emailList As New List(Of String)

        Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
            While reader.Read
                ' The query already excludes empty addresses; this also skips whitespace-only
                ' ones. Rows are added in the order they arrive, so an address returned by more
                ' than one row appears more than once.
                If String.IsNullOrWhiteSpace(reader(0)) Then
                    Continue While
                End If

                emailList.Add(reader(0))
            End While
        End Using

        ' Falls back to the ClientEmail setting so that a pointer email always has a recipient.
        If emailList.Count = 0 Then
            emailList.Add(My.Settings.ClientEmail)
        End If

        Return emailList
    End Function

    ''' <summary>
    ''' Queues rather than sends. It inserts rows with EmailSent 0, taking the sender fields from
    ''' Company, and the caller's transaction decides whether they are kept.
    ''' </summary>
    Private Sub SendEmails(email As EmailData, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim recipient As String = String.Join(",", email.Recipients)

        ' INSERT ... SELECT FROM Company writes one row per Company row for each recipient value.
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO AutomationServer_EmailsSent (
                EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent)
            SELECT AutomationServerEmailFrom, AutomationServerEmailUser, @recipient, @subject, @body, 0
            FROM Company", connection, transaction)

        cmd.Parameters.AddWithValue("recipient", recipient)
        cmd.Parameters.AddWithValue("subject", email.Subject)
        cmd.Parameters.AddWithValue("body", email.Body)

        ' Recipients are joined with commas into one row while the result is 500 characters or
        ' fewer. Past that, each address gets its own row: 30 addresses of 20 characters join to
        ' 629 characters, so 30 rows are inserted.
        If recipient.Length <= 500 Then
            cmd.ExecuteNonQuery()
        Else
            For Each r In email.Recipients
                cmd.Parameters("recipient").Value = r
                cmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Value type holding one notification's recipients, subject and body; it is built by the
    ''' handlers and read only by SendEmails.
    ''' </summary>
    Private Structure EmailData
        Property Recipients As List(Of String)
        Property Subject As String
        Property Body As String
    End Structure
End Class
