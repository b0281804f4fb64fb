' Records a drug or alcohol test request for a service contract, registers drug tests with the
' i3/obviVio web service, and lets the user pick a collection clinic. The Search button drives the
' chain: CreateDBRecord inserts the request row and stores its ID in session, and Createi3Record
' sends the check request and stores the provider reference and scheduling URL in session.
' GetSiteListFromI3ViaPost and ProcessSiteData then refresh the request's site rows, and a radius
' query binds nearby vendors to the grid. Choosing a grid row calls ScheduleTest, which schedules
' when possible, records the result, queues a notification email and clears those session keys.
' Session values carry state between the two postbacks, so Search must run before a row is chosen.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls
Imports Logic
Partial Public Class RequestTest3
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Parsed from the "cid" query parameter on every load; Page_Load checks that the client may
    ''' access it, and every later query is scoped by it.
    ''' </summary>
    Public Property contractId As Integer
    ''' <summary>
    ''' Parsed from the "tid" query parameter; a value above zero makes the first load copy fields
    ''' from that existing test.
    ''' </summary>
    Public Property testId As Integer
    ''' <summary>
    ''' The i3 endpoint settings are read when the page object is built, so they are loaded on every
    ''' request.
    ''' </summary>
    Dim i3PostScheduleURL As String = My.Settings.obviVio_LiveSchedPostURL
    Dim i3PostSiteURL As String = My.Settings.obviVio_LiveSitesPostURL
    ''' <summary>
    ''' Used by SendPost as the basic-auth credentials for both i3 POST calls.
    ''' </summary>
    Dim i3UserName As String = My.Settings.obviVio_LiveUserId
    Dim i3UserPW As String = My.Settings.obviVio_LivePassword
    ''' <summary>
    ''' Set only on the first load, from the customer's flag; it decides whether the extra
    ''' drug-screen option is added to the list.
    ''' </summary>
    Public Property DrugTest10PanelOption As Boolean = False

    ''' <summary>
    ''' While True, CreateDBRecord always inserts a new request row and btnSearch always calls
    ''' Createi3Record, whatever the session already holds.
    ''' </summary>
    Private AlwaysCreateRecord As Boolean = True


    ''' <summary>
    ''' Any failure here, including the 403 thrown for a missing permission, is caught below, so the
    ''' user is sent to the logged error page rather than getting a bare status code.
    ''' </summary>
    Protected Sub Page_Load() Handles Me.Load

        Try
            contractId = Conversion.ToInteger(Request.Params("cid"))
            testId = Conversion.ToInteger(Request.Params("tid"))
            ' Runs on every request, postbacks included, before any data is read, so a tampered
            ' cid cannot reach the handlers below.
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions = Master.CurrentClient.Permissions
            If Not permissions.Contains("Request Drug Test") Then Throw New HttpException(403, "Forbidden")
            ' Sets the page that the master treats as this page's parent, pointing back to the
            ' contract's test list.
            Master.SetParentPage("DrugAlcoholTests.aspx?cid=" & contractId)
            ' List items and defaults are built only on the first load; postbacks rely on view
            ' state to keep them.
            If Not Page.IsPostBack Then
                ' A blank item goes first so no reason is preselected; each remaining item shows
                ' the reason's Value and posts its Key.
                ddlReason.Items.AddRange(New ListItem() {New ListItem()}.Concat(DrugAlcoholTestType.ListDrug().Select(Function(reason) New ListItem(reason.Value, reason.Key))).ToArray)
                ' Runs after the reason list is filled because _Prefill sets its SelectedValue;
                ' any exception it throws, such as a test from another contract, goes to the catch
                ' below.
                If testId > 0 Then _Prefill(testId)
                'Determine whether Forensic non-DOT 10 panel drug screen is available 
                Using connection As New SqlConnection(Database.ConnectionString)
                    connection.Open()
                    ' ISNULL turns a null flag into 0; if the contract row is missing,
                    ' ExecuteScalar returns Nothing, which CBool turns into False.
                    Dim command As New SqlCommand("SELECT ISNULL(i310PanelDrugTestOption,0) AS i310PanelDrugTestOption
                        FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerId 
                        WHERE sc.ID=@contractId", connection)

                    command.Parameters.AddWithValue("contractId", contractId)
                    DrugTest10PanelOption = CBool(command.ExecuteScalar())
                End Using
                If DrugTest10PanelOption = True Then
                    ' Added after _Prefill runs, so a prefilled test never selects this option.
                    ddlTestTypeDrug.Items.Add(New ListItem("Forensic Non-DOT 10 Panel Drug Screen", "TC10UOXYMDMA"))
                End If
                ' The order expiry defaults to seven days after today's date, formatted for an
                ' HTML5 date input.
                txtOrderExpires.Text = DateAdd(DateInterval.Day, 7, Now.Date).FormatForHtml5
                txtTestDate.Text = Now.Date.FormatForHtml5
                txtNotes.Text = "Please send copy 4 of CCF to Example Testing Co. Fax 555-0100"
                ' eCCF starts checked, which makes the clinic search require a site row returned
                ' by the service for this request.
                chkECCF.Checked = True
                ' Default search radius in miles; btnSearch parses it with CDbl, so it must stay
                ' numeric.
                txtMiles.Text = "25"
            End If

        Catch ex As Exception
            ' Logs the exception and sends the user to the error page showing the logged ID.
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub gvClinics_OnRowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvClinics.RowCommand
        ' The argument is the CommandData column of the clinic query, in the form
        ' "VendorID,SiteLinkID,eCCF,RequestID,ProviderReferenceID".
        If e.CommandName = "SelectVendor" Then
            Dim arguments As String = CStr(e.CommandArgument)
            Dim splitargument As String() = Split(arguments, ",")
            ' For example "12,345,1,678,ABC" becomes ScheduleTest(12, "345", True, "678", "ABC");
            ' CBool accepts the "1" or "0" that SQL casts the eCCF bit to.
            ScheduleTest(CLng(splitargument(0)), splitargument(1), CBool(splitargument(2)), splitargument(3), splitargument(4))
        End If
    End Sub

    ''' <summary>
    ''' Handles a clinic choice: it confirms the request belongs to this contract, schedules with i3
    ''' when electronic ordering applies, and saves the outcome on the request row. It then builds
    ''' the authorization PDF when needed, queues the notification email and resets the session keys
    ''' that btnSearch set. Every failure is logged and redirected, and the submitted panel is shown
    ''' afterwards.
    ''' </summary>
    Private Sub ScheduleTest(VendorID As Long, i3CollectionSiteLinkID As String, eCCF As Boolean, RequestID As String, ProviderReferenceID As String)

        Try


            Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
                Connection.Open()
                ' RequestID comes from the posted command argument, so it is checked against the
                ' contract before anything is written.
                Dim requestCheck As New SqlClient.SqlCommand("SELECT COUNT(*) FROM DrugAlcoholTestRequest WHERE ID=@ID AND ContractID=@ContractID", Connection)
                requestCheck.Parameters.AddWithValue("ID", RequestID)
                requestCheck.Parameters.AddWithValue("ContractID", contractId)
                If CInt(requestCheck.ExecuteScalar()) = 0 Then Throw New Exception("Drug test request not found in contract.")

                ' Built now but run only after resultMsg is known; the same command object is
                ' reused below for the email and customer-name queries.
                Dim command As New SqlClient.SqlCommand("UPDATE DrugAlcoholTestRequest SET Result=@Result,i3CollectionSiteLinkID=@i3CollectionSiteLinkID,VendorID=@VendorID WHERE ID=@ID", Connection)
                Dim resultMsg As String = "Not Processed"
                ' Scheduling goes through i3 only for an eCCF vendor with a drug test and a
                ' nonzero site link ID; otherwise the Result stays "Not Processed".
                If eCCF = True And ddlTestTypeDrug.SelectedValue <> "None" And i3CollectionSiteLinkID <> "0" Then
                    ' Returns either the service's response body or SendPost's "ERROR ..." text.
                    resultMsg = ScheduleTestWithI3ViaPost(ProviderReferenceID, i3CollectionSiteLinkID)

                    ' Only this exact response text counts as success; any other text, errors
                    ' included, is stored as the Result as it stands.
                    If resultMsg = "{""success"":true,""message"":"""",""scheduled"":true}" Then
                        resultMsg = "Success"
                    End If

                Else
                    ' Clearing the scheduling URL empties the SCHEDULEURL token in the email when
                    ' the test was not scheduled through i3.
                    Session("SchedulingUrl") = ""
                    'Requesting the test without using i3webservice.
                End If

                command.Parameters.AddWithValue("Result", resultMsg)
                command.Parameters.AddWithValue("i3CollectionSiteLinkID", i3CollectionSiteLinkID)
                command.Parameters.AddWithValue("ID", RequestID)
                command.Parameters.AddWithValue("VendorID", VendorID)
                ' Stores the outcome text, the chosen site link ID and the vendor on the request
                ' row.
                command.ExecuteNonQuery()

                'Determine whether there is an alcohol or drug test in the request
                Dim AlcoholDrugTestPresent As Boolean = False
                ' Late bound: Item1 is read as the PDF length and Item2 as its bytes when the
                ' attachment is built.
                Dim pdfData As Object = Nothing
                ' And binds tighter than Or, so a selected alcohol test always produces the PDF,
                ' while a drug test alone does so only when eCCF is off or scheduling did not
                ' return Success.
                If ddlTestTypeAlcohol.SelectedValue <> "None" Or ddlTestTypeDrug.SelectedValue <> "None" And (Not eCCF Or resultMsg <> "Success") Then
                    ' Reads the first row of Company as the letterhead for the report.
                    Dim setupCmd As New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", Connection)
                    Dim setupReader As SqlDataReader = setupCmd.ExecuteReader
                    setupReader.Read()
                    ' The third line is "city, state zip" with trailing dashes and spaces trimmed
                    ' from the zip, so "12345- " prints as "12345".
                    Dim companySetup As New ReportingClass.SetupClass(Database.ConnectionString, CStr(setupReader("name")), CStr(setupReader("address1")), CStr(CStr(setupReader("city")) & ", " & setupReader("state") & " " & CStr(setupReader("zip")).TrimEnd({"-"c, " "c})), CStr(setupReader("phone")))
                    setupReader.Close()
                    pdfData = ReportingClass.Reporting.DrugAlcoholTestRequestReportPrint(companySetup, CLng(RequestID))
                    ' Marks that pdfData was filled, which selects the email branch that carries
                    ' the attachment.
                    AlcoholDrugTestPresent = True
                End If

                'Send email with copy of record
                'Send email message now that drug test request is being worked on
                command.CommandText = "SELECT emailDrugTestScheduledFromId, emailDrugTestScheduledSubject, emailDrugTestScheduledBody,emailDrugTestScheduledisHTML FROM Company"
                ' The template columns are read from the first Company row; CInt, CStr and CBool
                ' throw if any of them is null.
                Dim emailFromId As Integer
                Dim emailSubject As String
                Dim emailBody As String
                Dim emailIsHTML As Boolean
                Using reader As SqlDataReader = command.ExecuteReader()
                    reader.Read()
                    emailFromId = CInt(reader(0))
                    emailSubject = CStr(reader(1))
                    emailBody = CStr(reader(2))
                    emailIsHTML = CBool(reader(3))
                End Using

                'Retreive Contract Name to use as token
                command.CommandText = "SELECT Name FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE sc.ID=@contractId"
                ' The parameters from the UPDATE stay attached to the reused command; this SELECT
                ' only references contractId.
                command.Parameters.AddWithValue("contractId", contractId)
                ' Convert.ToString gives an empty string when no row or a null name comes back.
                Dim customerName As String = Convert.ToString(command.ExecuteScalar())

                ' Each key is replaced wherever it appears as #KEY# in both subject and body;
                ' SCHEDULEURL holds whatever ScheduleTest or Createi3Record left in session.
                Dim tokens As New Dictionary(Of String, String) From {
                    {"CONTRACTID", CStr(contractId)},
                    {"CUSTOMERNAME", customerName},
                    {"TESTID", "No Test Created in CAMS"},
                    {"DRIVERNAME", txtNameFirst.Text & " " & txtNameLast.Text},
                    {"SCHEDULEURL", CStr(Session("SchedulingUrl"))}
                }

                For Each dt In tokens
                    emailSubject = emailSubject.Replace("#" & dt.Key & "#", dt.Value)
                    emailBody = emailBody.Replace("#" & dt.Key & "#", dt.Value)
                Next

                ' Apostrophes are removed from the finished subject and body after token
                ' replacement, so values substituted in lose them too.
                emailSubject = emailSubject.Replace("'", "")
                emailBody = emailBody.Replace("'", "")

                ' The two branches queue the same message; only the attachment fields differ.
                If Not AlcoholDrugTestPresent Then
                    Dim emailServerMessage As New Logic.AutomationServer_EmailsSent
                    emailServerMessage.EmailFromId = emailFromId
                    ' Except drops empty entries and also removes duplicates, so an address typed
                    ' in both boxes is listed once.
                    emailServerMessage.EmailTo = String.Join(";", New String() {txtEmail.Text, txtEmailCC.Text, "support@company.example"}.Except({""}))
                    emailServerMessage.EmailSubject = emailSubject
                    emailServerMessage.KeepSubject = True
                    emailServerMessage.EmailBody = emailBody
                    emailServerMessage.isHTML = emailIsHTML
                    ' Create runs on the same open connection, so the email is queued before the
                    ' connection is disposed.
                    emailServerMessage.Create(Connection)
                Else
                    Dim emailServerMessage As New Logic.AutomationServer_EmailsSent
                    emailServerMessage.EmailFromId = emailFromId
                    emailServerMessage.EmailTo = String.Join(";", New String() {txtEmail.Text, txtEmailCC.Text, "support@company.example"}.Except({""}))
                    emailServerMessage.EmailSubject = emailSubject
                    emailServerMessage.KeepSubject = True
                    emailServerMessage.EmailBody = emailBody
                    emailServerMessage.EmailAttachmentName = "ControlledSubstanceAuthForm.pdf"
                    ' The attachment name is fixed whatever test types were chosen.
                    emailServerMessage.EmailAttachmentData = pdfData.Item2
                    emailServerMessage.EmailAttachmentLength = CLng(pdfData.Item1)
                    emailServerMessage.isHTML = emailIsHTML
                    emailServerMessage.Create(Connection)
                End If


                ' Resets the keys btnSearch filled, so a later row click cannot reuse this
                ' request's values.
                Session("RequestID") = 0
                Session("ProviderReferenceId") = ""
                Session("ClientReferenceId") = ""
                Session("SchedulingUrl") = ""
            End Using
        Catch ex As Exception
            ' The panel switch below runs only when no redirect happened.
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try

        ' Hides the form and shows the confirmation once the request has been processed.
        phSubmitted.Visible = True
        phForm.Visible = False
    End Sub

    ''' <summary>
    ''' Sends {"case_number": RefID, "collection_site_link_id": SiteLinkID} as UTF-8 JSON to the
    ''' schedule URL; both values are quoted strings built by concatenation.
    ''' </summary>
    Private Function ScheduleTestWithI3ViaPost(RefID As String, SiteLinkID As String) As String
        Dim method As String = "POST"
        Dim data As String = "{""case_number"":""" & RefID & """,""collection_site_link_id"":""" & SiteLinkID & """}"
        Dim encoder As System.Text.UTF8Encoding = New System.Text.UTF8Encoding()
        Dim jsonDataBytes As Byte() = encoder.GetBytes(data)
        Dim requestUri As Uri = New Uri(i3PostScheduleURL)
        Return SendPost(requestUri, jsonDataBytes, "application/json", method)
    End Function
    ''' <summary>
    ''' Asks i3 for collection sites within Miles of ZipCode for the case, sending all three values
    ''' as JSON strings to the site-list URL.
    ''' </summary>
    Private Function GetSiteListFromI3ViaPost(RefID As String, Miles As String, ZipCode As String) As String
        Dim method As String = "POST"
        Dim data As String = "{""case_number"":""" & RefID & """,""search_radius"":""" & Miles & """,""postal_code"":""" & ZipCode & """}"
        Dim encoder As System.Text.UTF8Encoding = New System.Text.UTF8Encoding()
        Dim jsonDataBytes As Byte() = encoder.GetBytes(data)
        Dim requestUri As Uri = New Uri(i3PostSiteURL)
        Return SendPost(requestUri, jsonDataBytes, "application/json", method)
    End Function

    ''' <summary>
    ''' Posts the bytes with basic authentication and returns the whole response body as text. Any
    ''' exception, including the WebException the framework raises for an error status, becomes
    ''' "ERROR " plus its details; callers detect failure by that prefix or by the text not matching
    ''' an expected body.
    ''' </summary>
    Private Function SendPost(requestUri As Uri, jsonDataBytes As Byte(), contentType As String, method As String) As String
        Dim returnMessage As String = ""
        Try
            Dim httpWebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(requestUri)
            httpWebRequest.ContentType = contentType
            httpWebRequest.Method = method

            ' Insert basic authentication header
            Dim authTokenUnencoded As String = i3UserName + ":" + i3UserPW
            ' Basic auth is "user:password" in UTF-8, then Base64, sent as "Basic <token>".
            Dim authToken As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(authTokenUnencoded))
            httpWebRequest.Headers.Add("Authorization", "Basic " & authToken)

            ' The body must be written before GetResponse, which sends the request and waits for
            ' the reply.
            Using requestStream As IO.Stream = httpWebRequest.GetRequestStream()
                requestStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                requestStream.Close()
            End Using
            Using httpResponse As System.Net.HttpWebResponse = CType(httpWebRequest.GetResponse(), System.Net.HttpWebResponse)
                Using reader As IO.StreamReader = New IO.StreamReader(httpResponse.GetResponseStream())
                    Dim responseText As String = reader.ReadToEnd()
                    returnMessage = responseText
                End Using
            End Using

        Catch ex As Exception
            ' The exception text is returned in place of the body rather than rethrown.
            returnMessage = "ERROR " & ex.ToString()
        Finally

        End Try


        Return returnMessage

    End Function

    ''' <summary>
    ''' Picking the DOT urinalysis type enables the agency and observed-collection fields; nothing
    ''' here disables them when another type is picked.
    ''' </summary>
    Private Sub ddltesttype_click() Handles ddlTestTypeDrug.SelectedIndexChanged
        If ddlTestTypeDrug.SelectedValue = "TCDOTU" Then 'DOT Urinalysis Drug Test - ID 4
            ddlFederalAgency.Enabled = True
            ddlObservedCollectionRequired.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any alcohol test forces and locks the breath-alcohol filter on; choosing "None" clears it
    ''' and lets the user change it.
    ''' </summary>
    Private Sub ddltesttypeAlcohol_click() Handles ddlTestTypeAlcohol.SelectedIndexChanged
        If ddlTestTypeAlcohol.SelectedValue = "None" Then
            chkAlcohol.Checked = False
            chkAlcohol.Enabled = True
        Else
            chkAlcohol.Checked = True
            chkAlcohol.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reasons "2" and "8" require an observed collection; any other reason sets it to not
    ''' required.
    ''' </summary>
    Private Sub ddlReason_click() Handles ddlReason.SelectedIndexChanged
        If ddlReason.SelectedValue = "2" Or ddlReason.SelectedValue = "8" Then 'Random test or Follow up test
            ddlObservedCollectionRequired.SelectedValue = "1"
        Else
            ddlObservedCollectionRequired.SelectedValue = "0"
        End If
    End Sub

    ''' <summary>
    ''' Goes back to the contract's test list without saving.
    ''' </summary>
    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("DrugAlcoholTests.aspx?cid=" & contractId)
    End Sub

    ''' <summary>
    ''' Saves the request, registers the drug test with i3, refreshes the site list and binds
    ''' vendors within the radius. It runs only when validation passes, and it must finish before a
    ''' grid row can be chosen, since ScheduleTest reads the IDs it writes.
    ''' </summary>
    Private Sub btnSearch_Click() Handles btnSearch.Click
        If Page.IsValid Then
            ' Resets the request ID so CreateDBRecord inserts, and sets the reference to "NA",
            ' which stays in place when no drug test is chosen.
            Session("RequestID") = 0
            Session("ProviderReferenceId") = "NA"
            CreateDBRecord()

            ' Createi3Record replaces "NA" with the provider reference on success; on failure it
            ' logs and redirects.
            If ddlTestTypeDrug.SelectedValue <> "None" Then
                'If there is a drug test being requested, then we will be scheduling it with i3webservice.  Create the request record
                If AlwaysCreateRecord = True Or CStr(Session("ProviderReferenceId")) = "" Then Createi3Record()
            End If


            Dim sitelist As String
            ' "NA" is not empty, so the site list is still requested for alcohol-only requests,
            ' using "NA" as the case number.
            If CStr(Session("ProviderReferenceId")) <> "" Then

                'Get List of Available Sites
                sitelist = GetSiteListFromI3ViaPost(CStr(Session("ProviderReferenceId")), txtMiles.Text, txtZip.Text)
                ' An error response stops the page only for drug tests; for alcohol-only requests
                ' the error text goes on to ProcessSiteData, which stores rows only if the text
                ' contains the loop key.
                If sitelist.StartsWith("ERROR ") AndAlso ddlTestTypeDrug.SelectedValue <> "None" Then
                    Dim errorId As Integer = Logic.Error.Log(New Exception(sitelist))
                    Response.Redirect("/Error.aspx?id=" & errorId)
                End If
                'Process Sitelist and add to DrugAlcoholTestSites Database
                ProcessSiteData(sitelist)
            End If

            'If the operator selects an Alcohol test type, automatically check the available breath alcohol testing.  If they want to check whether they want to use or not
            'they can then uncheck the breathAlcoholTesting checkbox
            If ddlTestTypeAlcohol.SelectedIndex > 0 Then
                chkAlcohol.Checked = True
                chkAlcohol.Enabled = False
            Else
                ' Without an alcohol test, the breath-alcohol filter stays as the user left it and
                ' can be changed.
                chkAlcohol.Enabled = True
            End If

            'Determine the latitude and longitude of zip code
            Dim VendorZipCode As String = Left(txtZip.Text, 5)
            ' Geocodes the first five zip characters; if either coordinate is NaN, no radius
            ' search runs and the grid is detached.
            Dim loc As GoogleMapWeb.GeoPosition = GoogleMapWeb.GetLocation(VendorZipCode, Nothing)
            If Not Double.IsNaN(loc.Latitude) And Not Double.IsNaN(loc.Longitude) Then
                ' Miles become meters at 1609.34 each; the default 25 miles gives 40233.5 m.
                Dim meterRadius As Double = CDbl(txtMiles.Text) * 1609.34
                Dim latRadians As Double = ((Math.PI / 180) * loc.Latitude)
                ' Dividing by meters per degree at this latitude gives the box's half-height in
                ' degrees; at 60 degrees the divisor is about 111412 m, so 25 miles gives about
                ' 0.361 degrees.
                Dim deltaLat As Double = meterRadius / (111132.92 + (-559.82 * Math.Cos(2 * latRadians)) + (1.175 * Math.Cos(4 * latRadians)) + (-0.0023 * Math.Cos(6 * latRadians)))
                ' The same for longitude: at 60 degrees about 55800 m per degree, so 25 miles
                ' gives about 0.721 degrees, roughly twice the latitude span.
                Dim deltaLong As Double = meterRadius / ((111412.84 * Math.Cos(latRadians)) + (-93.5 * Math.Cos(3 * latRadians)) + (0.118 * Math.Cos(5 * latRadians)))


                dsClinics.ConnectionString = Database.ConnectionString
                ' The query first limits vendors to the degree box, then keeps those whose
                ' flat-earth distance, using the same per-degree formulas, is within @Miles, and
                ' orders them nearest first. It also filters on the checkbox flags. With eCCF on,
                ' it keeps only vendors whose obviVioId contains a clinic phone stored by
                ' ProcessSiteData for this request. CommandData packs the five values that
                ' gvClinics_OnRowCommand splits.
                dsClinics.SelectCommand = "SELECT Vendor.ID,Name,Address1,City+', '+State+' '+Zip AS CityStateZip,Phone1,Latitude,Longitude," & vbNewLine &
                " FORMAT(CAST(TimeOpen AS DateTime),'h:mm tt')+' - '+FORMAT(CAST(TimeClosed AS DateTime),'h:mm tt') [Hours],ISNULL(obvivioID,'') AS i3ID,ISNULL(Vendor.ECCF,0) AS eCCF,@ContractID as ContractID," & vbNewLine &
                " ABS(Latitude - @latitude) AS degDeltaLat," & vbNewLine &
                " ABS(Longitude - @longitude) AS degDeltaLon," & vbNewLine &
                " ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))) as mDeltaLat," & vbNewLine &
                " ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))) as mDeltaLon," & vbNewLine &
                " Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))) as mDelta," & vbNewLine &
                " ROUND(Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34,0) as miDelta" & vbNewLine &
                " ,ISNULL(DrugAlcoholTestRequestSites.ClinicSiteLinkID,0) AS i3VendorLinkID" & vbNewLine &
                " ,CAST(Vendor.ID AS VARCHAR) + ',' + CAST(ISNULL(DrugAlcoholTestRequestSites.ClinicSiteLinkID,0) AS VARCHAR) + ',' + CAST(ISNULL(Vendor.ECCF,0) AS VARCHAR) + ',' + CAST(@RequestID AS VARCHAR) + ',' + @ProviderReferenceID AS CommandData" & vbNewLine &
                "  FROM Vendor LEFT JOIN DrugAlcoholTestRequestSites ON CHARINDEX(DrugAlcoholTestRequestSites.ClinicPhone,Vendor.obviVioId)>0 AND DrugAlcoholTestRequestSites.RequestID=@RequestID" & vbNewLine &
                " WHERE ISNULL(ExcludeFromSearch,0)=0" & vbNewLine &
                " AND (@eCCF=0 OR (@eCCF=1 AND ISNULL(DrugAlcoholTestRequestSites.ID,0)<>0))" & vbNewLine &
                " AND (@BreathAlcoholTesting=0 OR (@BreathAlcoholTesting=1 AND ISNULL(Vendor.BreathAlcoholTesting,0)=1))" & vbNewLine &
                "AND (@DOTPhysicalExam=0 OR (@DOTPhysicalExam=1 AND ISNULL(Vendor.DOTPhysicalExams,0)=1))" & vbNewLine &
                " AND (@OutOfNetwork=1 OR (@OutOfNetwork=0 AND ISNULL(Vendor.Type2,'')<>'Out of Network'))" & vbNewLine &
                " AND (@OutOfNetworkAlcohol=1 OR (@OutOfNetworkAlcohol=0 AND ISNULL(Vendor.Type3,'')<>'Out of Network'))" & vbNewLine &
                "AND ABS(Latitude-@latitude) <= @radiusLat" & vbNewLine &
                " AND ABS(Longitude-@longitude) <= @radiusLong" & vbNewLine &
                " AND Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34 <= @Miles" & vbNewLine &
                " ORDER BY  Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34" & vbNewLine &
                "" & vbNewLine

                dsClinics.SelectParameters("ContractID").DefaultValue = CStr(contractId)
                ' The request ID and provider reference come from session, as left by
                ' CreateDBRecord and Createi3Record during this click.
                dsClinics.SelectParameters("RequestID").DefaultValue = CStr(Session("RequestID"))
                dsClinics.SelectParameters("ProviderReferenceID").DefaultValue = CStr(Session("ProviderReferenceId"))
                dsClinics.SelectParameters("miles").DefaultValue = CStr(CDbl(txtMiles.Text))
                ' Checkbox states become 1 or 0 to match the query's flag tests.
                dsClinics.SelectParameters("breathAlcoholTesting").DefaultValue = CStr(IIf(chkAlcohol.Checked = True, 1, 0))
                dsClinics.SelectParameters("DOTPhysicalExam").DefaultValue = CStr(IIf(chkDOTPhysicalExam.Checked = True, 1, 0))
                dsClinics.SelectParameters("OutOfNetwork").DefaultValue = CStr(IIf(chkOutOfNetwork.Checked = True, 1, 0))
                dsClinics.SelectParameters("OutOfNetworkAlcohol").DefaultValue = CStr(IIf(chkOutOfNetworkAlcohol.Checked = True, 1, 0))
                dsClinics.SelectParameters("afterHoursTesting").DefaultValue = CStr(0)
                dsClinics.SelectParameters("eCCF").DefaultValue = CStr(IIf(chkECCF.Checked = True, 1, 0))
                dsClinics.SelectParameters("truckTrailerParkingAvailable").DefaultValue = CStr(0)
                dsClinics.SelectParameters("latitude").DefaultValue = CStr(loc.Latitude)
                dsClinics.SelectParameters("longitude").DefaultValue = CStr(loc.Longitude)

                ' The degree half-widths from above feed the query's box test, which runs before
                ' the exact distance check.
                dsClinics.SelectParameters("radiusLat").DefaultValue = CStr(deltaLat)
                dsClinics.SelectParameters("radiusLong").DefaultValue = CStr(deltaLong)


                gvClinics.DataSourceID = "dsClinics"
                ' Binding here runs the query immediately with the parameter values just set.
                gvClinics.DataBind()
            Else
                ' Detaching the source leaves the grid without vendors when the zip could not be
                ' placed.
                gvClinics.DataSourceID = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the form to DrugAlcoholTestRequest and keeps the row ID in Session("RequestID"). It
    ''' inserts when AlwaysCreateRecord is set or no ID is stored, and otherwise updates that row.
    ''' Returns True on success; any exception is logged and the user redirected.
    ''' </summary>
    Private Function CreateDBRecord() As Boolean

        Try
            Using Connection As New SqlConnection(Database.ConnectionString)
                Connection.Open()
                Dim command As New SqlCommand
                command.Connection = Connection
                ' The INSERT ends with SELECT scope_identity(), so ExecuteScalar returns the new
                ' row's ID.
                If AlwaysCreateRecord = True Or CLng(Session("RequestID")) = 0 Then
                    'Create Record if it does not exist
                    command.CommandText = "INSERT INTO DrugAlcoholTestRequest (ContractID, DrugTestType, AlcoholTestType, TestReason, TestExpireDate, FederalAgency, Observed, DriverFName, DriverMName, DriverLName, DriverDLNumber, DriverDLState, DriverDOB, DriverPhone1, DriverPhone2, DriverEmail1, DriverEmail2, DriverAddress1, DriverAddress2, DriverCity, DriverState, DriverZip, Notes, RequestDate, RequestBy)
                                    VALUES (@ContractID, @DrugTestType, @AlcoholTestType, @TestReason, @TestExpireDate, @FederalAgency, @Observed, @DriverFName, @DriverMName, @DriverLName, @DriverDLNumber, @DriverDLState, @DriverDOB, @DriverPhone1, @DriverPhone2, @DriverEmail1, @DriverEmail2, @DriverAddress1, @DriverAddress2, @DriverCity, @DriverState, @DriverZip, @Notes, GETDATE(), @RequestBy);SELECT scope_identity();"
                Else
                    'Update the record if it exists
                    command.CommandText = "UPDATE DrugAlcoholTestRequest SET DrugTestType=@DrugTestType, AlcoholTestType=@AlcoholTestType, TestReason=@TestReason, TestExpireDate=@TestExpireDate, FederalAgency=@FederalAgency, Observed=@Observed, DriverFName=@DriverFName, DriverMName=@DriverMName, DriverLName=@DriverLName, DriverDLNumber=@DriverDLNumber, DriverDLState=@DriverDLState, DriverDOB=@DriverDOB, DriverPhone1=@DriverPhone1, DriverPhone2=@DriverPhone2, DriverEmail1=@DriverEmail1, DriverEmail2=@DriverEmail2, DriverAddress1=@DriverAddress1, DriverAddress2=@DriverAddress2, DriverCity=@DriverCity, DriverState=@DriverState, DriverZip=@DriverZip, Notes=@Notes, RequestDateUpdate=GETDATE() WHERE ID=@ID"
                    ' Only the UPDATE uses @ID; the INSERT ignores it.
                    command.Parameters.AddWithValue("ID", CLng(Session("RequestID")))
                End If
                ' ContractID and RequestBy are added in both branches, although only the INSERT
                ' text uses them.
                command.Parameters.AddWithValue("ContractID", contractId)
                command.Parameters.AddWithValue("DrugTestType", ddlTestTypeDrug.SelectedValue)
                command.Parameters.AddWithValue("AlcoholTestType", ddlTestTypeAlcohol.SelectedValue)
                command.Parameters.AddWithValue("TestReason", ddlReason.SelectedValue)
                ' Dates pass as the raw input text, so SQL Server converts them on write.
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
                ' The second address line is always stored empty.
                command.Parameters.AddWithValue("DriverAddress2", "")
                command.Parameters.AddWithValue("DriverCity", txtCity.Text)
                command.Parameters.AddWithValue("DriverState", ddlState.SelectedValue)
                command.Parameters.AddWithValue("DriverZip", txtZip.Text)
                command.Parameters.AddWithValue("Notes", txtNotes.Text)
                command.Parameters.AddWithValue("RequestBy", Master.CurrentClient.username)
                ' Must match the branch test above so the insert's scalar result is captured and
                ' the update runs as a non-query.
                If AlwaysCreateRecord = True Or CLng(Session("RequestID")) = 0 Then
                    'Save RequestID
                    Session("RequestID") = command.ExecuteScalar()
                Else
                    command.ExecuteNonQuery()
                End If

                ' The ID is now in session for Createi3Record, ProcessSiteData and the clinic
                ' query.
                Return True
            End Using
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Registers the current request with the obviVio service and stores the returned references. A
    ''' log row is created first and its ID becomes the request's ReferenceId, so the outbound call
    ''' and its log entry share that number. The payload is logged before sending and the raw
    ''' response after. On an error reason the request row and support are told and an exception is
    ''' raised, which the catch turns into a logged redirect.
    ''' </summary>
    Private Function Createi3Record() As Boolean

        Try
            Using connection As New SqlConnection(Database.ConnectionString)
                connection.Open()

                Dim command As New SqlCommand
                command.Connection = connection

                ' Must run before _CreateRequest's result is sent, since the log ID is what ties
                ' request, payload and response together.
                Dim logId As Integer = _CreateLogEntry(connection)
                Dim checkRequest As Global.obviVio.BackgroundCheckRequest = _CreateRequest(connection)
                checkRequest.ReferenceId = CStr(logId)
                ' Logging the payload before Send keeps it on record even if the send throws.
                _UpdateLogPayload(checkRequest.payload, logId, connection)
                Dim responseString As String = checkRequest.Send(False)
                ' The raw response is saved before parsing, so a reply that fails to parse is
                ' still logged.
                _UpdateLogResponse(responseString, logId, connection)
                Dim checkResponse As New Global.obviVio.BackgroundCheckResponse(responseString)
                ' An empty error reason is treated as success.
                If String.IsNullOrEmpty(checkResponse.ErrorReason) Then
                    ' These session values are what btnSearch, the clinic query and ScheduleTest
                    ' read next.
                    Session("ProviderReferenceId") = checkResponse.ProviderReferenceId
                    Session("ClientReferenceId") = checkResponse.ClientReferenceId
                    Session("SchedulingUrl") = checkResponse.SchedulingUrl

                    'Add PRID, CRID, and SchedulingURL to the Request Record
                    command.CommandText = "UPDATE DrugAlcoholTestRequest SET i3TestIDProvider=@i3TestIDProvider,i3TestIDClient=@i3TestIDClient,i3TestSchedUrl=@i3TestSchedUrl,Result='Success' WHERE ID=@ID"
                    ' Session("RequestID") was set by CreateDBRecord earlier in the same click.
                    command.Parameters.AddWithValue("ID", Session("RequestID"))
                    command.Parameters.AddWithValue("i3TestIDProvider", checkResponse.ProviderReferenceId)
                    command.Parameters.AddWithValue("i3TestIDClient", checkResponse.ClientReferenceId)
                    command.Parameters.AddWithValue("i3TestSchedUrl", checkResponse.SchedulingUrl)
                    command.ExecuteNonQuery()
                    Return True
                Else
                    ' On failure the service's error reason is stored as the request's Result.
                    command.CommandText = "UPDATE DrugAlcoholTestRequest SET Result=@Result WHERE ID=@ID"
                    command.Parameters.AddWithValue("ID", Session("RequestID"))
                    command.Parameters.AddWithValue("Result", checkResponse.ErrorReason)
                    command.ExecuteNonQuery()

                    ' Builds a plain-text summary of the failed request for the support email.
                    Dim message As String = ""
                    message = "Client Name: " & checkRequest.CustomerName & vbCrLf
                    message = message & "Contract ID: " & CStr(contractId) & vbCrLf
                    message = message & "Applicant: " & checkRequest.ApplicantLastName & ", " & checkRequest.ApplicantFirstName & vbCrLf
                    message = message & "Error: " & checkResponse.ErrorReason
                    _EmailError(message, connection)
                    Createi3Record = False

                    ' Raised so the catch below logs the reason and redirects; btnSearch does not
                    ' continue past this call.
                    Throw New Exception(checkResponse.ErrorReason)
                End If

            End Using

        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Rebuilds the site rows for the current request from the site-list response text. Existing
    ''' rows are deleted first, then one row is inserted per result found by text search; it returns
    ''' True on success and logs and redirects on failure.
    ''' </summary>
    Private Function ProcessSiteData(Data As String) As Boolean

        Try

            ' Key names searched for in the response text; each value is read from the text that
            ' follows its key.
            Dim phone1Prefix As String = "collection_site_phone"
            Dim siteLinkPrefix As String = "collection_site_link_id"
            Dim siteElectronicPrefix As String = "is_electronic_ordering"
            Dim siteMilesPrefix As String = "distance_miles_numeric"
            Dim siteIdPrefix As String = "collection_site_id"
            Dim siteNamePrefix As String = "collection_site_name"
            Dim siteAddressPrefix As String = "collection_site_address"
            Dim siteCityPrefix As String = "collection_site_city"
            Dim siteStatePrefix As String = "collection_site_state"
            Dim siteZipPrefix As String = "collection_site_zip"
            Dim siteZip2Prefix As String = "collection_site_phone_2"
            Dim siteFaxPrefix As String = "collection_site_fax"


            Dim phone1Pos As Integer = 0
            Dim siteLinkPos As Integer = 0
            Dim siteElectronicPos As Integer = 0
            Dim siteMilesPos As Integer = 0
            Dim siteIdPos As Integer = 0
            Dim siteNamePos As Integer = 0
            Dim siteAddressPos As Integer = 0
            Dim siteCityPos As Integer = 0
            Dim siteStatePos As Integer = 0
            Dim siteZipPos As Integer = 0
            Dim siteZip2Pos As Integer = 0
            Dim siteFaxPos As Integer = 0

            'Variables to hold data from each row
            Const emptyStr As String = ""
            Dim phone1 As String = emptyStr
            Dim siteLink As String = emptyStr
            Dim siteElectronic As String = emptyStr
            Dim siteMiles As String = emptyStr
            Dim siteId As String = emptyStr
            Dim siteName As String = emptyStr
            Dim siteAddress As String = emptyStr
            Dim siteCity As String = emptyStr
            Dim siteState As String = emptyStr
            Dim siteZip As String = emptyStr
            Dim siteZip2 As String = emptyStr
            Dim siteFax As String = emptyStr

            'FIRST DELETE ALL EXISTING RECORDS LINKED TO THE REQUEST
            Using connection As New SqlConnection(Database.ConnectionString)
                ' Deleting first means repeated searches for one request never leave stale sites
                ' behind.
                connection.Open()
                Dim command As New SqlCommand
                command.Connection = connection
                'DELETE ALL RECORDS LINKED TO THE REQUEST
                command.CommandText = "DELETE FROM DrugAlcoholTestRequestSites WHERE RequestID=@RequestID"
                command.Parameters.AddWithValue("RequestID", CLng(Session("RequestID")))
                command.ExecuteNonQuery()
                ' One command is reused for every insert; parameters are created once with
                ' placeholder values and only the parsed ones are replaced per row.
                command.CommandText = "INSERT INTO DrugAlcoholTestRequestSites (RequestID, ClinicPhone, ClinicSiteLinkID, ClinicElectronic, ClinicMiles, ClinicOpen, ClinicClose, Clinic24,EnteredDate,ClinicID,ClinicName,ClinicAddress,ClinicCity,ClinicState,ClinicZip,ClinicPhone2,ClinicFax) VALUES (@RequestID, @ClinicPhone, @ClinicSiteLinkID, @ClinicElectronic, @ClinicMiles, @ClinicOpen, @ClinicClose, @Clinic24,GETDATE(),@ClinicID,@ClinicName,@ClinicAddress,@ClinicCity,@ClinicState,@ClinicZip,@ClinicPhone2,@ClinicFax);"
                command.Parameters.AddWithValue("ClinicPhone", "")
                command.Parameters.AddWithValue("ClinicSiteLinkID", "")
                command.Parameters.AddWithValue("ClinicElectronic", False)
                command.Parameters.AddWithValue("ClinicMiles", 0)
                ' Open, close and 24-hour fields keep these empty placeholders in every row.
                command.Parameters.AddWithValue("ClinicOpen", "")
                command.Parameters.AddWithValue("ClinicClose", "")
                command.Parameters.AddWithValue("Clinic24", "")
                command.Parameters.AddWithValue("ClinicID", "")
                command.Parameters.AddWithValue("ClinicName", "")
                command.Parameters.AddWithValue("ClinicAddress", "")
                command.Parameters.AddWithValue("ClinicCity", "")
                command.Parameters.AddWithValue("ClinicState", "")
                command.Parameters.AddWithValue("ClinicZip", "")
                command.Parameters.AddWithValue("ClinicPhone2", "")
                command.Parameters.AddWithValue("ClinicFax", "")

                ' Each pass reads the first occurrence of every key, inserts a row, then drops the
                ' text through the first character of the current is_electronic_ordering key, so
                ' the next pass finds the next result's keys. The loop ends when no distance key
                ' is left.
                Do While InStr(Data, "distance_miles_numeric") > 0
                    'locate each field
                    phone1Pos = InStr(Data, phone1Prefix)
                    ' InStr is 1-based and returns 0 when a key is absent.
                    siteLinkPos = InStr(Data, siteLinkPrefix)
                    siteElectronicPos = InStr(Data, siteElectronicPrefix)
                    siteMilesPos = InStr(Data, siteMilesPrefix)
                    siteIdPos = InStr(Data, siteIdPrefix)
                    siteNamePos = InStr(Data, siteNamePrefix)
                    siteAddressPos = InStr(Data, siteAddressPrefix)
                    siteCityPos = InStr(Data, siteCityPrefix)
                    siteStatePos = InStr(Data, siteStatePrefix)
                    siteZipPos = InStr(Data, siteZipPrefix)
                    siteZip2Pos = InStr(Data, siteZip2Prefix)
                    siteFaxPos = InStr(Data, siteFaxPrefix)

                    'Record the values
                    phone1 = Mid(Data, phone1Pos + phone1Prefix.Length + 3, InStr(phone1Pos, Data, ",") - (phone1Pos + phone1Prefix.Length + 4))
                    ' Unquoted values start two characters past the key, after the closing quote
                    ' and colon, and run to the next comma: in "collection_site_link_id":123, the
                    ' value 123 is 3 characters long.
                    siteLink = Mid(Data, siteLinkPos + siteLinkPrefix.Length + 2, InStr(siteLinkPos, Data, ",") - (siteLinkPos + siteLinkPrefix.Length + 2))
                    siteElectronic = Mid(Data, siteElectronicPos + siteElectronicPrefix.Length + 2, InStr(siteElectronicPos, Data, ",") - (siteElectronicPos + siteElectronicPrefix.Length + 2))
                    siteMiles = Mid(Data, siteMilesPos + siteMilesPrefix.Length + 3, InStr(siteMilesPos, Data, ",") - (siteMilesPos + siteMilesPrefix.Length + 4))
                    siteId = Mid(Data, siteIdPos + siteIdPrefix.Length + 2, InStr(siteIdPos, Data, ",") - (siteIdPos + siteIdPrefix.Length + 2))
                    ' Quoted values skip one more character and drop the closing quote: for
                    ' "collection_site_name":"Main", the start is key end plus 3 and the length is
                    ' comma position minus key end minus 4, giving 4. A value containing a comma
                    ' is cut at that comma.
                    siteName = Mid(Data, siteNamePos + siteNamePrefix.Length + 3, InStr(siteNamePos, Data, ",") - (siteNamePos + siteNamePrefix.Length + 4))
                    siteAddress = Mid(Data, siteAddressPos + siteAddressPrefix.Length + 3, InStr(siteAddressPos, Data, ",") - (siteAddressPos + siteAddressPrefix.Length + 4))
                    siteCity = Mid(Data, siteCityPos + siteCityPrefix.Length + 3, InStr(siteCityPos, Data, ",") - (siteCityPos + siteCityPrefix.Length + 4))
                    siteState = Mid(Data, siteStatePos + siteStatePrefix.Length + 3, InStr(siteStatePos, Data, ",") - (siteStatePos + siteStatePrefix.Length + 4))
                    siteZip = Mid(Data, siteZipPos + siteZipPrefix.Length + 3, InStr(siteZipPos, Data, ",") - (siteZipPos + siteZipPrefix.Length + 4))
                    siteZip2 = Mid(Data, siteZip2Pos + siteZip2Prefix.Length + 3, InStr(siteZip2Pos, Data, ",") - (siteZip2Pos + siteZip2Prefix.Length + 4))
                    siteFax = Mid(Data, siteFaxPos + siteFaxPrefix.Length + 3, InStr(siteFaxPos, Data, ",") - (siteFaxPos + siteFaxPrefix.Length + 4))

                    command.Parameters("ClinicPhone").Value = phone1
                    command.Parameters("ClinicSiteLinkID").Value = siteLink
                    ' The text "true" or "false" is passed as it stands for the clinic's
                    ' electronic flag.
                    command.Parameters("ClinicElectronic").Value = siteElectronic
                    command.Parameters("ClinicMiles").Value = siteMiles
                    command.Parameters("ClinicID").Value = siteId
                    command.Parameters("ClinicName").Value = siteName
                    command.Parameters("ClinicAddress").Value = siteAddress
                    command.Parameters("ClinicCity").Value = siteCity
                    command.Parameters("ClinicState").Value = siteState
                    command.Parameters("ClinicZip").Value = siteZip
                    ' The value parsed under the phone_2 key goes into the ClinicPhone2 column.
                    command.Parameters("ClinicPhone2").Value = siteZip2
                    command.Parameters("ClinicFax").Value = siteFax
                    ' Runs once per pass, so the number of rows equals the number of loop passes.
                    command.ExecuteNonQuery()


                    'TRIM OUT THE RESULT THAT WAS ALREADY PROCESSED
                    Data = Right(Data, Data.Length - siteElectronicPos)
                Loop

            End Using

            Return True
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Fills the form from an existing test of this contract. The driver name is parsed from the
    ''' test, and a linked driver record then overrides the name and contact fields. Test type and
    ''' reason are mapped from the test's prefix, DOT flag and type ID. Throws when the test belongs
    ''' to another contract.
    ''' </summary>
    Private Sub _Prefill(testId As Integer)
        Dim test As DrugAlcoholTest = New DrugAlcoholTest(testId)
        If test.contractID <> contractId Then Throw New Exception("Drug test not found in contract.")

        'Set Name
        If test.driverName.Contains(",") Then
            ' "Last, First Middle": the part before the comma is the last name and the rest splits
            ' on a space into first and middle; extra words after the middle name are ignored.
            Dim names As String() = Split(test.driverName, ",")
            txtNameLast.Text = names(0)
            Dim firstMidNames As String = names(1).Trim()
            If firstMidNames.Contains(" ") Then
                names = Split(firstMidNames, " ")
                txtNameFirst.Text = names(0)
                txtNameMiddle.Text = names(1)
            Else
                txtNameFirst.Text = firstMidNames
            End If
        Else
            ' Without a comma, "First Last" or "First Middle Last" is assumed; a single word fills
            ' only the first name.
            Dim names As String() = Split(test.driverName, " ")
            txtNameFirst.Text = names.First()
            If names.Length = 2 Then
                txtNameLast.Text = names.Last()
            ElseIf names.Length > 2 Then
                txtNameMiddle.Text = names(1)
                txtNameLast.Text = names.Last()
            End If
        End If

        'Set drug/alcohol test types
        If test.testTypePrefix = "Drug" Then
            ' A drug test with no DOT value leaves the drug type unselected.
            If test.isDot.HasValue Then
                If test.isDot = True Then
                    ddlTestTypeDrug.SelectedValue = "TCDOTU"
                    ddlFederalAgency.Enabled = True
                    ddlObservedCollectionRequired.Enabled = True
                Else
                    ' Non-DOT drug tests map to this code.
                    ddlTestTypeDrug.SelectedValue = "TC5UDOTLIKE"
                End If
            End If
        End If

        If test.testTypePrefix = "Alcohol" Then
            ddlTestTypeAlcohol.SelectedValue = "TCSALC"
        End If

        If test.TestTypeObserved = True Then
            ddlObservedCollectionRequired.SelectedValue = "1"
        Else
            ddlObservedCollectionRequired.SelectedValue = "0"
        End If

        ' Replaced by the lookup at the end of this method, which sets the reason again.
        ddlReason.SelectedValue = CStr(test.testTypeID)


        txtDLNumber.Text = test.dlNumber
        ddlDLState.SelectedValue = test.dlState
        ' The address state starts as the licence state, and a linked driver record replaces it
        ' below.
        ddlState.SelectedValue = test.dlState

        ' A DOT test preselects FMCSA as the agency.
        If test.isDot Then ddlFederalAgency.SelectedValue = "FMCSA"
        ' When the test links to a driver, that record's values replace the parsed name and fill
        ' the contact fields.
        If test.driverID > 0 Then
            Dim driverRecord As Driver = New Driver(test.driverID)
            txtNameFirst.Text = driverRecord.firstName
            txtNameMiddle.Text = driverRecord.middleName
            txtNameLast.Text = driverRecord.lastName

            txtDLNumber.Text = driverRecord.dlNumber
            ddlDLState.SelectedValue = driverRecord.dlState
            txtDateBirth.Text = driverRecord.dob.FormatForHtml5
            txtPhone.Text = driverRecord.phone1
            txtEmail.Text = driverRecord.email
            txtAddress.Text = driverRecord.address1
            txtCity.Text = driverRecord.city
            ddlState.SelectedValue = driverRecord.state
            ' Zip+4 values are cut to the first five characters, since the search geocodes
            ' five-digit zips.
            If Trim(driverRecord.zip).Length > 5 Then
                txtZip.Text = Left(Trim(driverRecord.zip), 5)
            Else
                txtZip.Text = Trim(driverRecord.zip)
            End If
        End If



        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Dim command As New SqlCommand("SELECT ISNULL(i3Name,'') FROM DrugAlcoholTestType WHERE ID=@typeId", connection)
            command.Parameters.AddWithValue("typeId", test.testTypeID)
            ' The final reason selection is the type's i3Name, or an empty string when that column
            ' is null.
            ddlReason.SelectedValue = CStr(command.ExecuteScalar())
        End Using

    End Sub


    ''' <summary>
    ''' Queues a failure notice to support on the caller's open connection; sender ID and HTML flag
    ''' keep the object's defaults.
    ''' </summary>
    Private Sub _EmailError(message As String, connection As SqlConnection)
        Dim emailServerMessage As New Logic.AutomationServer_EmailsSent
        emailServerMessage.EmailTo = "support@company.example"
        emailServerMessage.EmailSubject = "Drug Test Request Error"
        emailServerMessage.EmailBody = message
        emailServerMessage.Create(connection)
    End Sub
#Region "obviVioWebService Functions"
    ''' <summary>
    ''' Maps an i3 type name back to this system's type ID; CInt turns a missing row's Nothing into
    ''' 0.
    ''' </summary>
    Private Function _GetOurTestTypeId(i3Name As String, connection As SqlConnection) As Integer
        Dim command As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE i3Name=@i3Name", connection)
        command.Parameters.AddWithValue("i3Name", i3Name)
        Return CInt(command.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Builds the obviVio request from the contract's row and the form fields. It throws if the
    ''' contract has no row; CStr also throws when any of the four columns is null.
    ''' </summary>
    Private Function _CreateRequest(connection As SqlConnection) As Global.obviVio.BackgroundCheckRequest

        'Get Values from COntract
        Dim command As New SqlCommand("", connection)
        ' The parameter is declared BigInt before its value is set below.
        command.Parameters.Add("itemId", SqlDbType.BigInt)
        command.CommandText = "SELECT sc.obviVioOrgId, sc.LabAccountNumber, cust.Name, sc.obviVioLocationCode
            FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
            WHERE sc.ID=@itemId"

        command.Parameters("itemId").Value = contractId
        Dim customerName As String, customerOrgId As String, labAccountNumber As String, locationReferenceId As String
        Using reader As SqlDataReader = command.ExecuteReader()
            If Not reader.Read() Then Throw New Exception("Invalid Contract Id")
            customerName = CStr(reader("Name"))
            customerOrgId = CStr(reader("obviVioOrgId"))
            labAccountNumber = CStr(reader("LabAccountNumber"))
            locationReferenceId = CStr(reader("obviVioLocationCode"))
        End Using
        ' A "DOT" prefix is stripped and the rest trimmed, so "DOT 12345" is sent as "12345".
        If labAccountNumber.StartsWith("DOT") Then labAccountNumber = Mid(labAccountNumber, 4).Trim()
        Dim checkRequest As New Global.obviVio.BackgroundCheckRequest
        ' The same settings that SendPost uses for basic auth are used here.
        checkRequest.userId = My.Settings.obviVio_LiveUserId
        checkRequest.password = My.Settings.obviVio_LivePassword


        'Set Request values
        checkRequest.CustomerName = customerName
        checkRequest.CustomerOrgId = customerOrgId

        checkRequest.ApplicantFirstName = txtNameFirst.Text
        checkRequest.ApplicantMiddleName = txtNameMiddle.Text
        checkRequest.ApplicantLastName = txtNameLast.Text
        checkRequest.ApplicantTelephone = txtPhone.Text
        checkRequest.ApplicantCountry = "US"
        checkRequest.ApplicantZipCode = txtZip.Text
        checkRequest.ApplicantState = ddlState.SelectedValue
        checkRequest.ApplicantCity = txtCity.Text
        checkRequest.ApplicantStreet = txtAddress.Text
        checkRequest.ApplicantStreet2 = ""
        ' This field is filled with the licence state followed by the licence number, for example
        ' "TX" and "123" give "TX123".
        checkRequest.ApplicantSSN = ddlDLState.SelectedValue & txtDLNumber.Text
        checkRequest.LocationReferenceId = locationReferenceId
        checkRequest.LabAccountNumber = labAccountNumber
        checkRequest.IntegrationPartnerName = "SAMPLE INTEGRATION PARTNER"

        ' CInt needs a numeric reason value; the blank first item would throw here.
        checkRequest.ReasonForTest = _UsToI3_Reason(CInt(ddlReason.SelectedValue), connection)
        checkRequest.TestTypePackageCode = ddlTestTypeDrug.SelectedValue
        ' Conversion.ToDate parses the HTML5 date text from the expiry box.
        checkRequest.ExpirationDate = Conversion.ToDate(txtOrderExpires.Text)

        checkRequest.DotAgency = ddlFederalAgency.SelectedValue
        ' The observed list posts "1" or "0", which Conversion.ToBoolean turns into the flag.
        checkRequest.ObservedCollectionRequired = Conversion.ToBoolean(ddlObservedCollectionRequired.SelectedValue)
        Return checkRequest
    End Function

    ''' <summary>
    ''' Inserts an outbound log row with an empty payload and returns its identity, which becomes
    ''' the request's ReferenceId.
    ''' </summary>
    Private Function _CreateLogEntry(connection As SqlConnection) As Integer
        Dim command As New SqlCommand("INSERT INTO obviVioLog (timestamp,direction,method,payload)
            VALUES (GETDATE(),'out','BackgroundCheck','');
            SELECT @@IDENTITY;", connection)
        Return CInt(command.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Fills the payload of the log row created by _CreateLogEntry, matched by its ID.
    ''' </summary>
    Private Sub _UpdateLogPayload(payload As String, logId As Integer, connection As SqlConnection)
        Dim command As New SqlCommand("UPDATE obviVioLog SET payload=@payload WHERE id=@logId", connection)
        command.Parameters.AddWithValue("logId", logId)
        command.Parameters.AddWithValue("payload", payload)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stores the raw response text on the same log row.
    ''' </summary>
    Private Sub _UpdateLogResponse(responseText As String, logId As Integer, connection As SqlConnection)
        Dim command As New SqlCommand("UPDATE obviVioLog SET response=@response WHERE id=@logId", connection)
        command.Parameters.AddWithValue("logId", logId)
        command.Parameters.AddWithValue("response", responseText)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Maps this system's reason ID to the i3 reason name; returns Nothing when no reason row
    ''' matches.
    ''' </summary>
    Private Function _UsToI3_Reason(reasonId As Integer, connection As SqlConnection) As String


        Dim command As New SqlCommand("SELECT i3Name FROM DrugAlcoholTestReason WHERE id=@typeId", connection)
        command.Parameters.AddWithValue("typeId", reasonId)
        Return CStr(command.ExecuteScalar)
    End Function
#End Region
End Class
