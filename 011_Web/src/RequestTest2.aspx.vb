' Lets a client who holds the "Request Drug Test" permission on a contract order a drug and/or
' alcohol test for a driver, find nearby collection sites, and submit the order. Page_Load reads
' cid and tid on every request, checks access, and seeds the form on first load, prefilling it
' from an existing test when tid is given. btnSearch_Click turns the entered address into a
' latitude and longitude and points dsClinics at a distance-filtered vendor query. Choosing a
' vendor row in gvClinics calls ScheduleTest. ScheduleTest inserts a DrugAlcoholTestRequest row,
' may book the test with the i3 service through BackgroundCheckRequest and SendPost (logging to
' obviVioLog), and queues a confirmation email, with a PDF form attached when needed. One open
' SqlConnection is passed to every helper, and a single SqlCommand is reused for several
' statements.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Web
Imports obviVio
Imports Logic
Imports ReportingClass
Imports System.Web.UI.WebControls

Public Class RequestTest2
    Inherits System.Web.UI.Page

    '   PROPERTIES

    Public Property contractId As Integer
    ''' <summary>
    ''' Both IDs are re-read from the query string on every request, postbacks included, because
    ''' Page_Load runs before control event handlers; btnCancel_Click and ScheduleTest rely on
    ''' contractId having been set there.
    ''' </summary>
    Public Property testId As Integer
    Private _AddressPosition As GoogleMapWeb.GeoPosition

    ' i3 Screen URLS and credentials
    Dim i3PostURL As String = My.Settings.obviVio_LiveSchedPostURL
    ''' <summary>
    ''' Basic-auth credentials used by SendPost; _CreateRequest reads the same two settings directly
    ''' into BackgroundCheckRequest.
    ''' </summary>
    Dim i3UserName As String = My.Settings.obviVio_LiveUserId
    Dim i3UserPW As String = My.Settings.obviVio_LivePassword

    Protected Sub Page_Load() Handles Me.Load

        ' Every failure below lands in the Catch, which logs it and redirects to the error page
        ' with the logged ID; this includes the 403 for a missing permission and a test from
        ' another contract.
        Try
            ' GET CONTRACT ID
            contractId = Conversion.ToInteger(Request.Params("cid"))
            testId = Conversion.ToInteger(Request.Params("tid"))

            ' VERIFY CONTRACT AND PERMISSION

            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            ' The permission check runs on every request, so a postback from a user without
            ' "Request Drug Test" is refused too.
            If Not permissions.Contains("Request Drug Test") Then Throw New HttpException(403, "Forbidden")
            Master.SetParentPage("DrugAlcoholTests.aspx?cid=" & contractId)

            If Me.Page.IsPostBack = False Then
                ' Prepends one blank ListItem so no reason is preselected; each reason's Value
                ' becomes the display text and its Key the submitted value.
                ddlReason.Items.AddRange({New ListItem()}.Concat(DrugAlcoholTestType.ListDrug.Select(Function(reason) New ListItem(reason.Value, reason.Key))).ToArray())

                ' CHECK IF WE ARE WORKING ON AN EXISTING TEST
                If testId > 0 Then

                    ' Prefill runs before the defaults below. Those defaults touch only order
                    ' expiry, test date, notes, eCCF and miles, none of which _Prefill sets, so
                    ' nothing it loads is overwritten.
                    _Prefill(testId)
                End If
                ' Order expiry defaults to seven days after today's date; for example, a request
                ' made on the 3rd of a month expires on the 10th.
                txtOrderExpires.Text = DateAdd(DateInterval.Day, 7, Now.Date).FormatForHtml5
                txtTestDate.Text = Now.Date.FormatForHtml5()
                txtNotes.Text = "Please send copy 4 of CCF to Northwind Screening . Fax 555-010-0100"

                ' CHECK BOXES AS DETAULT
                chkECCF.Checked = True
                ' Default search radius in miles; btnSearch_Click parses this with CDbl, so it
                ' must stay numeric.
                txtMiles.Text = "25"
            End If

        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

    ''' <summary>
    ''' The CommandArgument must be the vendor ID as numeric text, because CLng is applied outside
    ''' any Try.
    ''' </summary>
    Private Sub gvClinics_OnRowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvClinics.RowCommand
        ' HANDLE CLICK OF SEARCH
        If e.CommandName = "SelectVendor" Then

            Dim VendorID As String
            VendorID = CType(e.CommandArgument, String)

            ScheduleTest(CLng(VendorID))
        End If
    End Sub

    ''' <summary>
    ''' Does all the work for one submitted request on one open connection. It reads the vendor's
    ''' flags, inserts the request row, optionally books the test electronically, decides whether a
    ''' printable form is needed, and queues the confirmation email. The command object is reused,
    ''' so parameters added earlier stay attached when its text changes.
    ''' </summary>
    Private Sub ScheduleTest(ByVal VendorID As Long)

        Try
            Using connection As System.Data.SqlClient.SqlConnection = New SqlConnection(Database.ConnectionString)
                connection.Open()

                ' ISNULL maps missing values to '' or 0, so the reads below get strings and a
                ' boolean instead of DBNull.
                Dim command As SqlCommand = New SqlCommand("SELECT ISNULL(obvivioID,'') AS i3ID,ISNULL(Vendor.ECCF,0) AS eCCF,ISNULL(i3CollectionSiteLinkID,'') AS i3CollectionSiteLinkID FROM Vendor WHERE ID=@VendorID", connection)
                command.Parameters.Add("VendorID", SqlDbType.BigInt)
                Dim eCCF As Boolean = False
                Dim i3ID As String = ""
                Dim i3CollectionSiteLinkID As String = ""
                command.Parameters("VendorID").Value = VendorID
                Using reader As SqlDataReader = command.ExecuteReader()
                    ' An unknown vendor ID throws here and goes to the error page before anything
                    ' is inserted.
                    If Not reader.Read() Then Throw New Exception("Invalid Vendor Id")
                    eCCF = reader("ECCF")
                    i3ID = CType(reader("i3ID"), String)
                    i3CollectionSiteLinkID = CType(reader("i3CollectionSiteLinkID"), String)
                End Using

                ' CREATE A ROW IN DRUGALCOHOLTESTREQUEST
                Dim testsReqID As Long = 0
                Dim reqResult As String = ""
                Dim schedUrl As String = ""
                command.CommandText = "INSERT INTO DrugAlcoholTestRequest (ContractID, DrugTestType, AlcoholTestType, TestReason, TestExpireDate, FederalAgency, Observed, VendorID,  DriverFName, DriverMName, DriverLName, DriverDLNumber, DriverDLState, DriverDOB, DriverPhone1, DriverPhone2, DriverEmail1, DriverEmail2, DriverAddress1, DriverAddress2, DriverCity, DriverState, DriverZip, Notes, RequestDate, RequestBy)
                                    VALUES (@ContractID, @DrugTestType, @AlcoholTestType, @TestReason, @TestExpireDate, @FederalAgency, @Observed, @VendorID, @DriverFName, @DriverMName, @DriverLName, @DriverDLNumber, @DriverDLState, @DriverDOB, @DriverPhone1, @DriverPhone2, @DriverEmail1, @DriverEmail2, @DriverAddress1, @DriverAddress2, @DriverCity, @DriverState, @DriverZip, @Notes, GETDATE(), @RequestBy);SELECT scope_identity();"

                command.Parameters.AddWithValue("ContractID", contractId)
                command.Parameters.AddWithValue("DrugTestType", ddlTestTypeDrug.SelectedValue)
                command.Parameters.AddWithValue("AlcoholTestType", ddlTestTypeAlcohol.SelectedValue)
                command.Parameters.AddWithValue("TestReason", ddlReason.SelectedValue)
                command.Parameters.AddWithValue("TestExpireDate", txtOrderExpires.Text)
                command.Parameters.AddWithValue("FederalAgency", ddlFederalAgency.SelectedValue)
                command.Parameters.AddWithValue("Observed", ddlObservedCollectionRequired.SelectedValue)
                command.Parameters.AddWithValue("DriverFName", txtNameFirst.Text)
                command.Parameters.AddWithValue("DriverMName", txtNameMiddle.Text)
                command.Parameters.AddWithValue("DriverLName", txtNameLast.Text)
                command.Parameters.AddWithValue("DriverDLNumber", txtDLNumber.Text)
                command.Parameters.AddWithValue("DriverDLState", ddlDLState.SelectedValue)
                command.Parameters.AddWithValue("DriverDOB", txtDateBirth.Text)
                command.Parameters.AddWithValue("DriverPhone1", txtPhone.Text)
                command.Parameters.AddWithValue("DriverPhone2", txtPhone2.Text)
                command.Parameters.AddWithValue("DriverEmail1", txtEmail.Text)
                command.Parameters.AddWithValue("DriverEmail2", txtEmailCC.Text)
                command.Parameters.AddWithValue("DriverAddress1", txtAddress.Text)
                command.Parameters.AddWithValue("DriverAddress2", txtAddress2.Text)
                command.Parameters.AddWithValue("DriverCity", txtCity.Text)
                command.Parameters.AddWithValue("DriverState", ddlState.SelectedValue)
                command.Parameters.AddWithValue("DriverZip", txtZip.Text)
                command.Parameters.AddWithValue("Notes", txtNotes.Text)
                command.Parameters.AddWithValue("RequestBy", Master.CurrentClient.Username)
                ' The SELECT scope_identity() appended to the INSERT returns the new request ID.
                ' The later UPDATEs and the report use that ID.
                testsReqID = command.ExecuteScalar()

                ' Electronic booking happens only when all three conditions hold: the vendor is
                ' eCCF, a drug test other than "None" was chosen, and the vendor has a site link
                ' ID (NULL was mapped to ''). Otherwise reqResult and schedUrl stay empty.
                If eCCF And ddlTestTypeDrug.SelectedValue <> "None" And i3CollectionSiteLinkID <> "" Then
                    ' POST TO I3

                    Dim logId As Integer = _CreateLogEntry(connection)
                    ' The log row is created first so its ID can become the request's ReferenceId.
                    ' The payload is written to that row before Send and the raw reply after it,
                    ' so both sides of the exchange share one log ID.
                    Dim request = _CreateRequest(connection)
                    request.ReferenceId = logId
                    _UpdateLogPayload(request.payload, logId, connection)
                    Dim result As String = request.Send(False)
                    _UpdateLogResponse(result, logId, connection)
                    Dim response As New BackgroundCheckResponse(result)

                    ' An empty ErrorReason counts as acceptance. The reference IDs and scheduling
                    ' URL are stored, and the site is then booked by HTTP POST. Otherwise the
                    ' error is stored as Result, reported by email, and rethrown.
                    If String.IsNullOrEmpty(response.ErrorReason) Then
                        command.CommandText = "UPDATE DrugAlcoholTestRequest SET i3TestIDProvider=@i3TestIDProvider,i3TestIDClient=@i3TestIDClient,i3TestSchedUrl=@i3TestSchedUrl,Result='Success' WHERE ID=@ID"
                        ' ID is added here and stays on the command, so the Result UPDATE that
                        ' follows reuses it without adding it again.
                        command.Parameters.AddWithValue("ID", testsReqID)
                        command.Parameters.AddWithValue("i3TestIDProvider", response.ProviderReferenceId)
                        command.Parameters.AddWithValue("i3TestIDClient", response.ClientReferenceId)
                        command.Parameters.AddWithValue("i3TestSchedUrl", response.SchedulingUrl)
                        command.ExecuteNonQuery()
                        schedUrl = response.SchedulingUrl

                        ' POST TO I3 VIA HTTP POST

                        reqResult = ScheduleTestWithI3ViaPost(response.ProviderReferenceId, i3CollectionSiteLinkID)

                        command.CommandText = "UPDATE DrugAlcoholTestRequest SET Result=@Result WHERE ID=@ID"

                        ' Only this exact JSON text counts as booked, and it is then stored as
                        ' "Success". Any other reply, including SendPost's "ERROR ..." text, is
                        ' stored verbatim and clears schedUrl. That empties the #SCHEDULEURL#
                        ' token and triggers the report condition below.
                        If reqResult = "{""success"":true,""message"":"""",""scheduled"":true}" Then
                            reqResult = "Success"
                        Else
                            schedUrl = ""
                        End If
                        command.Parameters.AddWithValue("Result", reqResult)
                        command.ExecuteNonQuery()
                    Else
                        command.CommandText = "UPDATE DrugAlcoholTestRequest SET Result=@Result WHERE ID=@ID"
                        ' This path never ran the success branch, so ID is added here.
                        command.Parameters.AddWithValue("ID", testsReqID)
                        command.Parameters.AddWithValue("Result", response.ErrorReason)
                        command.ExecuteNonQuery()

                        Dim sMsg As String = ""
                        sMsg = "Client Name: " & request.CustomerName & vbCrLf
                        sMsg = sMsg & "Contract ID: " & contractId & vbCrLf
                        sMsg = sMsg & "Applicant: " & request.ApplicantLastName & ", " & request.ApplicantFirstName & vbCrLf
                        sMsg = sMsg & "Error: " & response.ErrorReason

                        ' The internal notice is queued before the throw. The Catch then logs and
                        ' redirects, so no confirmation email to the driver is queued.
                        _EmailError(sMsg, connection)
                        Throw New Exception(response.ErrorReason)
                    End If
                End If

                ' GET COMPANY INFO FOR REPORTS

                Dim generateReport As Boolean = False
                Dim rptOut = Nothing
                ' A printable form is built for any alcohol test, and for a drug test unless it
                ' was booked electronically. Example: drug chosen, alcohol "None", eCCF vendor and
                ' reqResult "Success" gives no form; the same vendor without a site link ID leaves
                ' reqResult "" and gives a form.
                If Me.ddlTestTypeAlcohol.SelectedValue <> "None" Or (Me.ddlTestTypeDrug.SelectedValue <> "None" And (eCCF = False Or reqResult <> "Success")) Then
                    ' Reads only the first Company row. Its city line is built as "City, ST Zip"
                    ' with trailing hyphens and spaces trimmed from the zip, e.g. "12345-" becomes
                    ' "12345".
                    Dim cmCompany As New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", connection)
                    Dim reCompany As SqlDataReader = cmCompany.ExecuteReader()
                    reCompany.Read()
                    Dim OurCompanyInfo As New ReportingClass.SetupClass(Database.ConnectionString, reCompany("name"),
                                                          reCompany("address1"),
                                                          CStr(reCompany("city")) & ", " & reCompany("state") & " " & CStr(reCompany("zip")).TrimEnd("-"c, " "c),
                                                          reCompany("phone"))
                    reCompany.Close()
                    ' rptOut is late bound; Item1 is later used as the attachment length and Item2
                    ' as its data.
                    rptOut = Reporting.DrugAlcoholTestRequestReportPrint(OurCompanyInfo, testsReqID)
                    generateReport = True
                End If

                ' The email template also comes from the first Company row. Its values are read by
                ' ordinal position, so the column order in this SELECT matters.
                command.CommandText = "SELECT emailDrugTestScheduledFromId, emailDrugTestScheduledSubject, emailDrugTestScheduledBody,emailDrugTestScheduledisHTML FROM Company"
                Dim emlId As Integer
                Dim emlSubject As String
                Dim emlBody As String
                Dim emlisHTML As Boolean

                Using drCustomerEmails As SqlDataReader = command.ExecuteReader()

                    drCustomerEmails.Read()
                    emlId = drCustomerEmails(0)
                    emlSubject = drCustomerEmails(1)
                    emlBody = drCustomerEmails(2)
                    emlisHTML = drCustomerEmails(3)

                End Using

                command.CommandText = "SELECT Name FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE sc.ID=@contractId"
                ' With the LEFT JOIN, a contract without a customer yields NULL. Convert.ToString
                ' turns NULL, or no row at all, into an empty name.
                Dim emlCustomerName As String = Convert.ToString(command.ExecuteScalar)

                ' Tokens appear in templates as #KEY#. TESTID always gets the fixed text shown,
                ' and SCHEDULEURL is empty unless booking succeeded.
                Dim emailTokens As New Dictionary(Of String, String) From {
                        {"CONTRACTID", contractId},
                        {"CUSTOMERNAME", emlCustomerName},
                        {"TESTID", "No Test Created in CAMS"},
                        {"DRIVERNAME", txtNameFirst.Text & " " & txtNameLast.Text},
                        {"SCHEDULEURL", schedUrl}
                    }

                ' Each token is replaced in both subject and body, e.g. "Driver: #DRIVERNAME#"
                ' with first name A and last name B becomes "Driver: A B"; tokens not in the
                ' dictionary are left as written.
                For Each emailToken In emailTokens
                    emlSubject = emlSubject.Replace("#" & emailToken.Key & "#", emailToken.Value)
                    emlBody = emlBody.Replace("#" & emailToken.Key & "#", emailToken.Value)
                Next

                ' Apostrophes are stripped after substitution, so they are also removed from
                ' inserted values such as customer or driver names.
                emlSubject = emlSubject.Replace("'", "")
                emlBody = emlBody.Replace("'", "")
                ' Both branches queue the same message; the second adds the PDF from rptOut, which
                ' is filled only when generateReport is True.
                If generateReport = False Then
                    Dim email As New AutomationServer_EmailsSent() With {
                            .EmailFromId = emlId,
                            .EmailTo = String.Join(";", {txtEmail.Text, txtEmailCC.Text, "garvinex@northwind-screening.example"}.Except({""})),
                            .EmailSubject = emlSubject,
                            .KeepSubject = True,
                            .EmailBody = emlBody,
                            .isHTML = emlisHTML
                        }
                    email.Create(connection)
                Else
                    Dim email As New AutomationServer_EmailsSent() With {
                            .EmailFromId = emlId,
                            .EmailTo = String.Join(";", {txtEmail.Text, txtEmailCC.Text, "garvinex@northwind-screening.example"}.Except({""})),
                            .EmailSubject = emlSubject,
                            .KeepSubject = True,
                            .EmailBody = emlBody,
                            .EmailAttachmentName = "ControlledSubstanceAuthForm.pdf",
                            .EmailAttachmentData = rptOut.Item2,
                            .EmailAttachmentLength = rptOut.Item1,
                            .isHTML = emlisHTML
                        }
                    email.Create(connection)
                End If
            End Using


        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)

        End Try

        ' DISPLAY SUCCESS MESSAGE
        phSubmitted.Visible = True
        ' Reached after the Using block completes; hides the form and shows the submitted panel.
        phForm.Visible = False

    End Sub

    ''' <summary>
    ''' Books the collection site for an accepted order and returns SendPost's text unchanged.
    ''' ScheduleTest compares that text against its expected success reply.
    ''' </summary>
    Private Function ScheduleTestWithI3ViaPost(ByVal RefID As String, ByVal SiteLinkID As String) As String
        Dim mthd As String = "POST"
        ' The body is built by concatenation, e.g. RefID "R1" and SiteLinkID "S9" give
        ' {"case_number":"R1","collection_site_link_id":"S9"}.
        Dim body As String = "{""case_number"":""" & RefID & """,""collection_site_link_id"":""" & SiteLinkID & """}"

        Dim encoding As New System.Text.UTF8Encoding()
        Dim bytes As Byte() = encoding.GetBytes(body)

        ' i3PostURL must be an absolute URI, because the Uri constructor throws otherwise and that
        ' call is outside SendPost's Try.
        Dim uri As New Uri(i3PostURL)

        Dim jsonResponse As String = SendPost(uri, bytes, "application/json", mthd)

        Return jsonResponse

    End Function

    ''' <summary>
    ''' Sends the bytes with Basic authentication and returns the response body. It never throws:
    ''' any failure, including an HTTP error status, comes back as "ERROR " followed by the
    ''' exception text.
    ''' </summary>
    Private Function SendPost(ByVal uri As Uri, ByVal jsonDataBytes() As Byte, ByVal contentType As String, ByVal method As String) As String

        Dim ret As String = ""

        Try
            Dim Request As WebRequest
            Dim Response As HttpWebResponse

            Request = WebRequest.Create(uri)
            Request.ContentType = contentType
            Request.Method = method

            Dim base64credentials As String
            ' The credential is the Base64 of the UTF-8 bytes of "user:password", e.g. "u:p" gives
            ' "dTpw".
            base64credentials = System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(i3UserName & ":" & i3UserPW))

            Request.Headers.Add("Authorization", "Basic " & base64credentials)

            Dim requestStream As Stream
            ' The body is written and the stream closed before GetResponse sends the request.
            requestStream = Request.GetRequestStream()
            requestStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            requestStream.Close()

            Response = CType(Request.GetResponse(), HttpWebResponse)

            Using Response
                Using Reader As StreamReader = New StreamReader(Response.GetResponseStream())

                    Dim Data As String
                    Data = Reader.ReadToEnd

                    ret = Data
                End Using
            End Using

        Catch e As Exception
            Dim webEx As WebException = TryCast(e, WebException)
            ' An HTTP error status leaves an open response on the WebException, and closing it
            ' here releases the connection.
            If webEx IsNot Nothing AndAlso webEx.Response IsNot Nothing Then webEx.Response.Close()
            ret = "ERROR " + e.ToString
        Finally

        End Try
        Return ret

    End Function

    Private Sub ddltesttype_click() Handles ddlTestTypeDrug.SelectedIndexChanged
        ' Federal agency and observed collection are editable only for the "TCDOTU" drug type. Any
        ' other choice resets them to "" and 0 and locks them, so those values reach the INSERT
        ' and _CreateRequest.
        If ddlTestTypeDrug.SelectedValue = "TCDOTU" Then
            ddlFederalAgency.Enabled = True
            ddlObservedCollectionRequired.Enabled = True
        Else
            ddlFederalAgency.SelectedValue = ""
            ddlObservedCollectionRequired.SelectedValue = 0
            ddlFederalAgency.Enabled = False
            ddlObservedCollectionRequired.Enabled = False
        End If
    End Sub
    Private Sub ddltesttypeAlcohol_click() Handles ddlTestTypeAlcohol.SelectedIndexChanged
        ' Choosing any alcohol test checks and locks the breath-alcohol filter, so the clinic
        ' search returns only vendors flagged for breath alcohol testing; "None" clears and
        ' unlocks it.
        If ddlTestTypeAlcohol.SelectedValue = "None" Then
            chkAlcohol.Checked = False
            chkAlcohol.Enabled = True
        Else
            chkAlcohol.Checked = True
            chkAlcohol.Enabled = False
        End If
    End Sub
    Private Sub btnCancel_Click() Handles btnCancel.Click
        ' contractId was set by Page_Load earlier in this same request.
        Response.Redirect("DrugAlcoholTests.aspx?cid=" & contractId)
    End Sub
    ''' <summary>
    ''' Only configures dsClinics: its connection, query text and parameter defaults. No query runs
    ''' in this method.
    ''' </summary>
    Private Sub btnSearch_Click() Handles btnSearch.Click

        Dim street As String = txtAddress.Text
        Dim city As String = txtCity.Text
        Dim state As String = ddlState.SelectedValue
        Dim zip As String = txtZip.Text

        ' Mirrors ddltesttypeAlcohol_click, but tests SelectedIndex above 0 rather than the "None"
        ' value.
        If ddlTestTypeAlcohol.SelectedIndex > 0 Then
            chkAlcohol.Checked = True
            chkAlcohol.Enabled = False
        Else
            chkAlcohol.Enabled = True
        End If

        ' When street, city, state and zip are all blank or whitespace, the search stops here and
        ' dsClinics keeps its previous settings.
        If 0 = (street + city + state + zip).Trim.Length Then Exit Sub

        _AddressPosition = GoogleMapWeb.GetLocation(street, city, state, zip, Nothing)

        ' Converts the radius at 1609.34 m per mile, so 25 miles gives 40233.5 m; CDbl throws if
        ' txtMiles is not numeric.
        Dim meters As Double = CDbl(txtMiles.Text) * 1609.34

        ' lat_rho and lon_mu are meters per degree of latitude and longitude at the address
        ' latitude, computed from cosine series of that latitude in radians. At latitude 0,
        ' lat_rho ≈ 110574.27 and lon_mu ≈ 111319.46.
        Dim lat_rho As Double = 111132.92 + -559.82 * Math.Cos(2 * (2 * Math.PI / 360 * _AddressPosition.Latitude)) + 1.175 * Math.Cos(4 * (2 * Math.PI / 360 * _AddressPosition.Latitude)) + -0.0023 * Math.Cos(6 * (2 * Math.PI / 360 * _AddressPosition.Latitude))
        Dim lon_mu As Double = 111412.84 * Math.Cos((2 * Math.PI / 360 * _AddressPosition.Latitude)) + -93.5 * Math.Cos(3 * (2 * Math.PI / 360 * _AddressPosition.Latitude)) + 0.118 * Math.Cos(5 * (2 * Math.PI / 360 * _AddressPosition.Latitude))
        ' These give the radius in degrees for the bounding box. 40233.5 m at latitude 0 is about
        ' 0.364° of latitude and 0.361° of longitude. At latitude 60, lon_mu ≈ 55800, so the
        ' longitude half-width grows to about 0.721°.
        Dim radLat As Double = meters / lat_rho
        Dim radLong As Double = meters / lon_mu

        dsClinics.ConnectionString = Database.ConnectionString
        ' The query repeats the per-degree series inline. The degree box narrows rows first. The
        ' planar distance sqrt(mDeltaLat² + mDeltaLon²), divided by 1609.34, must not exceed
        ' @Miles, and rows are ordered by it; miDelta is that distance rounded to whole miles.
        ' Flags of 0 mean no filter, 1 requires the vendor flag, and ExcludeFromSearch vendors
        ' never appear.
        dsClinics.SelectCommand = "SELECT ID,Name,Address1,City+', '+State+' '+Zip AS CityStateZip,Phone1,Latitude,Longitude,
 FORMAT(CAST(TimeOpen AS DateTime),'h:mm tt')+' - '+FORMAT(CAST(TimeClosed AS DateTime),'h:mm tt') [Hours],ISNULL(obvivioID,'') AS i3ID,ISNULL(Vendor.ECCF,0) AS eCCF,@ContractID as ContractID,
 ABS(Latitude - @latitude) AS degDeltaLat,
 ABS(Longitude - @longitude) AS degDeltaLon,
 ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))) as mDeltaLat,
 ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))) as mDeltaLon,
 Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))) as mDelta,
 ROUND(Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34,0) as miDelta
 FROM Vendor WHERE ISNULL(ExcludeFromSearch,0)=0
 AND (@eCCF=0 OR (@eCCF=1 AND ISNULL(Vendor.ECCF,0)=1))
 AND (@BreathAlcoholTesting=0 OR (@BreathAlcoholTesting=1 AND ISNULL(Vendor.BreathAlcoholTesting,0)=1))
 AND ABS(Latitude-@latitude) <= @radiusLat
 AND ABS(Longitude-@longitude) <= @radiusLong
 AND Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34 <= @Miles
 ORDER BY  Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34
"
        ' Each name set here must already exist in dsClinics.SelectParameters; values are assigned
        ' as text defaults.
        dsClinics.SelectParameters("ContractID").DefaultValue = contractId
        dsClinics.SelectParameters("miles").DefaultValue = CDbl(txtMiles.Text)
        ' Flags are passed as 1 or 0 to match the @eCCF=1 and @BreathAlcoholTesting=1 tests in the
        ' query.
        dsClinics.SelectParameters("breathAlcoholTesting").DefaultValue = IIf(chkAlcohol.Checked, 1, 0)
        dsClinics.SelectParameters("afterHoursTesting").DefaultValue = 0
        dsClinics.SelectParameters("eCCF").DefaultValue = IIf(chkECCF.Checked, 1, 0)
        dsClinics.SelectParameters("truckTrailerParkingAvailable").DefaultValue = 0

        dsClinics.SelectParameters("latitude").DefaultValue = _AddressPosition.Latitude
        dsClinics.SelectParameters("longitude").DefaultValue = _AddressPosition.Longitude
        ' These are the degree half-widths computed above, compared in the query with the absolute
        ' latitude and longitude differences.
        dsClinics.SelectParameters("radiusLat").DefaultValue = radLat
        dsClinics.SelectParameters("radiusLong").DefaultValue = radLong

    End Sub
    ''' <summary>
    ''' Fills the form from an existing test of this contract; a test from another contract throws.
    ''' Values from a linked Driver record replace the name and licence parsed from the test itself.
    ''' </summary>
    Private Sub _Prefill(ByVal testId As Integer)

        Dim test As New DrugAlcoholTest(testId)
        If test.contractID <> contractId Then Throw New Exception("Drug test not found in contract.")

        ' FIRST, NAME
        Dim name() As String, lastFirstMiddle As String
        ' A name with a comma is read as "Last, First Middle": "X, Y Z" gives last "X", first "Y",
        ' middle "Z". Only the first two words after the comma are used, and the last-name part is
        ' not trimmed.
        If test.driverName.Contains(",") Then
            name = Split(test.driverName, ",")
            txtNameLast.Text = name(0)
            lastFirstMiddle = name(1).Trim
            If lastFirstMiddle.Contains(" ") Then
                name = Split(lastFirstMiddle, " ")
                txtNameFirst.Text = name(0)
                txtNameMiddle.Text = name(1)
            Else
                txtNameFirst.Text = lastFirstMiddle
            End If
        Else
            ' Without a comma, one word sets only the first name and two set first and last. Three
            ' or more take the second word as middle and the final word as last, e.g. "A B C D"
            ' gives A, B, D.
            Dim nameParts() As String = Split(test.driverName, " ")
            txtNameFirst.Text = nameParts.First
            If nameParts.Length = 2 Then
                txtNameLast.Text = nameParts.Last
            ElseIf nameParts.Length > 2 Then
                txtNameMiddle.Text = nameParts(1)
                txtNameLast.Text = nameParts.Last
            End If
        End If

        ddlReason.SelectedValue = test.testTypeID
        txtDLNumber.Text = test.dlNumber
        ddlDLState.SelectedValue = test.dlState
        ' The home-state list starts from the licence state; a linked driver's own state overrides
        ' it below.
        ddlState.SelectedValue = test.dlState
        If test.isDot = True Then ddlFederalAgency.SelectedValue = "FMCSA"

        ' A linked driver's name, licence, birth date, contact details and address override
        ' everything parsed above.
        If test.driverID > 0 Then
            Dim driver As New Driver(test.driverID)
            txtNameFirst.Text = driver.firstName
            txtNameMiddle.Text = driver.middleName
            txtNameLast.Text = driver.lastName
            txtDLNumber.Text = driver.dlNumber
            ddlDLState.SelectedValue = driver.dlState
            txtDateBirth.Text = driver.dob.FormatForHtml5
            txtPhone.Text = driver.phone1
            txtEmail.Text = driver.email
            txtAddress.Text = driver.address1
            txtAddress2.Text = driver.address2
            txtCity.Text = driver.city
            ddlState.SelectedValue = driver.state
            txtZip.Text = driver.zip
        End If

        ' Selects the reason again, using the ID that DrugAlcoholTestType returns for the test's
        ' type ID.
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Dim command As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE ID=@typeId", connection)
            command.Parameters.AddWithValue("typeId", test.testTypeID)
            ddlReason.SelectedValue = command.ExecuteScalar
        End Using
    End Sub
    ''' <summary>
    ''' Creates or reloads a DrugAlcoholTest from the form and the i3 response, links it to a driver
    ''' of this contract by licence number, and saves it in its own transaction. The test is always
    ''' marked Scheduled and not billable, with ProviderReferenceId stored as obviVioId.
    ''' </summary>
    Private Function _CreateOurTest(ByVal response As BackgroundCheckResponse, ByVal connection As SqlConnection) As DrugAlcoholTest
        Dim test As DrugAlcoholTest
        If testId > 0 Then
            test = New DrugAlcoholTest(testId)
        Else
            test = New DrugAlcoholTest()
        End If

        With test
            .testDate = Conversion.ToDate(txtTestDate.Text)
            .testTypeID = ddlReason.SelectedValue
            .collectionFacilityID = 0 ' ALL TESTS OUTSOURCED
            .contractID = contractId
            .billable = False ' CLIENT HAS OPTION TO BILL
            .notes = txtNotes.Text
            .status = "Scheduled"
            .dlNumber = txtDLNumber.Text
            .dlState = ddlState.SelectedValue
            .obviVioId = response.ProviderReferenceId
        End With

        ' HOOK UP WITH DRIVER ID
        Try
            ' Builds FullName as "First Middle Last Suffix". LTrim closes the gap when MiddleName
            ' is NULL, and the VB Trim removes the trailing space when Suffix is NULL, e.g. First
            ' "A" and Last "C" alone give "A C".
            Dim cmDriver As New SqlCommand("SELECT Id, ContractID, (FirstName+' '+LTrim(ISNULL(MiddleName,'')+' '+LastName)+' '+ISNULL(Suffix,'')) AS FullName, SSN
                FROM Driver WHERE Terminated=0 AND DLNumber=@dlNumber AND ContractId=@contractId", connection)
            cmDriver.Parameters.AddWithValue("dlNumber", txtDLNumber.Text)
            cmDriver.Parameters.AddWithValue("contractId", contractId)
            Using reader As SqlDataReader = cmDriver.ExecuteReader()
                ' A single active driver with this licence in this contract is linked. A second
                ' match throws, and no match keeps driverID 0 with the entered first and last
                ' name.
                If reader.Read() Then
                    test.driverID = reader("ID")
                    test.driverName = CType(reader("FullName"), String).Trim
                    If reader.Read Then
                        Throw New Exception("More than one active driver found for DLNumber.")
                    End If
                Else ' NO DRIVER -- JUST USE ENTERED NAME
                    test.driverID = 0
                    test.driverName = $"{txtNameFirst.Text} {txtNameLast.Text}"
                End If
            End Using
        Catch ex As Exception
            ' A lookup failure queues an internal error email and rethrows, so the test is never
            ' saved.
            _EmailError("The drug test was requested, but an error occurred: " & ex.Message, connection)
            Throw
        End Try

        ' Commits only if Save returns normally; an exception disposes the transaction without
        ' committing.
        Using trans As SqlTransaction = connection.BeginTransaction
            test.Save("[Web: " & Master.CurrentClient.Username & "]", connection, trans)
            trans.Commit()
        End Using

        Return test
    End Function
    ''' <summary>
    ''' Queues a notice to a fixed internal address on the caller's connection; unlike the
    ''' confirmation emails, it sets no sender ID.
    ''' </summary>
    Private Sub _EmailError(ByVal message As String, ByVal connection As SqlConnection)
        Dim email As New AutomationServer_EmailsSent With {
            .EmailTo = "garvinex@northwind-screening.example",
            .EmailSubject = "Drug Test Request Error",
            .EmailBody = message
        }
        email.Create(connection)
    End Sub
    ''' <summary>
    ''' Maps an i3 test name back to the local DrugAlcoholTestType ID, the reverse of
    ''' _UsToI3_Reason.
    ''' </summary>
    Private Function _GetOurTestTypeId(ByVal i3Name As String, ByVal connection As SqlConnection) As Integer
        Dim cmd As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE i3Name=@i3Name", connection)
        cmd.Parameters.AddWithValue("i3Name", i3Name)
        Return cmd.ExecuteScalar
    End Function
    ''' <summary>
    ''' Combines the contract's org ID, lab account and location code with the form fields; a
    ''' contract ID with no ServiceContract row throws. ApplicantSSN gets the licence state followed
    ''' by the licence number, e.g. "TX" and "123" give "TX123".
    ''' </summary>
    Private Function _CreateRequest(ByVal connection As SqlConnection) As BackgroundCheckRequest
        Dim cmd As New SqlCommand("", connection)
        cmd.Parameters.Add("itemId", SqlDbType.BigInt)

        ' Get contract info
        cmd.CommandText = "SELECT sc.obviVioOrgId, sc.LabAccountNumber, cust.Name, sc.obviVioLocationCode
            FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
            WHERE sc.ID=@itemId"
        cmd.Parameters("itemId").Value = contractId

        Dim custName As String, custOrgId As String, LabAccountNumber As String, LocationCode As String
        Using reader As SqlDataReader = cmd.ExecuteReader()
            If Not reader.Read() Then Throw New Exception("Invalid Contract Id")
            custName = CType(reader("Name"), String)
            custOrgId = CType(reader("obviVioOrgId"), String)
            LabAccountNumber = CType(reader("LabAccountNumber"), String)
            LocationCode = CType(reader("obviVioLocationCode"), String)
        End Using

        ' A lab account beginning with "DOT" loses that prefix and the surrounding spaces: "DOT
        ' 12345" becomes "12345".
        If LabAccountNumber.StartsWith("DOT") Then LabAccountNumber = Mid(LabAccountNumber, 4).Trim

        ' Create request object
        Dim request As New BackgroundCheckRequest() With {
            .userId = My.Settings.obviVio_LiveUserId,
            .password = My.Settings.obviVio_LivePassword,
            .CustomerName = custName,
            .CustomerOrgId = custOrgId,
            .ApplicantFirstName = txtNameFirst.Text,
            .ApplicantMiddleName = txtNameMiddle.Text,
            .ApplicantLastName = txtNameLast.Text,
            .ApplicantTelephone = txtPhone.Text,
            .ApplicantCountry = "US",
            .ApplicantZipCode = txtZip.Text,
            .ApplicantState = ddlState.SelectedValue,
            .ApplicantCity = txtCity.Text,
            .ApplicantStreet = txtAddress.Text,
            .ApplicantStreet2 = txtAddress2.Text,
            .ApplicantSSN = ddlDLState.SelectedValue & txtDLNumber.Text,
            .LocationReferenceId = LocationCode,
            .LabAccountNumber = LabAccountNumber,
            .IntegrationPartnerName = "NORTHWIND SCREENING",
            .ReasonForTest = _UsToI3_Reason(ddlReason.SelectedValue, connection),
            .TestTypePackageCode = ddlTestTypeDrug.SelectedValue,
            .ExpirationDate = Conversion.ToDate(txtOrderExpires.Text),
            .DotAgency = ddlFederalAgency.SelectedValue,
            .ObservedCollectionRequired = Conversion.ToBoolean(ddlObservedCollectionRequired.SelectedValue)
        }

        ' Return it
        Return request
    End Function
    ''' <summary>
    ''' Inserts a log row with an empty payload and returns its identity as Integer, so the ID
    ''' exists before the request is built.
    ''' </summary>
    Private Function _CreateLogEntry(ByVal connection As SqlConnection) As Integer
        ' Create an empty record so we can store the id into the request and response for troubleshooting and reporting.
        Dim cmd As New SqlCommand("INSERT INTO obviVioLog (timestamp,direction,method,payload)
            VALUES (GETDATE(),'out','BackgroundCheck','');
            SELECT @@IDENTITY;", connection)
        Return cmd.ExecuteScalar
    End Function
    ''' <summary>
    ''' Both log updates find the row by the ID from _CreateLogEntry, so they must run after it.
    ''' </summary>
    Private Sub _UpdateLogPayload(ByVal payload As String, ByVal logId As Integer, ByVal connection As SqlConnection)
        Dim cmd As New SqlCommand("UPDATE obviVioLog SET payload=@payload WHERE id=@logId", connection)
        cmd.Parameters.AddWithValue("logId", logId)
        cmd.Parameters.AddWithValue("payload", payload)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Stores Send's raw reply on the same row, error replies included.
    ''' </summary>
    Private Sub _UpdateLogResponse(ByVal response As String, ByVal logId As Integer, ByVal connection As SqlConnection)
        Dim cmd As New SqlCommand("UPDATE obviVioLog SET response=@response WHERE id=@logId", connection)
        cmd.Parameters.AddWithValue("logId", logId)
        cmd.Parameters.AddWithValue("response", response)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Returns the i3Name of the selected reason type; ExecuteScalar yields Nothing when no row has
    ''' that ID.
    ''' </summary>
    Private Function _UsToI3_Reason(ByVal reasonId As Integer, ByVal connection As SqlConnection) As String
        Dim cmd As New SqlCommand("SELECT i3Name FROM DrugAlcoholTestType WHERE id=@typeId", connection)
        cmd.Parameters.AddWithValue("typeId", reasonId)
        Return cmd.ExecuteScalar
    End Function
End Class
