' Pulls pending MVR requests whose license state resolves to 'LA' from the database, orders each
' one through the EnvocApi client, and stores the returned record as a report with its license
' classes, medical certificate, convictions and accidents. Run drives the cycle. PullMvrsToRequest
' builds the queue, and RequestMvr calls the API and logs the raw response. On success ParseMvr
' writes everything in one transaction; on failure LogErrors marks the request as an error and
' EmailMVRError queues a notice. Initialize must run before GetSyncDelay, because it loads the
' SyncDelay field that GetSyncDelay returns when work is waiting. A request leaves the queue once
' its RequestStatus becomes 'Received' or 'Error'.
Imports Newtonsoft.Json

''' <summary>
''' Service job built on ServiceBase; the base class calls the three overrides, and the private
''' helpers below each open their own connection from My.Settings.ConnectionString.
''' </summary>
Public Class EnvocGetMvrs : Inherits ServiceBase

    ''' <summary>
    ''' Delay loaded once by Initialize and handed out by GetSyncDelay only while unsent requests
    ''' exist.
    ''' </summary>
    Private SyncDelay As Integer

    ''' <summary>
    ''' One queued request as read by PullMvrsToRequest. ErrorDescription is filled only when the
    ''' API reports failure, and then carried to LogErrors and EmailMVRError.
    ''' </summary>
    Public Structure MvrRequestData
        Property requestId As Integer
        Property requestedBy As String
        Property requestedDate As Date?
        Property contractId As Integer
        Property driverId As Integer
        Property customerName As String
        Property dlClass As String
        Property dlNumber As String
        Property ErrorDescription As String
        Property DoNotBill As Boolean
    End Structure

    ''' <summary>
    ''' Reads the delay setting from the Company table; with no WHERE clause, the first row returned
    ''' is the one used.
    ''' </summary>
    Public Overrides Sub Initialize()
        ' get sync delay
        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("SELECT SuperVisionSyncMvrToDelay FROM Company", con)
            Dim reader = cmd.ExecuteReader
            reader.Read()
            ' The stored value is divided by 1000 with floating division, and CInt then rounds to
            ' even, so 1500 becomes 2 and 2500 also becomes 2.
            SyncDelay = CInt(reader("SuperVisionSyncMvrToDelay") / 1000)
        End Using
    End Sub

    Public Overrides Function GetSyncDelay() As Integer
        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()
            ' This count must use the same filter as PullMvrsToRequest, so that a non-zero result
            ' means Run will actually find requests to send.
            Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(r.id)
                FROM SuperVision_MVRRequest r LEFT JOIN Driver d ON d.id=r.driverId
                WHERE ISNULL(r.rDLState, d.DLState) = 'LA'
                
                -- make sure driver has release form
                AND ((ISNULL(d.ID,0)>0 AND ISNULL(d.DocMVRReleaseForm,0)=1) OR ISNULL(D.ID,0)=0)

                  AND r.RequestStatus IS NULL", con)

            ' ExecuteScalar returns an Object that is compared late-bound against 0; any pending
            ' request selects the configured delay.
            If cmd.ExecuteScalar > 0 Then Return SyncDelay
            Return 86400  ' if no orders have been placed, then skip priority time
        End Using
    End Function

    ''' <summary>
    ''' Processes every queued request in order and returns a one-line summary. An exception from
    ''' the API call or the database is not caught here, so it ends the run at that request.
    ''' </summary>
    Public Overrides Function Run() As String
        Dim requestList = PullMvrsToRequest()
        Dim failed As Integer = 0
        For Each r In requestList
            ' RequestMvr takes the request ByRef, so the ErrorDescription it sets is present on r
            ' when EmailMVRError builds the message.
            If Not RequestMvr(r) Then
                EmailMVRError(r)
                failed += 1
            End If
        Next

        ' Successes are derived as total minus failures, e.g. 5 requests with 1 failure reports "4
        ' MVRs requested.  1 errors."
        Return $"MVR Sync to LADPS. {requestList.Count - failed} MVRs requested.  {failed} errors."
    End Function

    ''' <summary>
    ''' Builds the work queue from requests that have no RequestStatus yet. Request-level license
    ''' fields (rDLState, rDLClass, rDLNumber) override the linked driver's values through ISNULL.
    ''' </summary>
    Private Function PullMvrsToRequest() As List(Of MvrRequestData)
        Dim ret As New List(Of MvrRequestData)
        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()

            ' The contract comes from the driver's ContractID when a driver row matches, otherwise
            ' from the request's rContractId; the customer name follows from that contract.
            Dim cmd As New SqlClient.SqlCommand("SELECT req.id requestId, req.driverId, sc.Id contractId, cust.Name customerName,
                    ISNULL(req.rDLClass,d.DLClass) DLClass,
                    ISNULL(req.rDLNumber,d.DLNumber) DLNumber,
                    dateSent, sentBy,ISNULL(DoNotBill,0) AS DoNotBill
                FROM SuperVision_MVRRequest req
                LEFT JOIN Driver d ON d.ID=req.driverId
                LEFT JOIN ServiceContract sc ON sc.ID=ISNULL(d.ContractID,req.rContractId)
                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE ISNULL (req.rDLState,d.DLState) = 'LA'
                
                -- make sure driver has release form
                AND ((ISNULL(d.ID,0)>0 AND ISNULL(d.DocMVRReleaseForm,0)=1) OR ISNULL(D.ID,0)=0)

                  AND req.RequestStatus IS NULL", con)
            Dim reader = cmd.ExecuteReader
            Do While reader.Read()
                ' Nullable columns go through Logic.Conversion helpers. requestId, dlNumber and
                ' DoNotBill are read directly, and DoNotBill is already forced to 0 by ISNULL in
                ' the query.
                ret.Add(New MvrRequestData With {
                            .requestId = reader("requestId"),
                            .requestedBy = Logic.Conversion.ToString(reader("sentBy")),
                            .requestedDate = If(IsDBNull(reader("dateSent")), Nothing, CType(reader("dateSent"), Date?)),
                            .driverId = Logic.Conversion.ToInteger(reader("driverId")),
                            .contractId = Logic.Conversion.ToInteger(reader("contractId")),
                            .customerName = Logic.Conversion.ToString(reader("customerName")),
                            .dlClass = Logic.Conversion.ToString(Trim(reader("dlClass"))),
                            .dlNumber = reader("dlNumber"),
                            .DoNotBill = reader("DoNotBill")
                        })
            Loop
        End Using
        Return ret
    End Function

    ''' <summary>
    ''' Orders one record by license class and number for state 'LA', and returns the API's success
    ''' flag. The caller counts a False result as a failure.
    ''' </summary>
    Private Function RequestMvr(ByRef request As MvrRequestData) As Boolean
        Dim api = New EnvocApi

        Dim resultData = api.purchaseOdr("LiveMVR", request.dlClass, request.dlNumber, "LA")
        ' The raw response is logged before deserialization, so it is kept even if parsing or the
        ' later database writes throw.
        SaveData(resultData)
        Dim result = JsonConvert.DeserializeObject(Of EnvocApi.PurchaseOdrResponse)(resultData)
        If result.success Then
            ParseMvr(request, result)
        Else
            ' handle errors
            request.ErrorDescription = String.Join(vbCrLf, result.errors)
            LogErrors(request)
        End If
        Return result.success
    End Function

    ''' <summary>
    ''' Marking the row 'Error' removes it from the RequestStatus IS NULL queue, so a failed request
    ''' is not retried on later runs.
    ''' </summary>
    Private Sub LogErrors(request As MvrRequestData)
        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("UPDATE SuperVision_MVRRequest
                SET RequestStatus='Error', ResponseErrors=@errors
                WHERE id=@requestId", con)
            cmd.Parameters.AddWithValue("requestId", request.requestId)
            cmd.Parameters.AddWithValue("errors", request.ErrorDescription)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Appends the raw API response text with a server timestamp; one row is written per API call,
    ''' success or not.
    ''' </summary>
    Private Sub SaveData(resultData As String)
        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO EnvocLog (dateCreated,data) VALUES(GETDATE(),@data)", con)
            cmd.Parameters.AddWithValue("data", resultData)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Sends no mail itself: it inserts a row with EmailSent = 0 into the outgoing email table,
    ''' using the Company table's configured sender and the client address from settings.
    ''' </summary>
    Private Sub EmailMVRError(request As MvrRequestData)
        ' User-supplied values and API error text are HTML-encoded before they are placed in the
        ' body.
        Dim dlnumber = Web.HttpUtility.HtmlEncode(request.dlNumber)
        Dim customer = Web.HttpUtility.HtmlEncode(request.customerName)
        Dim errorDescriptions = Web.HttpUtility.HtmlEncode(request.ErrorDescription)

        Dim emailBody As String = $"LADPS responded to an MVR request with an error.{vbCrLf}{vbCrLf}The requested DLNumber was {dlnumber} in contract {request.contractId} - {customer}{vbCrLf}{vbCrLf}The response was {errorDescriptions}."

        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()
            ' The INSERT ... SELECT FROM Company writes one email row per Company row.
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO AutomationServer_EmailsSent (EmailFrom,EmailFromName,EmailTo,EmailSubject,EmailBody,EmailSent)
                SELECT AutomationServerEmailUser,AutomationServerEmailUser,@emailTo,@emailSubject,@emailBody,0
                FROM Company", con)
            cmd.Parameters.AddWithValue("emailTo", My.Settings.ClientEmail)
            cmd.Parameters.AddWithValue("emailSubject", "LADPS AutoServ Fatal Error")
            cmd.Parameters.AddWithValue("emailBody", emailBody)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Opens a connection and transaction around the worker overload. If any insert throws, the
    ''' transaction is disposed without Commit and ADO.NET rolls back, so no partial report is left.
    ''' </summary>
    Private Sub ParseMvr(request As MvrRequestData, result As EnvocApi.PurchaseOdrResponse)
        Using con = New SqlClient.SqlConnection(My.Settings.ConnectionString)
            con.Open()
            Using trans = con.BeginTransaction()
                ParseMvr(request, result, con, trans)
                trans.Commit()
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Writes the report and all child rows with a single reused SqlCommand. Values set for one
    ''' statement stay in place for the next unless reassigned, so the order of assignments matters.
    ''' </summary>
    Private Sub ParseMvr(request As MvrRequestData, result As EnvocApi.PurchaseOdrResponse, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim data = result.data.Value.odr
        Dim cmd As New SqlClient.SqlCommand("", connection, transaction)

        ' Every parameter any statement below refers to is declared up front as NULL. A statement
        ' then only assigns what it needs, and unassigned columns go in as NULL.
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

        ' DoNotBill comes from the request row, so the stored report carries the billing flag
        ' chosen when the request was made.
        cmd.Parameters.Add("DoNotBill", SqlDbType.Bit).Value = request.DoNotBill

        cmd.Parameters.Add("EnvocUnparseOrderData", SqlDbType.VarChar).Value = DBNull.Value

        cmd.Parameters.Add("HazardousMaterialIndicator", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("HardshipIssueDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("SR22Compliance", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("InterlockBeginDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("InterlockEndDate", SqlDbType.Date).Value = DBNull.Value
        cmd.Parameters.Add("Disposition", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("PendingFeeLiteral", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("IssuingAgency", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ArrestCity", SqlDbType.VarChar).Value = DBNull.Value
        cmd.Parameters.Add("ArrestParish", SqlDbType.VarChar).Value = DBNull.Value

        ' A contract or driver id of 0 or less is stored as NULL, which covers requests without a
        ' matching driver or contract.
        cmd.Parameters("_contractId").Value = If(request.contractId > 0, request.contractId, DBNull.Value)
        cmd.Parameters("_driverId").Value = If(request.driverId > 0, request.driverId, DBNull.Value)
        cmd.Parameters("_requestId").Value = request.requestId

        ' parse driver name
        Dim names = data.driverName.Split(" ")
        Dim FirstName As String = If(names.Count >= 2, names(1), Nothing)
        Dim MiddleName As String = If(names.Count >= 3, names(2), Nothing)
        Dim LastName As String = If(names.Count >= 1, names(0), Nothing)

        ' save MVR report
        cmd.CommandText = "INSERT INTO SuperVision_MVRReport (contractId, driverId, receivedDate, ExternalReference, AbstractDate, RequestedBy, ReportId, ClientId, ClientName, DivisionName, DriverReferenceNumber, FirstName, MiddleName, LastName, BirthDate, Gender, EyeColor, Height, Weight, StreetAddress, City, State, PostalCode, LicenseNumber, LicenseState, ClientRiskPoints, ErrorCode, ErrorDescription, NeedsNotificationEmail, NeedsReportEmail, NeedsDriverDoc, NeedsBilled,DoNotBill,EnvocUnparseOrderData,ReportSource)
            VALUES (@_contractid, @_driverId, GETDATE(), @ExternalReference, @AbstractDate, @RequestedBy, @ReportId, '', @ClientName, @DivisionName, @DriverReferenceNumber, @FirstName, @MiddleName, @LastName, @BirthDate, @Gender, @EyeColor, @Height, @Weight, @StreetAddress, @City, @State, @PostalCode, @LicenseNumber, @LicenseState, @ClientRiskPoints, @ErrorCode, @ErrorDescription, 0, 1, 1, 1,@DoNotBill,@EnvocUnparseOrderData,'[Envoc]');
            SELECT @@IDENTITY;"
        cmd.Parameters("ExternalReference").Value = DBNull.Value
        cmd.Parameters("AbstractDate").Value = data.currentDate
        ' The API's order id is stored as ReportId here and later as the request's
        ' ExternalReference.
        cmd.Parameters("ReportId").Value = result.data.Value.id
        cmd.Parameters("RequestedBy").Value = request.requestedBy
        cmd.Parameters("ClientName").Value = "OBDAVIO"
        cmd.Parameters("DivisionName").Value = request.customerName
        cmd.Parameters("DivisionTag").Value = DBNull.Value
        cmd.Parameters("DriverReferenceNumber").Value = DBNull.Value
        cmd.Parameters("FirstName").Value = If(FirstName, DBNull.Value)
        cmd.Parameters("MiddleName").Value = If(MiddleName, DBNull.Value)
        cmd.Parameters("LastName").Value = If(LastName, DBNull.Value)
        ' Date.Parse depends on the current culture and throws on an unparseable value, which
        ' rolls back the whole report.
        cmd.Parameters("BirthDate").Value = Date.Parse(data.dateOfBirth)
        cmd.Parameters("Gender").Value = data.sex
        cmd.Parameters("EyeColor").Value = DBNull.Value
        cmd.Parameters("Height").Value = DBNull.Value
        cmd.Parameters("Weight").Value = DBNull.Value
        cmd.Parameters("StreetAddress").Value = data.driverAddress
        cmd.Parameters("City").Value = data.driverCity
        cmd.Parameters("State").Value = "LA"
        cmd.Parameters("PostalCode").Value = data.driverZipCode
        cmd.Parameters("LicenseNumber").Value = data.driversLicenseNumber
        cmd.Parameters("LicenseState").Value = "LA"
        cmd.Parameters("CDLStatus").Value = If(data.cdlStatus, DBNull.Value)
        cmd.Parameters("ClientRiskPoints").Value = DBNull.Value
        cmd.Parameters("ClientRiskCategory").Value = DBNull.Value
        cmd.Parameters("ClientRiskScore").Value = DBNull.Value
        cmd.Parameters("ErrorCode").Value = DBNull.Value
        cmd.Parameters("ErrorDescription").Value = DBNull.Value

        ' The unparsed order text is stored as "" when absent and cut to its first 2500 characters
        ' when longer, e.g. 3000 characters become 2500.
        Dim UnparsedOdrVal As String = result.data.Value.unparsedOdr
        If UnparsedOdrVal Is Nothing Then
            UnparsedOdrVal = ""
        Else
            If UnparsedOdrVal <> "" Then
                If Len(UnparsedOdrVal) > 2500 Then
                    UnparsedOdrVal = Left(UnparsedOdrVal, 2500)
                End If
            End If
        End If
        cmd.Parameters("EnvocUnparseOrderData").Value = UnparsedOdrVal

        ' The report identity feeds @_reportId in the class, medical certificate, incident and
        ' alert inserts, so the header must be inserted first.
        cmd.Parameters("_reportId").Value = cmd.ExecuteScalar()


        ' The class insert is reused for the license class and for the learner's permit class;
        ' restriction and endorsement rows hang off whichever class id was inserted last.
        Dim classInsertQuery = "INSERT INTO SuperVision_Class (reportId, Code, Description, Type, Status, IssueDate, ExpirationDate, OriginalIssueDate)
            VALUES (@_reportId, @Code, @Description, @Type, @Status, @IssueDate, @ExpirationDate, @OriginalIssueDate);
            SELECT @@IDENTITY;"
        Dim restrictionInsertQuery = "INSERT INTO SuperVision_Restriction (classId, [Text]) VALUES (@_classId, @Text)"
        Dim endorsementInsertQuery = "INSERT INTO SuperVision_Endorsement (classId, [Text]) VALUES (@_classId, @Text)"

        ' save license class
        cmd.CommandText = classInsertQuery
        cmd.Parameters("Code").Value = data.licenseClass
        cmd.Parameters("Description").Value = data.licenseClass
        ' A class is typed COMMERCIAL when the response has any CDL status, otherwise PERSONAL.
        cmd.Parameters("Type").Value = If(String.IsNullOrEmpty(data.cdlStatus), "PERSONAL", "COMMERCIAL")
        cmd.Parameters("Status").Value = data.driverStatus
        cmd.Parameters("IssueDate").Value = data.dateOfIssuance
        cmd.Parameters("ExpirationDate").Value = data.dateOfExpiration
        ' _classId must be set before the restriction and endorsement inserts, which link to it.
        cmd.Parameters("_classId").Value = cmd.ExecuteScalar()

        ' save class restrictions
        If Not String.IsNullOrEmpty(data.restrictions) Then
            cmd.CommandText = restrictionInsertQuery
            cmd.Parameters("Text").Value = data.restrictions
            cmd.ExecuteNonQuery()
        End If
        ' save class endorsements
        If Not String.IsNullOrEmpty(data.endorsements) Then
            cmd.CommandText = endorsementInsertQuery
            cmd.Parameters("Text").Value = data.endorsements
            cmd.ExecuteNonQuery()
        End If

        ' save CLP class
        If Not String.IsNullOrEmpty(data.commercialLearnersPermitStatus) Then
            cmd.CommandText = classInsertQuery
            cmd.Parameters("Code").Value = data.commercialLearnersPermitClass
            cmd.Parameters("Description").Value = data.commercialLearnersPermitClass
            cmd.Parameters("Type").Value = "COMMERCIAL"
            cmd.Parameters("Status").Value = data.commercialLearnersPermitStatus
            ' IssueDate is cleared explicitly because the previous class insert left the license
            ' issue date in this shared parameter.
            cmd.Parameters("IssueDate").Value = DBNull.Value
            cmd.Parameters("ExpirationDate").Value = data.commercialLearnersPermitExpirationDate
            cmd.Parameters("_classId").Value = cmd.ExecuteScalar()

            ' save class restrictions
            If Not String.IsNullOrEmpty(data.commercialLearnersPermitRestrictions) Then
                cmd.CommandText = restrictionInsertQuery
                cmd.Parameters("Text").Value = data.commercialLearnersPermitRestrictions
                cmd.ExecuteNonQuery()
            End If
            ' save class endorsements
            If Not String.IsNullOrEmpty(data.commercialLearnersPermitEndorsements) Then
                cmd.CommandText = endorsementInsertQuery
                cmd.Parameters("Text").Value = data.commercialLearnersPermitEndorsements
                cmd.ExecuteNonQuery()
            End If
        End If

        ' save medical certificate
        If Not String.IsNullOrEmpty(data.medicalCertificateStatus) Then
            ' The medical certificate row is written only when a certificate status exists;
            ' columns not assigned below keep the NULL set at the start.
            cmd.CommandText = "INSERT INTO SuperVision_MedicalCertificate (reportId,ExpirationDate,Status,SelfCertificate,Description,IssueDate,SelfCertifDate,CommercialType,DateOnRecord,Location,VarianceIssueDate,VarianceExpDate,VarianceRescindedDate,WaiverIssueDate,WaiverExpDate,SkillPerfEvalIssueDate,SkillPerfEvalExpDate,Restrictions,MedicalCertificateSourceID,ExaminerFirstName,ExaminerMiddleName,ExaminerLastName,ExaminerSuffix,ExaminerMDLicenseNo,ExaminerMDLicJurisd,ExaminerSpecialty,ExaminerMDRegistryNo,ExaminerPhoneNo,Miscellaneous)
                VALUES (@_reportId,@ExpirationDate,@Status,@SelfCertificate,@Description,@IssueDate,@SelfCertifDate,@CommercialType,@DateOnRecord,@Location,@VarianceIssueDate,@VarianceExpDate,@VarianceRescindedDate,@WaiverIssueDate,@WaiverExpDate,@SkillPerfEvalIssueDate,@SkillPerfEvalExpDate,@Restrictions,@MedicalCertificateSourceID,@ExaminerFirstName,@ExaminerMiddleName,@ExaminerLastName,@ExaminerSuffix,@ExaminerMDLicenseNo,@ExaminerMDLicJurisd,@ExaminerSpecialty,@ExaminerMDRegistryNo,@ExaminerPhoneNo,@Miscellaneous)"
            ' Nullable dates become NULL when empty rather than a default date.
            cmd.Parameters("ExpirationDate").Value = If(data.medicalCertificateExpirationDate.HasValue, CType(data.medicalCertificateExpirationDate.Value, DateTime), DBNull.Value)
            cmd.Parameters("Status").Value = If(Not String.IsNullOrEmpty(data.medicalCertificateStatus), data.medicalCertificateStatus, DBNull.Value)
            cmd.Parameters("SelfCertificate").Value = data.driverSelfCertification
            cmd.Parameters("Description").Value = DBNull.Value
            cmd.Parameters("IssueDate").Value = If(data.medicalCertificateEffectiveDate.HasValue, CType(data.medicalCertificateEffectiveDate.Value, DateTime), DBNull.Value)
            cmd.Parameters("VarianceIssueDate").Value = If(data.varianceEffectiveDate.HasValue, CType(data.varianceEffectiveDate.Value, DateTime), DBNull.Value)
            cmd.Parameters("VarianceExpDate").Value = If(data.varianceExpirationDate.HasValue, CType(data.varianceExpirationDate.Value, DateTime), DBNull.Value)
            cmd.Parameters("Restrictions").Value = data.medicalCertificateRestrictions
            cmd.Parameters("ExaminerFirstName").Value = data.medicalExaminerFirstName
            cmd.Parameters("ExaminerMiddleName").Value = data.medicalExaminerMiddleName
            cmd.Parameters("ExaminerLastName").Value = data.medicalExaminerLastName
            cmd.Parameters("ExaminerSuffix").Value = data.medicalExaminerSuffix
            cmd.Parameters("ExaminerMDLicenseNo").Value = data.medicalExaminerLicenseNumber
            cmd.Parameters("ExaminerMDLicJurisd").Value = data.medicalExaminerJurisdiction
            cmd.Parameters("ExaminerSpecialty").Value = data.medicalExaminerSpecialty
            cmd.Parameters("ExaminerMDRegistryNo").Value = data.medicalExaminerNationalRegNumber
            ' Phone parts are joined as prefix(area)number, e.g. "1", "555" and "0100" give
            ' "1(555)0100".
            cmd.Parameters("ExaminerPhoneNo").Value = String.Format("{0}({1}){2}", data.medicalExaminerPhonePrefix, data.medicalExaminerAreaCode, data.medicalExaminerPhoneNumber)
            cmd.ExecuteNonQuery()
        End If

        ' These shared parameters are reset before the incident loop because earlier class inserts
        ' left a class type in Type.
        cmd.Parameters("Type").Value = DBNull.Value
        cmd.Parameters("StatePoints").Value = DBNull.Value
        cmd.Parameters("CommercialIncident").Value = DBNull.Value
        cmd.Parameters("AcknowledgementDate").Value = DBNull.Value
        cmd.Parameters("AcknowledgedByFirstName").Value = DBNull.Value
        cmd.Parameters("AcknowledgedByLastName").Value = DBNull.Value
        cmd.Parameters("AcknowledgementStatus").Value = DBNull.Value
        cmd.Parameters("AlertId").Value = DBNull.Value
        cmd.Parameters("RiskPoints").Value = DBNull.Value
        ' Each conviction becomes one incident row, with its suspension details stored as typed
        ' attribute rows under the new incident id.
        For Each oconv In data.convictions
            cmd.CommandText = "INSERT INTO SuperVision_Incident (reportId,Type,ViolSusDate,ConvReinsDate,StateDescription,StatePoints,CommercialIncident,AcknowledgementDate,AcknowledgedByFirstName,AcknowledgedByLastName,AcknowledgementStatus,AlertId,RiskPoints,
            HazardousMaterialIndicator,HardshipIssueDate,SR22Compliance,InterlockBeginDate,InterlockEndDate,Disposition,PendingFeeLiteral,IssuingAgency,ArrestCity,ArrestParish)
            VALUES (@_reportId,@Type,@ViolSusDate,@ConvReinsDate,@StateDescription,@StatePoints,@CommercialIncident,@AcknowledgementDate,@AcknowledgedByFirstName,@AcknowledgedByLastName,@AcknowledgementStatus,@AlertId,@RiskPoints,
            @HazardousMaterialIndicator,@HardshipIssueDate,@SR22Compliance,@InterlockBeginDate,@InterlockEndDate,@Disposition,@PendingFeeLiteral,@IssuingAgency,@ArrestCity,@ArrestParish);
            SELECT @@IDENTITY;"
            ' Type must be cleared for each conviction because the suspension loop below sets it
            ' to attribute names.
            cmd.Parameters("Type").Value = DBNull.Value
            cmd.Parameters("ViolSusDate").Value = oconv.dateOfViolation
            cmd.Parameters("ConvReinsDate").Value = oconv.dateOfConviction
            ' The fee line is added only when the fee, minus surrounding '$' signs, is numeric;
            ' e.g. "$25.00" is checked as "25.00" and appended as "Fee: $25.00", while "N/A" is
            ' left out.
            cmd.Parameters("StateDescription").Value = oconv.violation & vbCrLf & "Court: " & oconv.courtLiteral & vbCrLf & "Vehicle Type: " & oconv.vehicleType & If(IsNumeric(oconv.feeAmount.Trim("$")), vbCrLf & "Fee: " & oconv.feeAmount, "")

            ' Free-text fields are capped at their first 100 characters with Left.
            cmd.Parameters("HazardousMaterialIndicator").Value = Left(oconv.hazardousMaterialIndicator, 100)
            cmd.Parameters("HardshipIssueDate").Value = If(oconv.hardshipIssueDate.HasValue, oconv.hardshipIssueDate, DBNull.Value)
            cmd.Parameters("SR22Compliance").Value = Left(oconv.sr22Compliance, 100)
            cmd.Parameters("InterlockBeginDate").Value = If(oconv.interlockBeginDate.HasValue, oconv.interlockBeginDate, DBNull.Value)
            cmd.Parameters("InterlockEndDate").Value = If(oconv.interlockEndDate.HasValue, oconv.interlockEndDate, DBNull.Value)
            cmd.Parameters("Disposition").Value = Left(oconv.disposition, 100)
            cmd.Parameters("PendingFeeLiteral").Value = Left(oconv.pendingFeeLiteral, 100)
            cmd.Parameters("IssuingAgency").Value = Left(oconv.issuingAgency, 100)
            cmd.Parameters("ArrestCity").Value = Left(oconv.arrestCity, 100)
            cmd.Parameters("ArrestParish").Value = Left(oconv.arrestParish, 100)

            ' The new incident identity is kept in _incidentId for the attribute rows that follow.
            cmd.Parameters("_incidentId").Value = cmd.ExecuteScalar()
            ' Each suspension can add up to four attribute rows, one per field present, all
            ' sharing the same incident id.
            For Each susp In oconv.suspensions
                cmd.CommandText = "INSERT INTO SuperVision_IncidentAttribute (incidentId,Type,[Text]) VALUES (@_incidentId,@Type,@Text)"
                ' In VB a Nothing string equals "", so a missing day count is skipped as well as
                ' an empty one.
                If susp.suspendOrDisqualDays <> "" Then

                    cmd.Parameters("Type").Value = "suspendOrDisqualDays"
                    cmd.Parameters("Text").Value = susp.suspendOrDisqualDays
                    cmd.ExecuteNonQuery()
                End If

                If susp.suspendOrDisqualBeginDate.HasValue Then
                    cmd.Parameters("Type").Value = "suspendOrDisqualBeginDate"
                    cmd.Parameters("Text").Value = susp.suspendOrDisqualBeginDate
                    cmd.ExecuteNonQuery()
                End If

                If susp.suspendOrDisqualEndDate.HasValue Then
                    cmd.Parameters("Type").Value = "suspendOrDisqualEndDate"
                    cmd.Parameters("Text").Value = susp.suspendOrDisqualEndDate
                    cmd.ExecuteNonQuery()
                End If

                If susp.reinstateDate.HasValue Then
                    cmd.Parameters("Type").Value = "reinstateDate"
                    cmd.Parameters("Text").Value = susp.reinstateDate
                    cmd.ExecuteNonQuery()
                End If

            Next

        Next

        ' Accidents are stored as additional alerts. The command text is set once because nothing
        ' else inside this loop changes it, and the acknowledgement and risk parameters are still
        ' NULL from the reset before the incidents.
        cmd.CommandText = "INSERT INTO SuperVision_AdditionalAlert (reportId,Date,Description,AcknowledgementDate,AcknowledgedByFirstName,AcknowledgedByLastName,AcknowledgementStatus,AlertId,RiskPoints)
            VALUES (@_reportId,@Date,@Description,@AcknowledgementDate,@AcknowledgedByFirstName,@AcknowledgedByLastName,@AcknowledgementStatus,@AlertId,@RiskPoints);
            SELECT @@IDENTITY;"

        For Each oacc In data.accidents
            cmd.Parameters("Date").Value = oacc.dateOfAccident
            ' All accident details are folded into one multi-line Description, one "Label: value"
            ' line each, with the case number made by joining its prefix and suffix.
            cmd.Parameters("Description").Value = "Accident" & vbCrLf & "Severity: " & oacc.severity & vbCrLf & "Parish: " & oacc.accidentParish & vbCrLf & _
                "Installment Agreement: " & oacc.installmentAgreementIndicator & vbCrLf & _
                "Case No: " & oacc.caseNumberAlphaPrefix + oacc.caseNumberNumericSuffix & vbCrLf & _
                "License Plate: " & oacc.licensePlate & vbCrLf & _
                "VIN: " & oacc.vin & vbCrLf & _
                "DriverOwner: " & oacc.driverOrOwnerOrBoth & vbCrLf & _
                "Safety Compliance: " & oacc.safetyCompliance & vbCrLf & _
                "Judgement: " & oacc.judgement
            ' ExecuteNonQuery ignores the identity selected at the end of the statement, since no
            ' rows are linked to an alert.
            cmd.ExecuteNonQuery()
        Next

        ' update MVR request
        cmd.CommandText = "UPDATE SuperVision_MVRRequest
            SET RequestStatus='Received', reportId=@_reportId, ExternalReference=@ExternalReference
            WHERE id=@_requestId"
        cmd.Parameters("ExternalReference").Value = result.data.Value.id
        cmd.ExecuteNonQuery()

    End Sub

End Class
