' Requests a drug test from an external background-check service for one contract, and records the
' result locally. Page_Load checks contract access and permission, then fills the reason list and,
' on first load with a test id, prefills the form from an existing test and its driver. On submit,
' btnSubmit_Click opens one connection and passes it to every helper in turn: it writes a log row,
' builds and sends the request, logs the response, then either saves the test and queues the
' scheduling email, or queues an error email and fails. The contractId and testId properties are
' the state shared by all handlers and helpers.
Imports Logic
Imports obviVio
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls

Public Class RequestTest
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Set from the "cid" query or form value on every request, postbacks included, because each
    ''' request gets a new page instance; the click handlers run after Page_Load and rely on this
    ''' value.
    ''' </summary>
    Public Property contractId As Integer
    ''' <summary>
    ''' Values above zero mean an existing test is being re-requested; _Prefill, btnSubmit_Click and
    ''' _CreateOurTest treat zero and below as a new test.
    ''' </summary>
    Public Property testId As Integer

#Region " Page Events "

    Protected Sub Page_Load() Handles Me.Load
        Try
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            testId = Logic.Conversion.ToInteger(Request.Params("tid"))
            ' Runs before anything reads contract data, so a client without access to this
            ' contract fails here and is sent to the error page.
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If Not permissions.Contains("Request Drug Test") Then Throw New HttpException(403, "Forbidden")
            Master.SetParentPage("DrugAlcoholTests.aspx?cid=" & contractId)
            ' Filling only on the first load keeps the user's selections on postback and keeps the
            ' reason items from being added a second time.
            If Not Page.IsPostBack Then
                ' The blank first item gives "no reason chosen"; each reason's Value becomes the
                ' shown text and its Key the item value, which the type-id lookups later rely on.
                ddlReason.Items.AddRange(New ListItem() {New ListItem _
                }.Concat(DrugAlcoholTestType.ListDrug().Select(Function(reason) New ListItem(reason.Value, reason.Key))).ToArray)
                If testId > 0 Then
                    Me._Prefill(testId)
                End If
            End If
        Catch ex As Exception
            ' Every failure, the 403 included, is logged and turned into a redirect carrying the
            ' log id.
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

#End Region

#Region " Control Events "

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("DrugAlcoholTests.aspx?cid=" & contractId)
    End Sub

    Private Sub btnSubmit_Click() Handles btnSubmit.Click
        If Not Page.IsValid Then Return
        Try
            ' _Prefill only checks the test on the first load, so the test's contract is checked
            ' again here against the id sent with this postback.
            If testId > 0 AndAlso New DrugAlcoholTest(testId).contractID <> contractId Then
                Throw New Exception("Drug test not found in contract.")
            End If
            Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
                Connection.Open()

                ' The log row is created first so its id can go out as the request's reference id.
                Dim logId As Integer = _CreateLogEntry(Connection)
                Dim request As BackgroundCheckRequest = Me._CreateRequest(Connection)
                request.ReferenceId = logId ' reference: our log id
                ' Storing the payload before sending keeps the outbound request in the log even
                ' when the send throws.
                _UpdateLogPayload(request.payload, logId, Connection)
                Dim response As String = request.Send(False)
                ' The raw response is logged before parsing, so a reply that cannot be parsed is
                ' still recorded.
                _UpdateLogResponse(response, logId, Connection)

                Dim bgcResponse = New BackgroundCheckResponse(response)
                ' An empty error reason is the success case; only then is a local test saved and
                ' the scheduling email queued.
                If String.IsNullOrEmpty(bgcResponse.ErrorReason) Then
                    Dim test As DrugAlcoholTest = Me._CreateOurTest(bgcResponse, Connection)
                    _EmailOurTest(bgcResponse, test, Connection)
                Else
                    Me._EmailError(bgcResponse.ErrorReason, Connection)
                    ' Throwing after the email sends the user to the error page with the
                    ' provider's reason logged.
                    Throw New Exception(bgcResponse.ErrorReason)
                End If
            End Using
        Catch ex As System.Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
        ' Only reached on success: Response.Redirect in the catch ends the response, so a failed
        ' submit never shows the confirmation.
        phSubmitted.Visible = True
        phForm.Visible = False
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Fills the form from an existing test, and from its driver when one is linked; the driver
    ''' values overwrite those taken from the test.
    ''' </summary>
    Private Sub _Prefill(ByVal testId As Integer)
        Dim test = New DrugAlcoholTest(testId)
        If test.contractID <> contractId Then
            'You can pass an invalid testId and FORGE access, so we need to make sure that this test is under this contract
            Throw New Exception("Drug test not found in contract.")
        End If
        Dim fullName As String()
        ' A comma means "Last, First Middle": "Smith, John Paul" gives last "Smith", first "John",
        ' middle "Paul"; with no space after the first name, only first is set.
        If test.driverName.Contains(",") Then
            fullName = Split(test.driverName, ",")
            txtNameLast.Text = fullName(0)
            Dim firstName As String = fullName(1).Trim
            If firstName.Contains(" ") Then
                ' Only the first two words are used, so in "John Paul Jr" the "Jr" is not kept
                ' anywhere.
                fullName = Split(firstName, " ")
                txtNameFirst.Text = fullName(0)
                txtNameMiddle.Text = fullName(1)
            Else
                txtNameFirst.Text = firstName
            End If
        Else
            ' For "First Middle Last", e.g. "John Paul Smith". A single word sets only the first
            ' name, and the words between the second and the last are dropped.
            fullName = Split(test.driverName, " ")
            txtNameFirst.Text = fullName.First()
            If fullName.Length = 2 Then ' no middle name
                txtNameLast.Text = fullName.Last()
            ElseIf fullName.Length > 2 Then
                txtNameMiddle.Text = fullName(1)
                txtNameLast.Text = fullName.Last()
            End If
        End If
        ddlReason.SelectedValue = test.testTypeID
        txtDLNumber.Text = test.dlNumber
        ddlDLState.SelectedValue = test.dlState
        'This is separate, we need to know which state to send the request to
        ddlState.SelectedValue = test.dlState
        ' A DOT test preselects "FMCSA" as the federal agency; otherwise the dropdown keeps its
        ' default.
        If test.isDot Then ddlFederalAgency.SelectedValue = "FMCSA"
        ' A linked driver supplies the name, licence, birth date, contact and address fields,
        ' replacing the values parsed from the test's driver name.
        If test.driverID > 0 Then ' new test, not from test audit
            Dim driver = New Driver(test.driverID)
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
        Using Connection As New SqlClient.SqlConnection(Database.ConnectionString)
            Connection.Open()
            ' Reads back the type id, which is what the dropdown items hold as values.
            Dim getDrugTypeId As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE ID=@typeId", Connection)
            getDrugTypeId.Parameters.AddWithValue("typeId", test.testTypeID)
            ddlReason.SelectedValue = getDrugTypeId.ExecuteScalar()
        End Using
    End Sub

    ''' <summary>
    ''' Creates or updates the local test for a successful request, links it to a driver found by
    ''' licence number, and saves it in its own transaction.
    ''' </summary>
    Private Function _CreateOurTest(ByVal response As BackgroundCheckResponse,
                                    ByVal connection As SqlConnection) As DrugAlcoholTest

        Dim test As DrugAlcoholTest
        ' Loading the existing test means Save updates that record instead of inserting a new one.
        If testId > 0 Then
            test = New DrugAlcoholTest(testId)
        Else
            test = New DrugAlcoholTest()
        End If
        With test
            .testDate = Logic.Conversion.ToDate(txtTestDate.Text)
            .testTypeID = ddlReason.SelectedValue
            .collectionFacilityID = 0
            .contractID = contractId
            .billable = False
            .notes = txtNotes.Text
            ' Every test saved here starts as "Scheduled", with no collection facility and not
            ' billable, whatever its earlier state was.
            .status = "Scheduled"
            .dlNumber = txtDLNumber.Text
            .dlState = ddlDLState.SelectedValue
            ' The provider's reference id is stored so the local test can be matched to the
            ' provider's record.
            .obviVioId = response.ProviderReferenceId
        End With
        Try
            ' Only non-terminated drivers in this contract are matched; the full name joins first,
            ' middle, last and suffix, and ISNULL with the trims keeps missing parts from leaving
            ' stray spaces.
            Using Command As New SqlCommand("SELECT Id, ContractID, (FirstName+' '+LTrim(ISNULL(MiddleName,'')+' '+LastName)+' '+ISNULL(Suffix,'')) AS FullName, SSN
                FROM Driver WHERE Terminated=0 AND DLNumber=@dlNumber AND ContractId=@contractId", connection)
                Command.Parameters.AddWithValue("dlNumber", txtDLNumber.Text)
                Command.Parameters.AddWithValue("contractId", contractId)
                Using Reader As SqlDataReader = Command.ExecuteReader
                    If Reader.Read Then
                        test.driverID = Reader("ID")
                        test.driverName = CStr(Reader("FullName")).Trim()
                        ' A second matching row means the licence number is ambiguous, so the save
                        ' stops rather than picking one driver.
                        If Reader.Read Then
                            Throw New Exception("More than one active driver found for DLNumber.")
                        End If
                    Else
                        ' With no match, the test stays unlinked and takes its name from the
                        ' form's first and last names, e.g. "John Smith".
                        test.driverID = 0
                        test.driverName = String.Format("{0} {1}", txtNameFirst.Text, txtNameLast.Text)
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' By this point the provider has already accepted the request, so the error email says
            ' so before the exception is rethrown to the submit handler.
            Me._EmailError("The drug test was requested, but an error occurred: " + ex.Message, connection)
            Throw
        End Try
        Using Transaction As SqlTransaction = connection.BeginTransaction()
            test.Save("[Web: " + Master.CurrentClient.username + "]", connection, Transaction)
            Transaction.Commit()
        End Using
        Return test
    End Function

    ''' <summary>
    ''' Builds the scheduling email from the company template and queues it through
    ''' AutomationServer_EmailsSent on the shared connection.
    ''' </summary>
    Private Sub _EmailOurTest(ByVal response As BackgroundCheckResponse,
                              ByVal test As DrugAlcoholTest,
                              ByVal connection As SqlConnection)
        Dim Command As New SqlCommand("", connection)

        '----------------------------------------------------------------------------------
        'Step 1: Get our email template and other info from the company table
        '----------------------------------------------------------------------------------
        Dim testFromId As Integer
        Dim testSubject As String, testBody As String
        Command.CommandText =
            "SELECT emailDrugTestScheduledFromId, emailDrugTestScheduledSubject, emailDrugTestScheduledBody FROM Company"
        Using Reader As SqlDataReader = Command.ExecuteReader
            ' Only the first Company row is read; the From id, subject and body all come from it.
            Reader.Read()
            testFromId = Reader(0)
            testSubject = Reader(1)
            testBody = Reader(2)
        End Using
        ' The same command object is reused, so its text is replaced and the contract parameter
        ' added only now.
        Command.CommandText = "SELECT Name FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID WHERE sc.ID=@contractId"
        Command.Parameters.AddWithValue("contractId", contractId)
        Dim customerName As String = Convert.ToString(Command.ExecuteScalar)
        '----------------------------------------------------------------------------------
        'Step 2: Replace placeholders with values
        '----------------------------------------------------------------------------------
        Dim listOfPlaceholders As New Dictionary(Of String, String) From {
            {"CONTRACTID", contractId},
            {"CUSTOMERNAME", customerName},
            {"TESTID", test.id},
            {"DRIVERNAME", test.driverName},
            {"SCHEDULEURL", response.SchedulingUrl}
        }
        ' Each placeholder is written as "#KEY#" in the template; for example "#CUSTOMERNAME#"
        ' becomes the customer's name in both subject and body.
        For Each placeHolder In listOfPlaceholders
            testSubject = testSubject.Replace("#" & placeHolder.Key & "#", placeHolder.Value)
            testBody = testBody.Replace("#" & placeHolder.Key & "#", placeHolder.Value)
        Next
        'Additionally, remove any single quotes from the email, so it doesn't show up as &#39;
        testSubject = testSubject.Replace("'", "")
        testBody = testBody.Replace("'", "")

        '----------------------------------------------------------------------------------
        'Step 4: Send the email
        '----------------------------------------------------------------------------------
        Dim EmailSent As New AutomationServer_EmailsSent
        EmailSent.EmailFromId = testFromId
        ' Empty addresses are dropped before joining with ";", so a blank CC adds no empty entry;
        ' Except also removes duplicate addresses.
        EmailSent.EmailTo = String.Join(";", New String() {txtEmail.Text, txtEmailCC.Text, "support@customer.example"}.Except(New String() {""}))
        EmailSent.EmailSubject = testSubject
        ' KeepSubject is set so the built subject is the one used.
        EmailSent.KeepSubject = True
        EmailSent.EmailBody = testBody
        EmailSent.Create(connection)
    End Sub

    ''' <summary>
    ''' Queues an error email to fixed recipients, using the caller's connection; no From id is set
    ''' here.
    ''' </summary>
    Private Sub _EmailError(ByVal message As String, ByVal connection As SqlConnection)
        Dim EmailSent As New AutomationServer_EmailsSent
        EmailSent.EmailTo = "developer@maker.example; support@customer.example"
        EmailSent.EmailSubject = "Drug Test Request Error"
        EmailSent.EmailBody = message
        EmailSent.Create(connection)
    End Sub

    ''' <summary>
    ''' Looks up a local test type id from its provider name; if no row matches, ExecuteScalar gives
    ''' Nothing.
    ''' </summary>
    Private Function _GetOurTestTypeId(ByVal i3Name As String, ByVal connection As SqlConnection) As Integer
        Dim Command As New SqlCommand("SELECT ID FROM DrugAlcoholTestType WHERE i3Name=@i3Name", connection)
        Command.Parameters.AddWithValue("i3Name", i3Name)
        Return Command.ExecuteScalar()
    End Function

    ''' <summary>
    ''' Builds the outbound request from the contract's stored provider settings and the form
    ''' fields; it does not send it.
    ''' </summary>
    Private Function _CreateRequest(ByVal connection As SqlConnection) As BackgroundCheckRequest
        Dim Command As New SqlCommand("", connection)
        ' One BigInt parameter is declared once and filled with the contract id before the query
        ' runs.
        Command.Parameters.Add("itemId", SqlDbType.BigInt)

        '----------------------------------------------------------------------------------
        'Step 1: Get all contract & customer values to complete the request
        '----------------------------------------------------------------------------------
        Command.CommandText = "SELECT sc.obviVioOrgId, sc.LabAccountNumber, cust.Name, sc.obviVioLocationCode
            FROM ServiceContract sc LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
            WHERE sc.ID=@itemId"
        Command.Parameters("itemId").Value = contractId
        Dim customerName, obviVioOrgId, labAccountNumber, obviVioLocationCode As String
        Using Reader As SqlDataReader = Command.ExecuteReader
            ' A missing contract row stops the request before anything is sent.
            If Not Reader.Read() Then
                Throw New Exception("Invalid Contract Id")
            End If
            customerName = Reader("Name")
            obviVioOrgId = Reader("obviVioOrgId")
            labAccountNumber = Reader("LabAccountNumber")
            obviVioLocationCode = Reader("obviVioLocationCode")
        End Using
        ' A "DOT" prefix is removed: "DOT 12345" becomes "12345", since Mid starts at the fourth
        ' character and Trim drops the space.
        If labAccountNumber.StartsWith("DOT") Then
            labAccountNumber = Mid(labAccountNumber, 4).Trim
        End If

        '----------------------------------------------------------------------------------
        'Step 2: Create the request with all values from step 1 and the web form
        '----------------------------------------------------------------------------------
        Dim request As New BackgroundCheckRequest()
        With request
            .userId = My.Settings.obviVio_LiveUserId
            .password = My.Settings.obviVio_LivePassword
            .CustomerName = customerName
            .CustomerOrgId = obviVioOrgId
            .ApplicantFirstName = txtNameFirst.Text
            .ApplicantMiddleName = txtNameMiddle.Text
            .ApplicantLastName = txtNameLast.Text
            .ApplicantTelephone = txtPhone.Text
            .ApplicantCountry = "US"
            .ApplicantZipCode = txtZip.Text
            .ApplicantState = ddlState.SelectedValue
            .ApplicantCity = txtCity.Text
            .ApplicantStreet = txtAddress.Text
            .ApplicantStreet2 = txtAddress2.Text
            ' This field is filled with the licence state followed by the licence number, e.g.
            ' "TX" and "12345678" give "TX12345678".
            .ApplicantSSN = ddlDLState.SelectedValue & txtDLNumber.Text
            .LocationReferenceId = obviVioLocationCode
            .LabAccountNumber = labAccountNumber
            .IntegrationPartnerName = "NORTHWIND FLEET GROUP"
            ' The reason is sent under the provider's name for it, looked up from the selected
            ' local type id.
            .ReasonForTest = _UsToI3_Reason(ddlReason.SelectedValue, connection)
            .TestTypePackageCode = ddlTestType.SelectedValue
            .ExpirationDate = Logic.Conversion.ToDate(txtOrderExpires.Text)
            .DotAgency = ddlFederalAgency.SelectedValue
            .ObservedCollectionRequired = Logic.Conversion.ToBoolean(ddlObservedCollectionRequired.SelectedValue)
        End With

        Return request
    End Function

    ''' <summary>
    ''' Inserts an outbound log row with an empty payload and returns the new row's id, which the
    ''' two update methods use to fill in payload and response.
    ''' </summary>
    Private Function _CreateLogEntry(ByVal connection As SqlConnection) As Integer
        Dim Command As New SqlCommand("INSERT INTO obviVioLog (timestamp,direction,method,payload)
            VALUES (GETDATE(),'out','BackgroundCheck','');
            SELECT @@IDENTITY;", connection)
        Return Command.ExecuteScalar
    End Function

    ''' <summary>
    ''' Fills in the payload on the row created by _CreateLogEntry; must run before the request is
    ''' sent.
    ''' </summary>
    Private Sub _UpdateLogPayload(ByVal payload As String, ByVal logId As Integer, ByVal connection As SqlConnection)
        Dim Command As New SqlCommand("UPDATE obviVioLog SET payload=@payload WHERE id=@logId", connection)
        Command.Parameters.AddWithValue("logId", logId)
        Command.Parameters.AddWithValue("payload", payload)
        Command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stores the raw provider reply on the same log row, whether it reports success or an error.
    ''' </summary>
    Private Sub _UpdateLogResponse(ByVal response As String, ByVal logId As Integer, ByVal connection As SqlConnection)
        Dim Command As New SqlCommand("UPDATE obviVioLog SET response=@response WHERE id=@logId", connection)
        Command.Parameters.AddWithValue("logId", logId)
        Command.Parameters.AddWithValue("response", response)
        Command.ExecuteNonQuery()
    End Sub

    'This is used to convert from our test id to the corresponding obvivio name
    Private Function _UsToI3_Reason(ByVal reasonId As Integer, ByVal connection As SqlConnection) As String
        ' The reason dropdown values are these type ids, so the selected value maps straight to an
        ' i3Name.
        Dim Command As New SqlCommand("SELECT i3Name FROM DrugAlcoholTestType WHERE id=@typeId", connection)
        Command.Parameters.AddWithValue("typeId", reasonId)
        Return Command.ExecuteScalar
    End Function

#End Region

End Class
