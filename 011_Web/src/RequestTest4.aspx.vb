' Drives a drug/alcohol test request page. The user fills in driver and test details, and a search
' saves them as a DrugAlcoholTestRequest row. The search then registers the request with the
' external service configured in My.Settings, stores the collection sites that service returns,
' and lists vendors within a mile radius of the driver's ZIP code. Choosing a vendor row writes
' that vendor onto the request and redirects to the submit page. Request state passes between
' these steps through the Session keys RequestID, ProviderReferenceId, ClientReferenceId and
' SchedulingUrl, so CreateDBRecord must run before Createi3Record, and both before ProcessSiteData
' and the vendor query.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Web
Imports System.Web.UI.WebControls
Imports Logic

Public Class RequestTest4
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Plain page properties hold values only for the current request. Page_Load reassigns them
    ''' from the cid, tid and rid query values on every request, before any control event handler
    ''' runs, so the handlers can rely on contractId.
    ''' </summary>
    Public Property contractId As Integer
    Public Property testId As Integer
    Public Property requestID As Integer
    ''' <summary>
    ''' Endpoints and credentials for the external service are read from application settings when
    ''' the page instance is built. SendPost uses the user name and password for Basic
    ''' authentication on each POST.
    ''' </summary>
    Private i3PostScheduleURL As String = My.Settings.obviVio_LiveSchedPostURL
    Private i3PostSiteURL As String = My.Settings.obviVio_LiveSitesPostURL
    Private i3UserName As String = My.Settings.obviVio_LiveUserId
    Private i3UserPW As String = My.Settings.obviVio_LivePassword
    Public Property DrugTest10PanelOption As Boolean = False

    ''' <summary>
    ''' This field is never reassigned in this class, so it stays True. As a result CreateDBRecord
    ''' inserts a fresh request row on every search, and btnSearch_Click calls Createi3Record for
    ''' every test type other than "None", whatever Session already holds.
    ''' </summary>
    Private AlwaysCreateRecord As Boolean = True

    ''' <summary>
    ''' Runs on every request, postbacks included. The contract and permission checks therefore
    ''' guard every later event handler. Any failure, including the 403 thrown below, is logged and
    ''' turned into a redirect to the error page carrying the log ID.
    ''' </summary>
    Protected Sub Page_Load() Handles Me.Load
        Try
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            testId = Logic.Conversion.ToInteger(Request.Params("tid"))
            requestID = Logic.Conversion.ToInteger(Request.Params("rid"))

            ' Verifies that the signed-in client may use this contract before any data is read.
            Master.CurrentClient.VerifyContractAccess(contractId)
            ' A client without the "Request Drug Test" permission gets a 403, which the Catch
            ' below logs and redirects like any other error.
            If Not Master.CurrentClient.Permissions.Contains("Request Drug Test") Then
                Throw New HttpException(403, "Forbidden")
            End If

            Master.SetParentPage("DrugAlcoholTests.aspx?cid=" & contractId)

            ' Controls are filled only on the first GET. On postbacks, view state keeps them, and
            ' refilling would duplicate the list items.
            If Not IsPostBack Then
                ' The driver list and the reason list each start with a blank entry. The reason
                ' list shows each pair's Value as the item text and its Key as the item value, and
                ' CreateDBRecord later stores that value as TestReason.
                FillDriverList()

                'Fill in reason codes list
                ddlReason.Items.AddRange({New ListItem()}.Concat(
                        From reason In DrugAlcoholTestType.ListDrug()
                        Select New ListItem(reason.Value, CStr(reason.Key))
                    ).ToArray
                )
                ' A positive tid copies an existing test's driver and test type into the form.
                ' _Prefill throws if that test belongs to another contract.
                If testId > 0 Then
                    _Prefill(testId)
                End If
                ' The default order expiry is today plus seven days, formatted for an HTML5 date
                ' input.
                txtOrderExpires.Text = DateAdd(DateInterval.Day, 7, Now.Date).FormatForHtml5

                txtNotes.Text = "Please send a copy of completed forms to Northwind Labs. Fax 555-555-0100 or email support@northwind.example"
                chkECCF.Checked = True

                ' FillData runs after the default notes are set, so a saved request's own Notes
                ' replace the default text.
                If requestID > 0 Then
                    FillData(CStr(requestID))
                End If
                txtMiles.Text = "25"
            End If
        Catch ex As Exception
            ' Logic.Error.Log returns an integer ID, which the error page receives as id.
            Dim i As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & i)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads a saved request into the form. The query matches both ID and contract, so a request
    ''' ID from another contract loads nothing and leaves the form as it is. Columns are assigned
    ''' without NULL checks, so each one must hold a value.
    ''' </summary>
    Private Sub FillData(ID As String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cm2 As New SqlCommand("SELECT * FROM DrugAlcoholTestRequest WHERE ID=@ID AND ContractID=@ContractID", cn)
            cm2.Parameters.AddWithValue("ID", ID)
            cm2.Parameters.AddWithValue("ContractID", contractId)
            Dim dr As SqlDataReader = cm2.ExecuteReader
            If dr.Read Then
                ddlTestTypeDrug.SelectedValue = dr("DrugTestType")
                ddlReason.SelectedValue = dr("TestReason")
                ddlFederalAgency.SelectedValue = dr("FederalAgency")
                ddlObservedCollectionRequired.SelectedValue = dr("Observed")
                txtNameFirst.Text = dr("DriverFName")
                txtNameMiddle.Text = dr("DriverMName")
                txtNameLast.Text = dr("DriverLName")
                txtDLNumber.Text = dr("DriverDLNumber")
                ddlDLState.SelectedValue = dr("DriverDLState")
                Dim birthDate As Date = dr("DriverDOB")
                txtDateBirth.Text = birthDate.FormatForHtml5
                txtPhone.Text = dr("DriverPhone1")
                txtPhone2.Text = dr("DriverPhone2")
                txtEmail.Text = dr("DriverEmail1")
                txtEmailCC.Text = dr("DriverEmail2")
                txtAddress.Text = dr("DriverAddress1")
                txtCity.Text = dr("DriverCity")
                ddlState.SelectedValue = dr("DriverState")
                ' Keeps only the first five characters, so a ZIP+4 such as "12345-6789" becomes
                ' "12345".
                txtZip.Text = Left(CStr(dr("DriverZip")), 5)
                txtNotes.Text = dr("Notes")

            End If
            dr.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Builds the driver dropdown: a blank entry with value "0" comes first, then drivers from this
    ''' contract and its child contracts, limited to contracts mapped to the current client.
    ''' activeOnly is passed as True, so terminated drivers are left out. Entries read "Last, First
    ''' Middle" and are sorted in that order.
    ''' </summary>
    Private Sub FillDriverList()
        ddlDriver.Items.Add(New ListItem("", CStr(0)))
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("SELECT Driver.ID, FirstName, MiddleName, LastName,ISNULL(Driver.DLNumberCrypt,'') AS DLNumberCrypt
                    FROM Driver 
                    WHERE ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@contractId) AND ContractID IN (SELECT contractId FROM web_ClientContractsMap WHERE clientId=@clientId) AND (@activeOnly=0 OR Terminated=0)
                    ORDER BY LastName, FirstName, MiddleName", cn)
            cmd.Parameters.AddWithValue("ContractID", contractId)
            cmd.Parameters.AddWithValue("ClientID", Master.CurrentClient.id)
            cmd.Parameters.AddWithValue("activeOnly", True)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                ddlDriver.Items.Add(New ListItem(dr("LastName") & ", " & dr("FirstName") & " " & dr("MiddleName"), dr("ID")))
            End While
            dr.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Handles the vendor grid's select command. The argument is the CommandData column built in
    ''' the vendor query: eleven comma-separated values (vendor ID, site link ID, eCCF flag, request
    ''' ID, provider reference, name, address, city, state, ZIP, phone). These map one to one onto
    ''' SaveTest's parameters. The query replaces commas in name, address and city with spaces so
    ''' those values do not shift the indexes. args(3), the request ID, is passed on to the submit
    ''' page.
    ''' </summary>
    Private Sub gvClinics_OnRowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvClinics.RowCommand
        If e.CommandName = "SelectVendor" Then
            Dim commandArg As String = CType(e.CommandArgument, String)
            Dim args() As String = Split(commandArg, ",")
            SaveTest(CLng(args(0)), args(1), CBool(args(2)), args(3), args(4), args(5), args(6), args(7), args(8), args(9), args(10))
            Response.Redirect("RequestTestSubmit.aspx?id=" & args(3) & "&cid=" & contractId)
        End If
    End Sub

    ''' <summary>
    ''' Records the chosen vendor on the request row identified by testRequestId and resets Result
    ''' to "Not Processed". The clinic address is stored as two lines joined by &lt;BR/&gt;: for
    ''' example "Addr", "City", "ST" and "12345" give "Addr&lt;BR/&gt;City, ST 12345".
    ''' ProviderReferenceID is accepted but not written. Errors are logged and redirected.
    ''' </summary>
    Private Sub SaveTest(VendorID As Long, i3CollectionSiteLinkID As String, eCCF As Boolean, testRequestId As String, ProviderReferenceID As String, VendorName As String, VendorAddress As String, VendorCity As String, VendorState As String, VendorZip As String, VendorPhone As String)
        Try
            Using connection As New SqlClient.SqlConnection(Database.ConnectionString)
                connection.Open()
                Dim cmUpdate As New SqlCommand("UPDATE DrugAlcoholTestRequest SET Result=@Result,i3CollectionSiteLinkID=@i3CollectionSiteLinkID,VendorID=@VendorID,ClinicName=@ClinicName,ClinicAddress=@ClinicAddress,ClinicPhone=@ClinicPhone,ClinicECCF=@ClinicECCF WHERE ID=@ID", connection)
                Dim SendResults As String = "Not Processed"
                cmUpdate.Parameters.AddWithValue("Result", SendResults)
                cmUpdate.Parameters.AddWithValue("i3CollectionSiteLinkID", i3CollectionSiteLinkID)
                cmUpdate.Parameters.AddWithValue("ID", testRequestId)
                cmUpdate.Parameters.AddWithValue("VendorID", VendorID)
                cmUpdate.Parameters.AddWithValue("ClinicName", VendorName)
                cmUpdate.Parameters.AddWithValue("ClinicAddress", VendorAddress & "<BR/>" & VendorCity & ", " & VendorState & " " & VendorZip)
                cmUpdate.Parameters.AddWithValue("ClinicPhone", VendorPhone)
                cmUpdate.Parameters.AddWithValue("ClinicECCF", eCCF)
                cmUpdate.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Dim msg As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & msg)
        End Try
    End Sub
    ''' <summary>
    ''' Posts the chosen collection site to the external service when the order is electronic,
    ''' records the outcome on the request, and queues a notification email. SendResults starts as
    ''' "Not Processed" and becomes "Success" only when the reply equals one exact JSON text. Any
    ''' other reply, including SendPost's "ERROR ..." text, is stored unchanged in Result.
    ''' Afterwards the session keys are cleared and the submitted panel replaces the form.
    ''' </summary>
    Private Sub ScheduleTest(VendorID As Long, i3CollectionSiteLinkID As String, eCCF As Boolean, testRequestId As String, ProviderReferenceID As String)
        Try
            Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmUpdate As New SqlCommand("UPDATE DrugAlcoholTestRequest SET Result=@Result,i3CollectionSiteLinkID=@i3CollectionSiteLinkID,VendorID=@VendorID WHERE ID=@ID", cn)
                Dim SendResults As String = "Not Processed"

                ' Scheduling is attempted only for an eCCF vendor, a test type other than "None",
                ' and a site link other than "0". The vendor query yields "0" through its ISNULL
                ' default when no stored site matched the vendor.
                If eCCF And ddlTestTypeDrug.SelectedValue <> "None" And i3CollectionSiteLinkID <> "0" Then
                    SendResults = ScheduleTestWithI3ViaPost(ProviderReferenceID, i3CollectionSiteLinkID)

                    ' The comparison is on exact text, so a reply with different spacing or key
                    ' order stays in Result as received.
                    If SendResults = "{""success"":true,""message"":"""",""scheduled"":true}" Then
                        SendResults = "Success"
                    Else
                    End If
                Else
                    ' Without scheduling there is no URL for the email's #SCHEDULEURL# token, so
                    ' it is set to empty.
                    Session("SchedulingUrl") = ""
                End If

                cmUpdate.Parameters.AddWithValue("Result", SendResults)
                cmUpdate.Parameters.AddWithValue("i3CollectionSiteLinkID", i3CollectionSiteLinkID)
                cmUpdate.Parameters.AddWithValue("ID", testRequestId)
                cmUpdate.Parameters.AddWithValue("VendorID", VendorID)
                cmUpdate.ExecuteNonQuery()

                Dim attachReport As Boolean = False
                Dim ReportBytes As Object
                Dim cmReport As SqlClient.SqlCommand, drCompany As SqlClient.SqlDataReader
                ' A paper form is generated when a drug test type is set and either the order is
                ' not electronic or scheduling did not return "Success". The report header uses
                ' the first Company row. Its ZIP has trailing dashes and spaces trimmed, so
                ' "12345-" becomes "12345".
                If ddlTestTypeDrug.SelectedValue <> "" And (eCCF = False Or SendResults <> "Success") Then
                    cmReport = New SqlClient.SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", cn)
                    drCompany = cmReport.ExecuteReader
                    drCompany.Read()
                    Dim setup As New ReportingClass.SetupClass(Database.ConnectionString(), drCompany("name"), drCompany("address1"), drCompany("city") & ", " & drCompany("state") & " " & CStr(drCompany("zip")).TrimEnd("-"c, " "c), drCompany("phone"))
                    drCompany.Close()
                    ' ReportBytes is declared As Object and read late-bound below: Item1 becomes
                    ' the attachment length and Item2 the attachment data.
                    ReportBytes = ReportingClass.Reporting.DrugAlcoholTestRequestReportPrint2(setup, CLng(testRequestId))
                    attachReport = True
                End If

                ' Reuses cmUpdate with new SQL. Its earlier parameters stay attached, but this
                ' template query does not reference them.
                cmUpdate.CommandText = "SELECT emailDrugTestScheduledFromId, emailDrugTestScheduledSubject, emailDrugTestScheduledBody,emailDrugTestScheduledisHTML FROM Company"
                Dim fromId As Integer
                Dim subject As String
                Dim body As String
                Dim composeAsHTML As Boolean
                ' Reads the email template from the first Company row: sender ID, subject, body,
                ' and whether the body is HTML.
                Using dr As SqlDataReader = cmUpdate.ExecuteReader
                    dr.Read()
                    fromId = dr(0)
                    subject = dr(1)
                    body = dr(2)
                    composeAsHTML = CType(dr(3), Boolean)
                End Using

                ' contractId is added to the same parameter collection. The scalar result passes
                ' through Convert.ToString, so a missing customer name becomes an empty string.
                cmUpdate.CommandText = "SELECT Name FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE sc.ID=@contractId"
                cmUpdate.Parameters.AddWithValue("contractId", contractId)
                Dim customerName As String = Convert.ToString(cmUpdate.ExecuteScalar)

                ' Tokens appear in the template as #KEY#. For example, with contract 42 the
                ' subject "Request #CONTRACTID#" becomes "Request 42". TESTID always receives the
                ' same fixed text.
                Dim replacements As New Dictionary(Of String, String) From {
                    {"CONTRACTID", CStr(contractId)},
                    {"CUSTOMERNAME", customerName},
                    {"TESTID", "No Test Created in CAMS"},
                    {"DRIVERNAME", txtNameFirst.Text & " " & txtNameLast.Text},
                    {"SCHEDULEURL", CStr(Session("SchedulingUrl"))}
                }

                For Each replacement In replacements
                    subject = subject.Replace("#" & replacement.Key & "#", replacement.Value)
                    body = body.Replace("#" & replacement.Key & "#", replacement.Value)
                Next

                ' Apostrophes are stripped from subject and body after substitution, including any
                ' that came from the driver or customer name.
                subject = subject.Replace("'", "")
                body = body.Replace("'", "")

                ' Both branches queue the same email, and the second adds the PDF attachment.
                ' Recipients are the driver email, the CC email and the fixed support address,
                ' joined by ";". Except({""}) drops blank entries and, being a set operation, also
                ' drops duplicates, so a blank CC leaves two recipients.
                If Not attachReport Then
                    Dim email As New AutomationServer_EmailsSent With {
                        .EmailFromId = fromId,
                        .EmailTo = String.Join(";", {txtEmail.Text, txtEmailCC.Text, "support@northwind.example"}.Except({""})),
                        .EmailSubject = subject,
                        .KeepSubject = True,
                        .EmailBody = body,
                        .isHTML = composeAsHTML
                    }
                    email.Create(cn)
                Else
                    Dim email As New AutomationServer_EmailsSent With {
                        .EmailFromId = fromId,
                        .EmailTo = String.Join(";", {txtEmail.Text, txtEmailCC.Text, "support@northwind.example"}.Except({""})),
                        .EmailSubject = subject,
                        .KeepSubject = True,
                        .EmailBody = body,
                        .EmailAttachmentName = "ControlledSubstanceAuthForm.pdf",
                        .EmailAttachmentData = ReportBytes.Item2,
                        .EmailAttachmentLength = ReportBytes.Item1,
                        .isHTML = composeAsHTML
                    }
                    email.Create(cn)
                End If

                '' Clearing session variables after use to keep stale data from affecting additional requests.
                Session("RequestID") = 0
                Session("ProviderReferenceId") = ""
                Session("ClientReferenceId") = ""
                Session("SchedulingUrl") = ""
            End Using
        Catch ex As Exception
            Dim msg As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & msg)
        End Try
        ' Switches the page from the form panel to the confirmation panel.
        phSubmitted.Visible = True
        phForm.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the scheduling body {"case_number":RefID,"collection_site_link_id":SiteLinkID} by
    ''' string concatenation, with both values as JSON strings. It then posts the body as UTF-8 JSON
    ''' to the configured schedule URL and returns the raw reply.
    ''' </summary>
    Private Function ScheduleTestWithI3ViaPost(RefID As String, SiteLinkID As String) As String
        Dim method As String = "POST"
        Dim PostData As String = "{""case_number"":""" & RefID & """,""collection_site_link_id"":""" & SiteLinkID & """}"
        Dim encoding As New System.Text.UTF8Encoding()
        Dim bytes As Byte() = encoding.GetBytes(PostData)
        Dim URL As New Uri(i3PostScheduleURL)
        Dim ResultString As String = SendPost(URL, bytes, "application/json", method)

        Return ResultString
    End Function

    ''' <summary>
    ''' Same pattern for the site search. For example, RefID "A1", miles "25" and ZIP "12345" give
    ''' {"case_number":"A1","search_radius":"25","postal_code":"12345"}. The raw reply text is
    ''' returned for btnSearch_Click to check and ProcessSiteData to parse.
    ''' </summary>
    Private Function GetSiteListFromI3ViaPost(RefID As String, Miles As String, ZipCode As String) As String
        Dim method As String = "POST"
        Dim PostData As String = "{""case_number"":""" & RefID & """,""search_radius"":""" & Miles & """,""postal_code"":""" & ZipCode & """}"
        Dim encoding As New System.Text.UTF8Encoding()
        Dim bytes As Byte() = encoding.GetBytes(PostData)
        Dim URL As New Uri(i3PostSiteURL)
        Dim ResultString As String = SendPost(URL, bytes, "application/json", method)

        Return ResultString
    End Function

    ''' <summary>
    ''' Sends one HTTP request with a Basic Authorization header, which is the Base64 of
    ''' "user:password" from settings, and returns the response body. Failures are returned, not
    ''' thrown, as "ERROR " followed by the exception text; callers test for that prefix. Failures
    ''' include non-success HTTP statuses, because GetResponse throws a WebException for them.
    ''' </summary>
    Private Function SendPost(ByVal targetUri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String) As String
        Dim result As String = ""
        Try
            Dim req As WebRequest = WebRequest.Create(targetUri)
            req.ContentType = contentType
            req.Method = method

            Dim auth As String = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(i3UserName & ":" & i3UserPW))
            req.Headers.Add("Authorization", "Basic " & auth)

            ' The body must be written and its stream closed before GetResponse sends the request.
            Using stream As IO.Stream = req.GetRequestStream()
                stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            End Using

            Using httpResponse As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
                Using reader As IO.StreamReader = New IO.StreamReader(httpResponse.GetResponseStream())
                    Dim responseData As String = reader.ReadToEnd()
                    result = responseData
                End Using
            End Using
        Catch ex As Exception
            result = "ERROR " & ex.ToString
        Finally
            ' Assigning the function name in Finally makes the result, either the reply or the
            ' error text, the return value on both paths.
            SendPost = result
        End Try
    End Function
    ''' <summary>
    ''' The federal agency dropdown is enabled only for the three DOT codes TCDOTU, TCDOTBAT and
    ''' TCDOTUBAT; every other selection disables it.
    ''' </summary>
    Private Sub ddltesttype_click() Handles ddlTestTypeDrug.SelectedIndexChanged
        If ddlTestTypeDrug.SelectedValue = "TCDOTU" Or ddlTestTypeDrug.SelectedValue = "TCDOTBAT" Or ddlTestTypeDrug.SelectedValue = "TCDOTUBAT" Then
            ddlFederalAgency.Enabled = True
        Else
            ddlFederalAgency.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Reason values "2" and "8" set observed collection to "1". Any other reason resets it to "0",
    ''' replacing a manual choice.
    ''' </summary>
    Private Sub ddlReason_click() Handles ddlReason.SelectedIndexChanged
        If ddlReason.SelectedValue = "2" Or ddlReason.SelectedValue = "8" Then
            ddlObservedCollectionRequired.SelectedValue = "1"
        Else
            ddlObservedCollectionRequired.SelectedValue = "0"
        End If
    End Sub
    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("DrugAlcoholTests.aspx?cid=" & contractId)
    End Sub

    ''' <summary>
    ''' Runs the whole search in order: validation, a new request row, registration with the
    ''' external service, storing the returned sites, geocoding the ZIP, and binding the vendor
    ''' grid. Session values are reset first so IDs from a previous request are not reused.
    ''' </summary>
    Private Sub btnSearch_Click() Handles btnSearch.Click
        If Page.IsValid Then

            Session("RequestID") = 0
            ' "NA" is a non-empty placeholder. When the test type is "None", registration is
            ' skipped, the value stays "NA", and the site lookup below still runs with it.
            Session("ProviderReferenceId") = "NA"

            ''***********************************************************
            '' Create Request in DB before searching vendors
            ''***********************************************************
            CreateDBRecord()

            ''***************************************
            '' Checks to see if obviVioId exists
            ''***************************************
            If ddlTestTypeDrug.SelectedValue <> "None" Then
                ' With AlwaysCreateRecord True, the second condition never decides the outcome.
                If AlwaysCreateRecord = True Or CStr(Session("ProviderReferenceId")) = "" Then
                    Createi3Record()
                End If
            End If

            ''***************************************
            '' Store available collection sites
            ''***************************************
            If CStr(Session("ProviderReferenceId")) <> "" Then
                'This line populates available collection sites for the specific test.
                Dim ReturnData As String = GetSiteListFromI3ViaPost(CStr(Session("ProviderReferenceId")), txtMiles.Text, txtZip.Text)
                ' A failed site lookup is fatal only when a drug test is ordered. For "None", the
                ' error text goes to ProcessSiteData, which stores sites only while the text
                ' contains "distance_miles_numeric".
                If ReturnData.StartsWith("ERROR ") AndAlso ddlTestTypeDrug.SelectedValue <> "None" Then
                    Dim errId As Integer = Logic.Error.Log(New Exception(ReturnData))
                    Response.Redirect("/Error.aspx?id=" & errId)
                End If
                ProcessSiteData(ReturnData)
            End If

            ''***************************************
            '' GoogleMaps Setup
            ''***************************************

            Dim pos As GoogleMapWeb.GeoPosition

            ' Geocoding uses only the first five ZIP characters. A NaN latitude or longitude means
            ' no position was found, and the grid is left unbound.
            Dim newZip As String = Left(txtZip.Text, 5)
            pos = GoogleMapWeb.GetLocation(newZip, Nothing)

            Dim milesDistance As Double

            If Double.IsNaN(pos.Latitude) = False And Double.IsNaN(pos.Longitude) = False Then
                ' Converts the radius to meters, then to degree offsets using series for meters
                ' per degree at this latitude; 0.0174532925199433 is π/180. At latitude 0 with 25
                ' miles, 40233.5 m ÷ about 110574 gives radiusLat ≈ 0.364°, and ÷ about 111319
                ' gives radiusLong ≈ 0.361°. At latitude 60 the longitude divisor falls to about
                ' 55800, so radiusLong grows to about 0.721°.
                milesDistance = CDbl(txtMiles.Text) * 1609.34
                Dim degLat As Double = 0.0174532925199433 * pos.Latitude
                Dim radiusLat As Double = milesDistance / (111132.92 + (-559.82 * Math.Cos(2 * degLat) + 1.175 * Math.Cos(4 * degLat) - 0.0023 * Math.Cos(6 * degLat)))
                Dim radiusLong As Double = milesDistance / (111412.84 * Math.Cos(degLat) - 93.5 * Math.Cos(3 * degLat) + 0.118 * Math.Cos(5 * degLat))

                ''***************************************
                '' Search Vendors
                ''***************************************
                dsClinics.ConnectionString = Database.ConnectionString
                ' First a cheap latitude/longitude box from radiusLat and radiusLong narrows the
                ' vendors. Then only vendors whose flat distance, from the same meters-per-degree
                ' series, is within @Miles are kept, sorted nearest first; miDelta is that
                ' distance rounded to whole miles. OverageFee is the fee for the primary test type
                ' plus the fee for the optional second type. A vendor joins a stored site when the
                ' site's phone text occurs inside the vendor's external ID column. With eCCF set,
                ' only vendors with such a match remain; unmatched vendors get site link 0.
                dsClinics.SelectCommand = "
SELECT

Vendor.ID,Name,Address1,City+', '+State+' '+Zip AS CityStateZip,Phone1,Latitude,Longitude,
 FORMAT(CAST(TimeOpen AS DateTime),'h:mm tt')+' - '+FORMAT(CAST(TimeClosed AS DateTime),'h:mm tt') [Hours],ISNULL(obvivioID,'') AS i3ID,ISNULL(Vendor.ECCF,0) AS eCCF,@ContractID as ContractID,
 ABS(Latitude - @latitude) AS degDeltaLat,
 ABS(Longitude - @longitude) AS degDeltaLon,
 ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))) as mDeltaLat,
 ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))) as mDeltaLon,
 Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))) as mDelta,
 ROUND(Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34,0) as miDelta
 ,ISNULL(DrugAlcoholTestRequestSites.ClinicSiteLinkID,0) AS i3VendorLinkID
 ,CAST(Vendor.ID AS VARCHAR) + ',' + CAST(ISNULL(DrugAlcoholTestRequestSites.ClinicSiteLinkID,0) AS VARCHAR) + ',' + CAST(ISNULL(Vendor.ECCF,0) AS VARCHAR) + ',' + CAST(@RequestID AS VARCHAR) + ',' + @ProviderReferenceID + ',' + REPLACE(ISNULL(Vendor.Name,''),',',' ') + ',' + REPLACE(Address1,',',' ') + ',' + REPLACE(City,',',' ') + ',' + State + ',' + Zip + ',' + Phone1  AS CommandData

,CASE 
WHEN @TestTypeID=18 THEN ISNULL(Vendor.AlcoholOverageFee,0)
WHEN @TestTypeID=19 THEN ISNULL(Vendor.NONBreathAlcoholTestOverageFee,0)
WHEN @TestTypeID=20 THEN ISNULL(Vendor.DrugOverageFee,0)
WHEN @TestTypeID=21 THEN ISNULL(Vendor.NONDrug5PanelTestOveageFee,0)
WHEN @TestTypeID=22 THEN ISNULL(Vendor.NONDrug10PanelTestOveageFee,0)
WHEN @TestTypeID=23 THEN ISNULL(Vendor.NONDrugHairTestOveageFee,0)
WHEN @TestTypeID=24 THEN ISNULL(Vendor.NONDrugOralTestOveageFee,0)
WHEN @TestTypeID=25 THEN ISNULL(Vendor.NONDrugInstantTestOveageFee,0)
ELSE 0
END +
CASE 
WHEN @TestTypeID2=19 THEN ISNULL(Vendor.NONBreathAlcoholTestOverageFee,0)
WHEN @TestTypeID2=21 THEN ISNULL(Vendor.NONDrug5PanelTestOveageFee,0)
ELSE 0
END
AS OverageFee
 
 FROM 
Vendor LEFT JOIN DrugAlcoholTestRequestSites ON CHARINDEX(DrugAlcoholTestRequestSites.ClinicPhone,Vendor.obviVioId)>0 AND DrugAlcoholTestRequestSites.RequestID=@RequestID

 WHERE ISNULL(ExcludeFromSearch,0)=0
 AND (@eCCF=0 OR (@eCCF=1 AND ISNULL(DrugAlcoholTestRequestSites.ID,0)<>0))
AND (@DOTPhysicalExam=0 OR (@DOTPhysicalExam=1 AND ISNULL(Vendor.DOTPhysicalExams,0)=1))
 AND (@OutOfNetwork=1 OR (@OutOfNetwork=0 AND ISNULL(Vendor.Type2,'')<>'Out of Network'))
 AND (@OutOfNetworkAlcohol=1 OR (@OutOfNetworkAlcohol=0 AND ISNULL(Vendor.Type3,'')<>'Out of Network'))

 AND (@PreferredOnly=0 OR (@PreferredOnly=1 AND Vendor.ID IN (SELECT VendorID FROM VendorClient WHERE ContractID=@contractid)))
 AND ((@TestTypeID=18 AND ISNULL(Vendor.BreathAlcoholTesting,0)=1)
 OR (@TestTypeID=19 AND ISNULL(Vendor.NONBreathAlcoholTest,0)=1)
 OR (@TestTypeID=20 AND ISNULL(Vendor.DOTDrugTest,0)=1)
OR (@TestTypeID=21 AND ISNULL(Vendor.NONDrug5Panel,0)=1)
OR (@TestTypeID=22 AND ISNULL(Vendor.NONDrug10Panel,0)=1)
OR (@TestTypeID=23 AND ISNULL(Vendor.NONDrugHair,0)=1)
OR (@TestTypeID=24 AND ISNULL(Vendor.NONDrugOral,0)=1)
OR (@TestTypeID=25 AND ISNULL(Vendor.NONDrugInstant,0)=1)
)

AND (
 @TestTypeID2=0 
 OR (@TestTypeID2=20 AND ISNULL(Vendor.DOTDrugTest,0)=1)
 OR (@TestTypeID2=21 AND ISNULL(Vendor.NONDrug5Panel,0)=1)
OR (@TestTypeID2=25 AND ISNULL(Vendor.NONDrugInstant,0)=1)
 )
AND ABS(Latitude-@latitude) <= @radiusLat
AND ABS(Longitude-@longitude) <= @radiusLong
AND Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34 <= @Miles
ORDER BY  Sqrt((ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude))))*(ABS(Latitude - @latitude) * (111132.92 + -559.82 * Cos(2 * (2 * PI() / 360 * @latitude)) +  1.175 * Cos(4 * (2 * PI() / 360 * @latitude)) + -0.0023 * Cos(6 * (2 * PI() / 360 * @latitude)))) + (ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude))))*(ABS(Longitude - @longitude) * (111412.84 * Cos((2 * PI() / 360 * @latitude)) + -93.5 * Cos(3 * (2 * PI() / 360 * @latitude)) +  0.118 * Cos(5 * (2 * PI() / 360 * @latitude)))))/1609.34

"
                ' These parameters must already be declared on dsClinics in the page markup; the
                ' names are looked up in its SelectParameters collection.
                dsClinics.SelectParameters("ContractID").DefaultValue = contractId
                dsClinics.SelectParameters("RequestID").DefaultValue = CStr(Session("RequestID"))
                dsClinics.SelectParameters("ProviderReferenceID").DefaultValue = CStr(Session("ProviderReferenceId"))
                dsClinics.SelectParameters("miles").DefaultValue = CDbl(txtMiles.Text)
                ' Each checkbox becomes a 1/0 flag that the query compares against.
                dsClinics.SelectParameters("DOTPhysicalExam").DefaultValue = IIf(chkDOTPhysicalExam.Checked, 1, 0)
                dsClinics.SelectParameters("OutOfNetwork").DefaultValue = IIf(chkOutOfNetwork.Checked, 1, 0)
                dsClinics.SelectParameters("OutOfNetworkAlcohol").DefaultValue = IIf(chkOutOfNetworkAlcohol.Checked, 1, 0)
                dsClinics.SelectParameters("afterHoursTesting").DefaultValue = 0
                dsClinics.SelectParameters("eCCF").DefaultValue = IIf(chkECCF.Checked, 1, 0)
                dsClinics.SelectParameters("truckTrailerParkingAvailable").DefaultValue = 0
                dsClinics.SelectParameters("latitude").DefaultValue = pos.Latitude
                dsClinics.SelectParameters("longitude").DefaultValue = pos.Longitude
                dsClinics.SelectParameters("radiusLat").DefaultValue = radiusLat
                dsClinics.SelectParameters("radiusLong").DefaultValue = radiusLong
                dsClinics.SelectParameters("PreferredOnly").DefaultValue = IIf(chkPreferredClinics.Checked, 1, 0)

                'Reason codes for i3
                If ddlTestTypeDrug.SelectedValue = "TCDOTBAT" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 18 '"Breath Alcohol Test"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TCNDOTBAT" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 19 '"NON-DOT Breath Alcohol Test"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TCDOTU" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 20 '"DOT Drug Test"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TC5UDOTLIKE" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 21 '"Non-DOT Drug Test (5 Panel Urine)"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TC10UOXYMDMA" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 22 '"Non-DOT Drug Test (10 Panel Urine)"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TC5H" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 23 '"Non-DOT Drug Test (5 Panel Hair)"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TC5OOID" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 24 '"Non-DOT Drug Test (5 Panel Oral)"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TC10I" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 25 '"Non-DOT Drug Test (Instant)"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 0
                ElseIf ddlTestTypeDrug.SelectedValue = "TCDOTUBAT" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 18 '"Breath Alcohol Test"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 20 '"DOT Drug Test"
                ElseIf ddlTestTypeDrug.SelectedValue = "TC5UDOTLIKEBAT" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 19 '"Non-DOT Breath Alcohol Test"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 21 '"Non-DOT Drug Test (5 Panel Urine)"
                ElseIf ddlTestTypeDrug.SelectedValue = "TC10INDOTBAT" Then
                    dsClinics.SelectParameters("TestTypeID").DefaultValue = 19 '"Non-DOT Breath Alcohol Test"
                    dsClinics.SelectParameters("TestTypeID2").DefaultValue = 25 '"Non-DOT Drug Test (Instant)"
                End If

                ' Assigning the data source and calling DataBind runs the query immediately with
                ' the parameters set above.
                gvClinics.DataSourceID = "dsClinics"
                gvClinics.DataBind()
            Else
                ' With no location, the grid loses its data source and shows no vendors.
                gvClinics.DataSourceID = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the form to DrugAlcoholTestRequest and leaves the row ID in Session("RequestID"). The
    ''' INSERT ends with SELECT scope_identity(), so ExecuteScalar returns the new ID from the same
    ''' scope as a decimal. The UPDATE branch runs only when AlwaysCreateRecord is False and a
    ''' request ID is already in session. AlcoholTestType and DriverAddress2 are written empty in
    ''' both branches. Date fields are passed as text for SQL Server to convert. On failure it logs,
    ''' redirects and returns False.
    ''' </summary>
    Private Function CreateDBRecord() As Boolean
        Try
            Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmUpdate As New SqlCommand, SendResults As String = "", placeholder As String = ""
                cmUpdate.Connection = cn
                If AlwaysCreateRecord = True Or CLng(Session("RequestID")) = 0 Then
                    cmUpdate.CommandText = "INSERT INTO DrugAlcoholTestRequest (ContractID, DrugTestType, AlcoholTestType, TestReason, TestExpireDate, FederalAgency, Observed, DriverFName, DriverMName, DriverLName, DriverDLNumber, DriverDLState, DriverDOB, DriverPhone1, DriverPhone2, DriverEmail1, DriverEmail2, DriverAddress1, DriverAddress2, DriverCity, DriverState, DriverZip, Notes, RequestDate, RequestBy)
                                    VALUES (@ContractID, @DrugTestType, @AlcoholTestType, @TestReason, @TestExpireDate, @FederalAgency, @Observed, @DriverFName, @DriverMName, @DriverLName, @DriverDLNumber, @DriverDLState, @DriverDOB, @DriverPhone1, @DriverPhone2, @DriverEmail1, @DriverEmail2, @DriverAddress1, @DriverAddress2, @DriverCity, @DriverState, @DriverZip, @Notes, GETDATE(), @RequestBy);SELECT scope_identity();"
                Else
                    cmUpdate.CommandText = "UPDATE DrugAlcoholTestRequest SET DrugTestType=@DrugTestType, AlcoholTestType=@AlcoholTestType, TestReason=@TestReason, TestExpireDate=@TestExpireDate, FederalAgency=@FederalAgency, Observed=@Observed, DriverFName=@DriverFName, DriverMName=@DriverMName, DriverLName=@DriverLName, DriverDLNumber=@DriverDLNumber, DriverDLState=@DriverDLState, DriverDOB=@DriverDOB, DriverPhone1=@DriverPhone1, DriverPhone2=@DriverPhone2, DriverEmail1=@DriverEmail1, DriverEmail2=@DriverEmail2, DriverAddress1=@DriverAddress1, DriverAddress2=@DriverAddress2, DriverCity=@DriverCity, DriverState=@DriverState, DriverZip=@DriverZip, Notes=@Notes, RequestDateUpdate=GETDATE() WHERE ID=@ID"
                    cmUpdate.Parameters.AddWithValue("ID", CLng(Session("RequestID")))
                End If
                cmUpdate.Parameters.AddWithValue("ContractID", contractId)
                cmUpdate.Parameters.AddWithValue("DrugTestType", ddlTestTypeDrug.SelectedValue)
                cmUpdate.Parameters.AddWithValue("AlcoholTestType", "")
                cmUpdate.Parameters.AddWithValue("TestReason", ddlReason.SelectedValue)
                cmUpdate.Parameters.AddWithValue("TestExpireDate", txtOrderExpires.Text)
                cmUpdate.Parameters.AddWithValue("FederalAgency", ddlFederalAgency.SelectedValue)
                cmUpdate.Parameters.AddWithValue("Observed", ddlObservedCollectionRequired.SelectedValue)
                cmUpdate.Parameters.AddWithValue("DriverFName", txtNameFirst.Text)
                cmUpdate.Parameters.AddWithValue("DriverMName", txtNameMiddle.Text)
                cmUpdate.Parameters.AddWithValue("DriverLName", txtNameLast.Text)
                cmUpdate.Parameters.AddWithValue("DriverDLNumber", txtDLNumber.Text)
                cmUpdate.Parameters.AddWithValue("DriverDLState", ddlDLState.SelectedValue)
                cmUpdate.Parameters.AddWithValue("DriverDOB", txtDateBirth.Text)
                cmUpdate.Parameters.AddWithValue("DriverPhone1", txtPhone.Text)
                cmUpdate.Parameters.AddWithValue("DriverPhone2", txtPhone2.Text)
                cmUpdate.Parameters.AddWithValue("DriverEmail1", txtEmail.Text)
                cmUpdate.Parameters.AddWithValue("DriverEmail2", txtEmailCC.Text)
                cmUpdate.Parameters.AddWithValue("DriverAddress1", txtAddress.Text)
                cmUpdate.Parameters.AddWithValue("DriverAddress2", "")
                cmUpdate.Parameters.AddWithValue("DriverCity", txtCity.Text)
                cmUpdate.Parameters.AddWithValue("DriverState", ddlState.SelectedValue)
                cmUpdate.Parameters.AddWithValue("DriverZip", txtZip.Text)
                cmUpdate.Parameters.AddWithValue("Notes", txtNotes.Text)
                cmUpdate.Parameters.AddWithValue("RequestBy", Master.CurrentClient.username)
                ' Same condition as above, so the INSERT text always pairs with ExecuteScalar and
                ' the UPDATE with ExecuteNonQuery.
                If AlwaysCreateRecord = True Or CLng(Session("RequestID")) = 0 Then
                    Session("RequestID") = cmUpdate.ExecuteScalar()
                Else
                    cmUpdate.ExecuteNonQuery()
                End If
                CreateDBRecord = True
            End Using
        Catch ex As Exception
            Dim msg As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & msg)
            CreateDBRecord = False
        End Try
    End Function

    ''' <summary>
    ''' Registers the request with the external service and records the outcome. A log row is
    ''' created first so its ID can serve as ReferenceId. The payload is logged before sending and
    ''' the raw reply after, so both stay in obviVioLog even if parsing fails. On success, the
    ''' provider reference, client reference and scheduling URL go into Session and onto the request
    ''' row with Result 'Success'. On an error reason, the reason is stored in Result, support is
    ''' emailed, and the thrown exception reaches the Catch, which logs and redirects.
    ''' </summary>
    Private Function Createi3Record() As Boolean
        Try
            Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmUpdate As New SqlCommand()
                cmUpdate.Connection = cn
                Dim logId As Integer = _CreateLogEntry(cn)
                Dim checkRequest = _CreateRequest(cn)
                ' ReferenceId is the log row ID as text, so each registration attempt carries a
                ' distinct reference.
                checkRequest.ReferenceId = CStr(logId)
                _UpdateLogPayload(checkRequest.payload, logId, cn)
                Dim responseText As String = checkRequest.Send(False)
                _UpdateLogResponse(responseText, logId, cn)
                Dim checkResponse = New Global.obviVio.BackgroundCheckResponse(responseText)
                ' An empty or missing ErrorReason counts as success.
                If String.IsNullOrEmpty(checkResponse.ErrorReason) Then
                    Session("ProviderReferenceId") = checkResponse.ProviderReferenceId
                    Session("ClientReferenceId") = checkResponse.ClientReferenceId
                    Session("SchedulingUrl") = checkResponse.SchedulingUrl
                    cmUpdate.CommandText = "UPDATE DrugAlcoholTestRequest SET i3TestIDProvider=@i3TestIDProvider,i3TestIDClient=@i3TestIDClient,i3TestSchedUrl=@i3TestSchedUrl,Result='Success' WHERE ID=@ID"
                    cmUpdate.Parameters.AddWithValue("ID", Session("RequestID"))
                    cmUpdate.Parameters.AddWithValue("i3TestIDProvider", checkResponse.ProviderReferenceId)
                    cmUpdate.Parameters.AddWithValue("i3TestIDClient", checkResponse.ClientReferenceId)
                    cmUpdate.Parameters.AddWithValue("i3TestSchedUrl", checkResponse.SchedulingUrl)
                    cmUpdate.ExecuteNonQuery()
                    Createi3Record = True
                Else
                    cmUpdate.CommandText = "UPDATE DrugAlcoholTestRequest SET Result=@Result WHERE ID=@ID"
                    cmUpdate.Parameters.AddWithValue("ID", Session("RequestID"))
                    cmUpdate.Parameters.AddWithValue("Result", checkResponse.ErrorReason)
                    cmUpdate.ExecuteNonQuery()

                    ' Email error to support
                    Dim errorMsg As String = ""
                    errorMsg = "Client Name: " + checkRequest.CustomerName + vbCrLf
                    errorMsg &= "Contract ID: " & contractId & vbCrLf
                    errorMsg &= "Applicant: " + checkRequest.ApplicantLastName + ", " + checkRequest.ApplicantFirstName + vbCrLf
                    errorMsg &= "Error: " + checkResponse.ErrorReason

                    Call _EmailError(errorMsg, cn)

                    Createi3Record = False
                    Throw New Exception(checkResponse.ErrorReason)
                End If
            End Using
        Catch ex As Exception
            Dim msg As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & msg)
            Createi3Record = False
        End Try
    End Function

    ''' <summary>
    ''' Parses the site-search reply by scanning text rather than with a JSON parser. It first
    ''' deletes any stored sites for the current request, then inserts one
    ''' DrugAlcoholTestRequestSites row per pass. Each pass finds the first occurrence of every key
    ''' in what remains of Data and slices each value up to the next comma. It then cuts Data just
    ''' after the is_electronic_ordering key so the next pass starts further on. The loop stops once
    ''' no "distance_miles_numeric" remains.
    ''' </summary>
    Private Function ProcessSiteData(Data As String) As Boolean
        Try
            Dim strSearch1 As String = "collection_site_phone"
            Dim strSearch2 As String = "collection_site_link_id"
            Dim strSearch3 As String = "is_electronic_ordering"
            Dim strSearch4 As String = "distance_miles_numeric"
            Dim strSearch5 As String = "collection_site_id"
            Dim strSearch6 As String = "collection_site_name"
            Dim strSearch7 As String = "collection_site_address"
            Dim strSearch8 As String = "collection_site_city"
            Dim strSearch9 As String = "collection_site_state"
            Dim strSearch10 As String = "collection_site_zip"
            Dim strSearch11 As String = "collection_site_phone_2"
            Dim strSearch12 As String = "collection_site_fax"

            Dim iStartPos1 As Integer, iStartPos2 As Integer, iStartPos3 As Integer, iStartPos4 As Integer, iStartPos5 As Integer, iStartPos6 As Integer, iStartPos7 As Integer, iStartPos8 As Integer, iStartPos9 As Integer, iStartPos10 As Integer, iStartPos11 As Integer, iStartPos12 As Integer

            ' Finds the starting position of each
            ' occurrence of the string to search for.
            iStartPos1 = 0
            iStartPos2 = 0
            iStartPos3 = 0
            iStartPos4 = 0
            iStartPos5 = 0
            iStartPos6 = 0
            iStartPos7 = 0
            iStartPos8 = 0
            iStartPos9 = 0
            iStartPos10 = 0
            iStartPos11 = 0
            iStartPos12 = 0

            Dim tmpClinicPhone As String = ""
            Dim tmpClinicSiteLinkID As String = ""
            Dim tmpClinicElectronic As String = ""
            Dim tmpClinicMiles As String = ""
            Dim tmpClinicID As String = ""
            Dim tmpClinicName As String = ""
            Dim tmpClinicAddress As String = ""
            Dim tmpClinicCity As String = ""
            Dim tmpClinicState As String = ""
            Dim tmpClinicZip As String = ""
            Dim tmpClinicPhone2 As String = ""
            Dim tmpClinicFax As String = ""

            Using connection As New SqlClient.SqlConnection(Database.ConnectionString)
                connection.Open()
                Dim cmUpdate As New SqlCommand()
                cmUpdate.Connection = connection
                ' Deleting first makes a repeated search for the same request replace its stored
                ' sites rather than add to them.
                cmUpdate.CommandText = "DELETE FROM DrugAlcoholTestRequestSites WHERE RequestID=@RequestID"
                cmUpdate.Parameters.AddWithValue("RequestID", CLng(Session("RequestID")))
                cmUpdate.ExecuteNonQuery()
                cmUpdate.CommandText = "INSERT INTO DrugAlcoholTestRequestSites (RequestID, ClinicPhone, ClinicSiteLinkID, ClinicElectronic, ClinicMiles, ClinicOpen, ClinicClose, Clinic24,EnteredDate,ClinicID,ClinicName,ClinicAddress,ClinicCity,ClinicState,ClinicZip,ClinicPhone2,ClinicFax) VALUES (@RequestID, @ClinicPhone, @ClinicSiteLinkID, @ClinicElectronic, @ClinicMiles, @ClinicOpen, @ClinicClose, @Clinic24,GETDATE(),@ClinicID,@ClinicName,@ClinicAddress,@ClinicCity,@ClinicState,@ClinicZip,@ClinicPhone2,@ClinicFax);"
                ' Parameters are declared once with placeholder values, and only their Value
                ' changes for each site. ClinicOpen, ClinicClose and Clinic24 keep their empty
                ' values for every row.
                cmUpdate.Parameters.AddWithValue("ClinicPhone", "")
                cmUpdate.Parameters.AddWithValue("ClinicSiteLinkID", "")
                cmUpdate.Parameters.AddWithValue("ClinicElectronic", False)
                cmUpdate.Parameters.AddWithValue("ClinicMiles", 0)
                cmUpdate.Parameters.AddWithValue("ClinicOpen", "")
                cmUpdate.Parameters.AddWithValue("ClinicClose", "")
                cmUpdate.Parameters.AddWithValue("Clinic24", "")
                cmUpdate.Parameters.AddWithValue("ClinicID", "")
                cmUpdate.Parameters.AddWithValue("ClinicName", "")
                cmUpdate.Parameters.AddWithValue("ClinicAddress", "")
                cmUpdate.Parameters.AddWithValue("ClinicCity", "")
                cmUpdate.Parameters.AddWithValue("ClinicState", "")
                cmUpdate.Parameters.AddWithValue("ClinicZip", "")
                cmUpdate.Parameters.AddWithValue("ClinicPhone2", "")
                cmUpdate.Parameters.AddWithValue("ClinicFax", "")
                Do While InStr(Data, "distance_miles_numeric") > 0
                    iStartPos1 = InStr(Data, strSearch1)
                    iStartPos2 = InStr(Data, strSearch2)
                    iStartPos3 = InStr(Data, strSearch3)
                    iStartPos4 = InStr(Data, strSearch4)
                    iStartPos5 = InStr(Data, strSearch5)
                    iStartPos6 = InStr(Data, strSearch6)
                    iStartPos7 = InStr(Data, strSearch7)
                    iStartPos8 = InStr(Data, strSearch8)
                    iStartPos9 = InStr(Data, strSearch9)
                    iStartPos10 = InStr(Data, strSearch10)
                    iStartPos11 = InStr(Data, strSearch11)
                    iStartPos12 = InStr(Data, strSearch12)

                    ' Quoted values skip three characters after the key (closing quote, colon,
                    ' opening quote) and stop one short of the comma. For example, in
                    ' "collection_site_name":"Abc", with the key at p, Mid starts at p+20+3 with
                    ' length comma−(p+24), giving Abc. Unquoted values such as
                    ' collection_site_link_id and is_electronic_ordering skip two characters and
                    ' run up to the comma.
                    tmpClinicPhone = Mid(Data, iStartPos1 + strSearch1.Length + 3, (InStr(iStartPos1, Data, ",") - (iStartPos1 + strSearch1.Length + 4)))
                    Dim tmpStringToFind As String = iStartPos2 + strSearch2.Length + 2
                    Dim tmpComma As String = InStr(iStartPos2, Data, ",")
                    Dim tmpMin As String = iStartPos2 + strSearch2.Length + 2

                    tmpClinicSiteLinkID = Mid(Data, iStartPos2 + strSearch2.Length + 2, (InStr(iStartPos2, Data, ",") - (iStartPos2 + strSearch2.Length + 2)))
                    tmpClinicElectronic = Mid(Data, iStartPos3 + strSearch3.Length + 2, (InStr(iStartPos3, Data, ",") - (iStartPos3 + strSearch3.Length + 2)))

                    tmpClinicMiles = Mid(Data, iStartPos4 + strSearch4.Length + 3, (InStr(iStartPos4, Data, ",") - (iStartPos4 + strSearch4.Length + 4)))

                    tmpClinicID = Mid(Data, iStartPos5 + strSearch5.Length + 2, (InStr(iStartPos5, Data, ",") - (iStartPos5 + strSearch5.Length + 2)))
                    tmpClinicName = Mid(Data, iStartPos6 + strSearch6.Length + 3, (InStr(iStartPos6, Data, ",") - (iStartPos6 + strSearch6.Length + 4)))
                    tmpClinicAddress = Mid(Data, iStartPos7 + strSearch7.Length + 3, (InStr(iStartPos7, Data, ",") - (iStartPos7 + strSearch7.Length + 4)))
                    tmpClinicCity = Mid(Data, iStartPos8 + strSearch8.Length + 3, (InStr(iStartPos8, Data, ",") - (iStartPos8 + strSearch8.Length + 4)))
                    tmpClinicState = Mid(Data, iStartPos9 + strSearch9.Length + 3, (InStr(iStartPos9, Data, ",") - (iStartPos9 + strSearch9.Length + 4)))
                    tmpClinicZip = Mid(Data, iStartPos10 + strSearch10.Length + 3, (InStr(iStartPos10, Data, ",") - (iStartPos10 + strSearch10.Length + 4)))
                    tmpClinicPhone2 = Mid(Data, iStartPos11 + strSearch11.Length + 3, (InStr(iStartPos11, Data, ",") - (iStartPos11 + strSearch11.Length + 4)))
                    tmpClinicFax = Mid(Data, iStartPos12 + strSearch12.Length + 3, (InStr(iStartPos12, Data, ",") - (iStartPos12 + strSearch12.Length + 4)))
                    cmUpdate.Parameters("ClinicPhone").Value = tmpClinicPhone
                    cmUpdate.Parameters("ClinicSiteLinkID").Value = tmpClinicSiteLinkID
                    cmUpdate.Parameters("ClinicElectronic").Value = tmpClinicElectronic
                    cmUpdate.Parameters("ClinicMiles").Value = tmpClinicMiles
                    cmUpdate.Parameters("ClinicID").Value = tmpClinicID
                    cmUpdate.Parameters("ClinicName").Value = tmpClinicName
                    cmUpdate.Parameters("ClinicAddress").Value = tmpClinicAddress
                    cmUpdate.Parameters("ClinicCity").Value = tmpClinicCity
                    cmUpdate.Parameters("ClinicState").Value = tmpClinicState
                    cmUpdate.Parameters("ClinicZip").Value = tmpClinicZip
                    cmUpdate.Parameters("ClinicPhone2").Value = tmpClinicPhone2
                    cmUpdate.Parameters("ClinicFax").Value = tmpClinicFax
                    cmUpdate.ExecuteNonQuery()

                    ' Right(Data, Length − iStartPos3) keeps only the text after position
                    ' iStartPos3, so this pass's first is_electronic_ordering and everything
                    ' before it leave the search.
                    Data = Right(Data, Data.Length - iStartPos3)
                Loop
            End Using
            ' Returns True once the loop ends; any exception is logged, redirected, and yields
            ' False.
            ProcessSiteData = True
        Catch ex As Exception
            Dim msg As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & msg)
            ProcessSiteData = False
        End Try
    End Function

    ''' <summary>
    ''' Fills the form from an existing test. The driver name is split on commas and spaces. "A, B
    ''' C" gives last A, first B, middle C; "B C D E" gives first B, middle C, last E; a single word
    ''' fills only the first name. When the test has a linked driver record, that record then
    ''' overwrites the name, license, birth date, phone, email and address.
    ''' </summary>
    Private Sub _Prefill(testId As Integer)
        Dim test As New DrugAlcoholTest(testId)
        If Not test.contractID = contractId Then
            Throw New Exception("Drug test not found in contract.")
        End If

        If test.driverName.Contains(",") Then ' Reverse "Last, First"
            Dim parts() As String = Split(test.driverName, ",")
            txtNameLast.Text = parts(0)
            Dim first As String = parts(1).Trim
            If first.Contains(" ") Then ' Assume "first [middle...]"
                parts = Split(first, " ")
                txtNameFirst.Text = parts(0)
                txtNameMiddle.Text = parts(1)
            Else
                txtNameFirst.Text = first
            End If
        Else ' Could be "First Last" or "First Middle [Mid...] Last"
            Dim parts As String() = Split(test.driverName, " ")
            txtNameFirst.Text = parts.First
            If parts.Length = 2 Then
                txtNameLast.Text = parts.Last
            ElseIf parts.Length > 2 Then
                txtNameMiddle.Text = parts(1)
                txtNameLast.Text = parts.Last
            End If
        End If

        ' The test type's package code selects the test dropdown, with "TCSALC" when the code is
        ' empty. ddlReason is set to the test type ID here, then set again at the end from the
        ' DrugAlcoholTestType lookup. That lookup gives "" when no row matches, which selects the
        ' blank entry.
        Dim testType As New DrugAlcoholTestType(test.testTypeID)

        If testType.i3PackageCode <> "" Then
            ddlTestTypeDrug.SelectedValue = testType.i3PackageCode
        Else
            ddlTestTypeDrug.SelectedValue = "TCSALC" 'Alcohol Test (Non-DOT)
        End If


        If test.TestTypeObserved = True Then
            ddlObservedCollectionRequired.SelectedValue = "1"
        Else
            ddlObservedCollectionRequired.SelectedValue = "0"
        End If

        ddlReason.SelectedValue = test.testTypeID

        txtDLNumber.Text = test.dlNumber
        ddlDLState.SelectedValue = test.dlState
        ' The residence state starts as the license state and is replaced only if a driver record
        ' is loaded below.
        ddlState.SelectedValue = test.dlState
        If test.isDot Then ddlFederalAgency.SelectedValue = "FMCSA"

        If test.driverID > 0 Then
            Dim driverRecord As New Driver(test.driverID)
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
            ' A ZIP longer than five characters after trimming is cut to five, so " 12345-6789 "
            ' becomes "12345".
            If Trim(driverRecord.zip).Length > 5 Then
                txtZip.Text = Left(Trim(driverRecord.zip), 5)
            Else
                txtZip.Text = Trim(driverRecord.zip)
            End If
        End If
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Dim cmd As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE ID=@typeId", connection)
            cmd.Parameters.AddWithValue("typeId", test.testTypeID)
            ddlReason.SelectedValue = CStr(cmd.ExecuteScalar)
        End Using
    End Sub

    ''' <summary>
    ''' Queues a plain-text email to the support address with the given message and no sender ID.
    ''' </summary>
    Private Sub _EmailError(message As String, connection As SqlConnection)
        Dim email As New AutomationServer_EmailsSent With {
            .EmailTo = "support@northwind.example",
            .EmailSubject = "Drug Test Request Error",
            .EmailBody = message
        }
        email.Create(connection)
    End Sub
    ''' <summary>
    ''' Returns the local test type ID for an external name. When no row matches, ExecuteScalar
    ''' returns Nothing, which converts to 0.
    ''' </summary>
    Private Function _GetOurTestTypeId(i3Name As String, connection As SqlConnection) As Integer
        Dim cmd As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE i3Name=@i3Name", connection)
        cmd.Parameters.AddWithValue("i3Name", i3Name)
        Return cmd.ExecuteScalar
    End Function
    ''' <summary>
    ''' Builds the registration request from the contract and the form. Contract details come from
    ''' ServiceContract joined to Customer; a missing contract throws "Invalid Contract Id", and the
    ''' columns are read without NULL checks. A lab account number starting with "DOT" loses that
    ''' prefix and is trimmed, so "DOT 1234" becomes "1234". ApplicantSSN receives the license state
    ''' followed by the license number: "TX" and "A123" give "TXA123".
    ''' </summary>
    Private Function _CreateRequest(connection As SqlConnection) As Global.obviVio.BackgroundCheckRequest
        Dim cmd As New SqlCommand("", connection)
        cmd.Parameters.Add("itemId", SqlDbType.BigInt)
        cmd.CommandText = "SELECT sc.obviVioOrgId, sc.LabAccountNumber, cust.Name, sc.obviVioLocationCode
            FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
            WHERE sc.ID=@itemId"
        cmd.Parameters("itemId").Value = contractId
        Dim customer As String, orgId As String, accountNum As String, website As String
        Using reader As SqlDataReader = cmd.ExecuteReader
            If Not reader.Read() Then
                Throw New Exception("Invalid Contract Id")
            End If
            customer = reader("Name")
            orgId = reader("obviVioOrgId")
            accountNum = reader("LabAccountNumber")
            website = reader("obviVioLocationCode")
        End Using
        ' Mid(accountNum, 4) starts just after the three-letter prefix, and Trim removes the space
        ' that often follows it.
        If accountNum.StartsWith("DOT") Then accountNum = Mid(accountNum, 4).Trim

        Dim checkRequest As New Global.obviVio.BackgroundCheckRequest() With {
            .userId = My.Settings.obviVio_LiveUserId,
            .password = My.Settings.obviVio_LivePassword,
            .CustomerName = customer,
            .CustomerOrgId = orgId,
            .ApplicantFirstName = txtNameFirst.Text,
            .ApplicantMiddleName = txtNameMiddle.Text,
            .ApplicantLastName = txtNameLast.Text,
            .ApplicantTelephone = txtPhone.Text,
            .ApplicantCountry = "US",
            .ApplicantZipCode = txtZip.Text,
            .ApplicantState = ddlState.SelectedValue,
            .ApplicantCity = txtCity.Text,
            .ApplicantStreet = txtAddress.Text,
            .ApplicantStreet2 = "",
            .ApplicantSSN = ddlDLState.SelectedValue & txtDLNumber.Text,
            .LocationReferenceId = website,
            .LabAccountNumber = accountNum,
            .IntegrationPartnerName = "NORTHWIND LABS",
            .ReasonForTest = _UsToI3_Reason(CInt(ddlReason.SelectedValue), connection),
            .TestTypePackageCode = ddlTestTypeDrug.SelectedValue,
            .ExpirationDate = Logic.Conversion.ToDate(txtOrderExpires.Text),
            .DotAgency = ddlFederalAgency.SelectedValue,
            .ObservedCollectionRequired = Logic.Conversion.ToBoolean(ddlObservedCollectionRequired.SelectedValue)
        }
        Return checkRequest
    End Function

    Private Function _CreateLogEntry(connection As SqlConnection) As Integer
        Dim cmd As New SqlCommand("INSERT INTO obviVioLog (timestamp,direction,method,payload)
            VALUES (GETDATE(),'out','BackgroundCheck','');
            SELECT @@IDENTITY;", connection)
        Return cmd.ExecuteScalar
    End Function

    ''' <summary>
    ''' Fills in the payload of the log row from _CreateLogEntry; called before the request is sent.
    ''' </summary>
    Private Sub _UpdateLogPayload(payload As String, logId As Integer, connection As SqlConnection)
        Dim cmd As New SqlCommand("UPDATE obviVioLog SET payload=@payload WHERE id=@logId", connection)
        cmd.Parameters.AddWithValue("logId", logId)
        cmd.Parameters.AddWithValue("payload", payload)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stores the raw reply on the same log row, before the reply is parsed.
    ''' </summary>
    Private Sub _UpdateLogResponse(responseText As String, logId As Integer, connection As SqlConnection)
        Dim cmd As New SqlCommand("UPDATE obviVioLog SET response=@response WHERE id=@logId", connection)
        cmd.Parameters.AddWithValue("logId", logId)
        cmd.Parameters.AddWithValue("response", responseText)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Translates a local reason ID into the external reason name through DrugAlcoholTestReason,
    ''' returning Nothing when no row matches.
    ''' </summary>
    Private Function _UsToI3_Reason(reasonId As Integer, connection As SqlConnection) As String
        Dim cmd As New SqlCommand("SELECT i3Name FROM DrugAlcoholTestReason WHERE id=@typeId", connection)
        cmd.Parameters.AddWithValue("typeId", reasonId)
        Return cmd.ExecuteScalar

    End Function

    ''' <summary>
    ''' All address fields are disabled first, so only "Manual" leaves them editable. "Company"
    ''' fills them from the contract's primary contact, and "Driver" fills them from the selected
    ''' driver; both leave the fields read-only. The driver query uses the same contract,
    ''' child-contract and client scoping as FillDriverList, so an ID outside that scope loads
    ''' nothing.
    ''' </summary>
    Private Sub ddlAddressSource_click() Handles ddlAddressSource.SelectedIndexChanged
        txtAddress.Enabled = False
        txtCity.Enabled = False
        ddlState.Enabled = False
        txtZip.Enabled = False
        If ddlAddressSource.SelectedValue = "Manual" Then
            txtAddress.Enabled = True
            txtCity.Enabled = True
            ddlState.Enabled = True
            txtZip.Enabled = True
        ElseIf ddlAddressSource.SelectedValue = "Company" Then
            Dim contract As New ServiceContract(contractId)
            txtAddress.Text = contract.primaryContactAddress
            txtCity.Text = contract.primaryContactCity
            ddlState.SelectedValue = contract.primaryContactState
            txtZip.Text = contract.primaryContactZip
        ElseIf ddlAddressSource.SelectedValue = "Driver" Then
            If ddlDriver.SelectedValue <> "" Then
                Using connection As New SqlClient.SqlConnection(Database.ConnectionString)
                    connection.Open()
                    Dim cmd As New SqlCommand("SELECT ISNULL(Address1,'') AS Address1,ISNULL(City,'') AS City,ISNULL(State,'') AS State,ISNULL(Zip,'') AS Zip
                    FROM Driver WHERE ID=@DriverID
                    AND ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@ContractID) AND ContractID IN (SELECT contractId FROM web_ClientContractsMap WHERE clientId=@ClientID)", connection)
                    cmd.Parameters.AddWithValue("DriverID", ddlDriver.SelectedValue)
                    cmd.Parameters.AddWithValue("ContractID", contractId)
                    cmd.Parameters.AddWithValue("ClientID", Master.CurrentClient.id)
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.Read Then
                        txtAddress.Text = dr("Address1")
                        txtCity.Text = dr("City")
                        ddlState.SelectedValue = dr("State")
                        ' Only the first five ZIP characters are kept.
                        txtZip.Text = Left(CStr(dr("Zip")), 5)
                    End If
                    dr.Close()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen driver's details into the form. The query is scoped to the contract, its
    ''' child contracts and the client's mapped contracts, and ISNULL turns missing text columns
    ''' into empty strings.
    ''' </summary>
    Private Sub ddlDriver_click() Handles ddlDriver.SelectedIndexChanged
        If ddlDriver.SelectedValue <> "" Then
            Using connection As New SqlClient.SqlConnection(Database.ConnectionString)
                connection.Open()
                Dim cmd As New SqlCommand("SELECT ISNULL(FirstName,'') AS FirstName,ISNULL(MiddleName,'') AS MiddleName,ISNULL(LastName,'') AS LastName,
ISNULL(DLNumberCrypt,'') AS DLNumberCrypt,ISNULL(DLNumber,'') AS DLNumber,ISNULL(DLState,'') AS DLState,
DOB,ISNULL(Phone1,'') AS Phone1,ISNULL(Phone2,'') AS Phone2,ISNULL(Email,'') AS Email,
ISNULL(Address1,'') AS Address1,ISNULL(City,'') AS City,ISNULL(State,'') AS State,ISNULL(Zip,'') AS Zip
FROM Driver WHERE ID=@DriverID
AND ContractID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@ContractID) AND ContractID IN (SELECT contractId FROM web_ClientContractsMap WHERE clientId=@ClientID)", connection)
                cmd.Parameters.AddWithValue("DriverID", ddlDriver.SelectedValue)
                cmd.Parameters.AddWithValue("ContractID", contractId)
                cmd.Parameters.AddWithValue("ClientID", Master.CurrentClient.id)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.Read Then
                    txtNameFirst.Text = dr("FirstName")
                    txtNameMiddle.Text = dr("MiddleName")
                    txtNameLast.Text = dr("LastName")
                    ' With encryption live, the license number is decrypted from DLNumberCrypt
                    ' using the database key; otherwise the plain DLNumber column is used.
                    If Database.EncryptionLive Then
                        txtDLNumber.Text = CType(dr("DLNumberCrypt"), String).passwordDecrypt(Database.EncryptionKey)
                    Else
                        txtDLNumber.Text = dr("DLNumber")
                    End If
                    ddlDLState.SelectedValue = dr("DLState")
                    ' DOB is the only column not wrapped in ISNULL, so it is checked for DBNull
                    ' here and cleared when absent.
                    If Not IsDBNull(dr("DOB")) Then
                        Dim birthDate As Date = dr("DOB")
                        txtDateBirth.Text = birthDate.FormatForHtml5
                    Else
                        txtDateBirth.Text = ""
                    End If
                    txtPhone.Text = dr("Phone1")
                    txtPhone2.Text = dr("Phone2")
                    txtEmail.Text = dr("Email")
                    ' Address fields change only when the address source is "Driver", so a manual
                    ' or company address survives a driver change.
                    If ddlAddressSource.SelectedValue = "Driver" Then
                        txtAddress.Text = dr("Address1")
                        txtCity.Text = dr("City")
                        ddlState.SelectedValue = dr("State")
                        txtZip.Text = Left(CStr(dr("Zip")), 5)
                    End If
                End If
                dr.Close()
            End Using
        End If
    End Sub
End Class
