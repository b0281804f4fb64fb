' Sends pending MVR requests to the SuperVision service and records each outcome. Initialize reads
' the delay and connection settings from the Company table once. GetSyncDelay counts pending
' SuperVision_MVRRequest rows to choose between that delay and a long idle interval. Run takes one
' ProductRequest per pending row from BuildMVRRequests, sends each, writes the response back
' through UpdateMVRRequest, and inserts an error email through EmailMVRError when the response has
' errors. A row is pending while RequestStatus is NULL, so writing any status takes it out of
' later runs.
Imports System.Data.SqlClient
Imports System.Text
Imports Newtonsoft.Json
Imports SuperVision

Public Class SuperVisionSyncMvrsTo : Inherits ServiceBase

    Dim SyncDelay As Integer
    Dim FtpHost As String
    Dim FtpUsername As String
    Dim FtpPassword As String

    'Called when the window service is started.
    'Use this for read settings from DB.
    Public Overrides Sub Initialize()
        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()

            Dim cmdCompany = New SqlCommand("SELECT TOP 1 SuperVisionSyncMvrToDelay,SuperVisionSyncCleanDays,
                    SuperVisionHost,SuperVisionUsername,SuperVisionPassword
                FROM Company", conn)

            Dim rd = cmdCompany.ExecuteReader()
            rd.Read()
            ' The value is divided by 1000 and rounded on assignment to Integer using
            ' round-half-to-even, so 30000 becomes 30 and 2500 becomes 2.
            SyncDelay = rd("SuperVisionSyncMvrToDelay") / 1000

            ' ftp info
            FtpHost = rd("SuperVisionHost")
            FtpUsername = rd("SuperVisionUsername")
            FtpPassword = rd("SuperVisionPassword")
        End Using
    End Sub

    Public Overrides Function GetSyncDelay() As Integer

        ' Used to check if table has any eligible drivers. If not, don't run the sync
        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()

            ' A row counts when it is still pending and its state, taken from the request first
            ' and the linked driver otherwise, is not LA. The release-form filter in
            ' BuildMVRRequests is not applied here, so a nonzero count can still lead to a run
            ' with nothing to send.
            Dim cmd As New SqlCommand("SELECT COUNT(r.id)
                FROM SuperVision_MVRRequest r LEFT JOIN Driver d ON d.id=r.driverId
                WHERE ISNULL(r.rDLState, d.DLState) <> 'LA' 
                  AND r.RequestStatus IS NULL", conn)

            Dim NumEligible = cmd.ExecuteScalar
            ' Any pending row keeps the configured delay; with none, the wait is 86400 (24 × 60 ×
            ' 60).
            If NumEligible > 0 Then
                Return SyncDelay
            Else
                Return 86400
            End If
        End Using

    End Function

    Public Overrides Function Run() As String
        ' builds the MVR list from the driver for the requests table
        Dim mvrRequests = BuildMVRRequests()

        Dim failCount As Integer = 0

        ' Send MVRs to API
        For Each req In mvrRequests
            ' Each request carries one driver, so each Send covers one SuperVision_MVRRequest row.
            ' An exception here leaves the loop, and rows updated earlier keep their new status.
            Dim resp = req.Send()

            ' we track in our DB using request ID so we need the ID from the request
            ' updated db with data from response 
            UpdateMVRRequest(req, resp)

            ' if we did get mvr error then 
            ' email us
            If (resp.responseErrors?.Count > 0) Then

                'save the info into our DB for now email out to the admin folks
                EmailMVRError(req, resp)

                ' A null error list makes the ?. comparison Nothing, which If treats as false, so
                ' only responses with at least one error are counted.
                failCount = failCount + 1

            End If

        Next

        ' 5 requests with 2 error responses report "3 MVRs requested.  2 errors."
        Return $"MVR sync to SuperVision complete. {mvrRequests.Count - failCount} MVRs requested.  {failCount} errors."
    End Function

    ''' <summary>
    ''' Maps each pending row to one ProductRequest. A driverId of 0 takes license, name, birth date
    ''' and CDL from the request's own r* columns; otherwise the Driver columns are used. The first
    ''' row without a numeric SuperVisionClientId throws, which aborts the whole build, so nothing
    ''' is sent in that run.
    ''' </summary>
    Public Function BuildMVRRequests() As List(Of ProductRequest)
        Dim requests As New List(Of ProductRequest)

        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()

            ' Both type lookups look up the driver's DLState before the request's, while the WHERE
            ' clause checks the request's state first. MvrType is the state default with the
            ' lowest priority, and MvrType2 is the customer's type for that state. The 1=1 join
            ' copies the Company web credentials onto every row.
            Dim cmd = New SqlCommand("SELECT cust.Name CustomerName, sc.id contractId, req.id requestId, sc.SuperVisionClientId,
                    d.DOB, d.FirstName, d.LastName, d.DLNumber, d.DLState, d.CDL,
                    c.SuperVisionAccountNumber, c.SuperVisionWebLogin, c.SuperVisionWebPassword, c.SuperVisionWebDestination,
                    ISNULL((SELECT TOP 1 mvrType FROM SuperVision_StateMvrTypes WHERE state=ISNULL(d.DLState,req.rDLState) ORDER BY priority),'') MvrType,
                    req.driverId, req.rDOB, req.rFirstName, req.rLastName, req.rDLNumber, req.rDLState, req.rCDL
                    ,ISNULL((SELECT TOP 1 mvrType FROM CustomerPricingByState WHERE state=ISNULL(d.DLState,req.rDLState) AND CustomerID=ISNULL(sc.CustomerID,0) AND TaskID=1),'') MvrType2
                    ,isnull(req.reporttype,'') as MVRReportType
                FROM SuperVision_MVRRequest req
                LEFT JOIN Driver d ON d.ID=req.driverId
                LEFT JOIN ServiceContract sc ON sc.ID=ISNULL(d.ContractID,req.rContractId)
                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                LEFT JOIN Company c ON 1=1
                WHERE ISNULL(req.rDLState, d.DLState) <> 'LA' 

                 -- make sure driver has release form
                AND ((ISNULL(d.ID,0)>0 AND ISNULL(d.DocMVRReleaseForm,0)=1) OR ISNULL(D.ID,0)=0)
                
                AND req.RequestStatus IS NULL", conn)

            Dim rdr = cmd.ExecuteReader()
            While rdr.Read()
                If Not IsNumeric(rdr("SuperVisionClientId")) Then
                    Throw New Exception($"SuperVisionClientId not specified for {rdr("CustomerName")} - {rdr("contractId")}")
                End If

                ' Add requests to store until API is updated to add requests together
                Dim drivers As New List(Of ProductRequest.RequestDriverDataFormat)
                If CInt(rdr("driverId")) = 0 Then
                    ' Report type precedence is the request's own ReportType, then the customer's
                    ' MvrType2, then the state default MvrType. For example, an empty ReportType
                    ' and an empty MvrType2 leave the state default, which may itself be ''.
                    drivers.Add(New ProductRequest.RequestDriverDataFormat With {
                        .licenseNumber = rdr("rDLNumber"),
                        .licenseState = rdr("rDLState"),
                        .cdlStatus = If(rdr("rCDL"), "Y", "N"),
                        .reportType = IIf(rdr("MVRReportType") <> "", rdr("MVRReportType"), IIf(rdr("MvrType2") <> "", rdr("MvrType2"), rdr("MvrType"))),
                        .firstName = rdr("rFirstName"),
                        .lastName = rdr("rLastName"),
                        .birthDate = rdr("rDOB"),
                        .quoteback = rdr("requestId"),
                        .requestedClientID = rdr("SuperVisionClientId")
                    })
                Else
                    drivers.Add(New ProductRequest.RequestDriverDataFormat With {
                        .licenseNumber = rdr("DLNumber"),
                        .licenseState = rdr("DLState"),
                        .cdlStatus = If(rdr("CDL"), "Y", "N"),
                        .reportType = IIf(rdr("MVRReportType") <> "", rdr("MVRReportType"), IIf(rdr("MvrType2") <> "", rdr("MvrType2"), rdr("MvrType"))),
                        .firstName = rdr("FirstName"),
                        .lastName = rdr("LastName"),
                        .birthDate = rdr("DOB"),
                        .quoteback = rdr("requestId"),
                        .requestedClientID = rdr("SuperVisionClientId")
                    })
                End If

                ' quoteback holds the SuperVision_MVRRequest id, which UpdateMVRRequest reads back
                ' from requestDriverData(0).
                requests.Add(New ProductRequest With {
                    .requestDetails = New ProductRequest.RequestDetailsFormat With {
                        .requestClientData = New ProductRequest.RequestClientDataFormat With {
                            .clientID = rdr("SuperVisionAccountNumber"),
                            .destinationUrl = rdr("SuperVisionWebDestination")
                        },
                        .requestDriverData = drivers
                    },
                    .username = rdr("SuperVisionWebLogin"),
                    .password = rdr("SuperVisionWebPassword")
                })

            End While
        End Using
        Return requests
    End Function

    ''' <summary>
    ''' This must run after Send and UpdateMVRRequest, because it overwrites the password on the
    ''' same request object. The request and response are serialized with dates as yyyy-MM-dd and
    ''' null members left out.
    ''' </summary>
    Public Sub EmailMVRError(request As ProductRequest, response As ProductResponse)

        ' tidy up the request so it doesn't send our password outside
        request.password = "[redacted]"

        Dim formatOptions = New JsonSerializerSettings With {
            .DateFormatString = "yyyy-MM-dd",
            .NullValueHandling = NullValueHandling.Ignore
        }
        Dim jsonRQ = JsonConvert.SerializeObject(request, formatOptions)
        Dim jsonRS = JsonConvert.SerializeObject(response, formatOptions)

        Dim body = $"SuperVision responsed to an MVR request with an error.{vbCrLf}{vbCrLf}The request was:{vbCrLf}{jsonRQ}{vbCrLf}{vbCrLf}The response was:{vbCrLf}{jsonRS}{vbCrLf}"

        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()

            ' INSERT ... SELECT FROM Company writes one email row per Company row, with the sender
            ' taken from AutomationServerEmailUser and EmailSent set to 0.
            Dim insEmailCmd = New SqlCommand("INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, AttachmentName, AttachmentData, AttachmentLength)
                SELECT AutomationServerEmailUser, AutomationServerEmailUser, @emailTo, @emailSubject, @emailBody, 0, NULL, NULL, NULL
                FROM Company", conn)
            insEmailCmd.Parameters.AddRange({
                New SqlParameter("emailTo", $"{My.Settings.ClientEmail}"),
                New SqlParameter("emailSubject", "SuperVision AutoServ Fatal Error"), 'subject
                New SqlParameter("emailBody", "")})
            insEmailCmd.Parameters("emailBody").Value = body

            insEmailCmd.ExecuteNonQuery()
        End Using

    End Sub

    ''' <summary>
    ''' The status becomes "Error" whenever the response has errors, whatever requestStatus said.
    ''' Otherwise "Success" is stored as "Sent", a null status as '' and any other value as is. Each
    ''' of these values is non-NULL, so the row leaves the pending set.
    ''' </summary>
    Public Sub UpdateMVRRequest(ByVal request As ProductRequest,
                                    ByVal response As ProductResponse)
        Dim requestId As Integer = request.requestDetails.requestDriverData(0).quoteback

        Dim status As String = response.requestStatus
        Dim sb As New StringBuilder("")

        If Not response.responseErrors Is Nothing AndAlso response.responseErrors.Count > 0 Then
            status = "Error"
            ' save each error based on entries on the response errors list
            For Each respErr In response.responseErrors
                sb.AppendLine(respErr.errorCode + ": " + respErr.errorDescription)
            Next
        End If

        ' ToString never returns Nothing, so with no errors ResponseErrors is stored as '' rather
        ' than NULL; each error adds one "code: description" line.
        Dim strError As String = sb.ToString()

        Using conn = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            ' Record the WS referenceId in the interface table
            Dim cmd = New SqlCommand("UPDATE SuperVision_MVRRequest
                SET RequestStatus=@status, ExternalReference=@externalReference, 
                    QuoteBack=@quoteback, TimeStamp=@timestamp, 
                    ResponseErrors=@responseErrors,ReportType=@ReportType
                WHERE id=@requestId", conn)
            ' Missing optional response fields become NULL columns through DBNull.Value.
            cmd.Parameters.AddRange({
                    New SqlParameter("requestId", requestId),
                    New SqlParameter("status", If(status = "Success", "Sent", If(status, ""))),
                    New SqlParameter("externalReference", If(response.externalReference, DBNull.Value)),
                    New SqlParameter("quoteback", If(response.quoteback, DBNull.Value)),
                    New SqlParameter("timestamp", If(response.timeStamp, DBNull.Value)),
                    New SqlParameter("responseErrors", If(strError, DBNull.Value)),
                    New SqlParameter("ReportType", If(request.requestDetails.requestDriverData(0).reportType, DBNull.Value))})
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
