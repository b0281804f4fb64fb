' Turns one XML background-report message from the screening provider into a drug or alcohol test
' record and its related rows. The constructor parses the XML into the public properties and keeps
' the raw text in payload. Save then finds the service contract, the collection facility and any
' existing test. Inside one transaction it creates or updates the test, writes a log row (and in
' some cases a driver update) and queues notification emails. After commit it logs field changes
' for an existing test and stores attachments in two databases. Validation failures raise
' EmailedError carrying the payload, which Save turns into a notification.
Imports Logic
Imports obviVio.BackgroundReportUpdate
Imports System.ServiceModel

Public Class BackgroundReportUpdate
    ''' <summary>
    ''' Raw XML exactly as received. It is passed to every EmailedError so notifications carry the
    ''' original message, and it is written to the log tables.
    ''' </summary>
    Public Property payload As String
    ''' <summary>
    ''' Taken from the account attribute of the root element and required to be non-empty.
    ''' _FindContract compares it with the configured company org id.
    ''' </summary>
    Public Property CustomerOrgId As String
    ''' <summary>
    ''' The provider's id for the order. _FindOurTest matches it against the test's stored provider
    ''' id, and _UpdateScreening writes it back to the test.
    ''' </summary>
    Public Property ProviderReferenceId As String
    Public Property ClientReferenceId As String
    ''' <summary>
    ''' Holds the LocationCode entry of the ClientReferenceId block, which _Parse requires.
    ''' _FindContract uses it together with CustomerOrgId to pick the service contract.
    ''' </summary>
    Public Property LocationReferenceId As String
    Public Property LabAccount As String
    Public Property Laboratory As String
    ''' <summary>
    ''' Provider order status text such as "Completed". It drives the status id, the status name,
    ''' the completion flags and the DPQ status string.
    ''' </summary>
    Public Property ScreeningOrderStatus As String
    Public Property ApplicantFirstName As String = Nothing
    Public Property ApplicantMiddleName As String = Nothing
    Public Property ApplicantLastName As String = Nothing
    ''' <summary>
    ''' Holds the GovernmentId text, but the lookups compare it with reduced SSNs and with licence
    ''' number and state combinations, so it acts as a general driver identifier. Nothing is sent to
    ''' SQL as DBNull.
    ''' </summary>
    Public Property ApplicantSSN As String
    Public Property ApplicantId As String
    Public Property TestType As String = Nothing
    Public Property PackageCode As String = Nothing
    Public Property ReasonForTest As String = Nothing
    ''' <summary>
    ''' Three states: True for "1" or "T", False for "0" or "F", and Nothing when the dotRegulated
    ''' item is absent or holds any other text.
    ''' </summary>
    Public Property IsDot As Boolean? = Nothing
    Public Property SpecimenIdNumber As String
    ''' <summary>
    ''' Defaults to the day this object was built when the report carries no collection date.
    ''' </summary>
    Public Property SpecimenCollectionDate As Date = Today
    Public Property CollectionSiteName As String = Nothing
    Public Property CollectorPhone As String = Nothing
    ''' <summary>
    ''' One entry per Substance element, in document order; _UpdateScreening reads only the first
    ''' six.
    ''' </summary>
    Public Property TestResults As New List(Of TestResultInfo)
    ''' <summary>
    ''' Value of the billableTestResult additional item, for example "NEGATIVE". It is translated to
    ''' a result id and also serves as a fallback status.
    ''' </summary>
    Public Property TestResult As String
    ''' <summary>
    ''' Decoded Image attachments. _UpdateScreening scans them for CCF types, and
    ''' _UpdateScreeningSaveDocNew stores them after commit.
    ''' </summary>
    Public Property Documentation As New List(Of DocumentationInfo)

    ''' <summary>
    ''' Parsing runs in the constructor, so a malformed or incomplete message throws EmailedError
    ''' here, before Save is called; payload is assigned first so that error can carry it.
    ''' </summary>
    Public Sub New(data As String)
        payload = data
        _Parse(data)
    End Sub

    ''' <summary>
    ''' Runs the whole import. The lookups before the transaction decide whether an existing test is
    ''' updated or a new one is created. Only EmailedError is caught, so any other exception reaches
    ''' the caller.
    ''' </summary>
    Public Sub Save(connection As SqlClient.SqlConnection)
        Dim contractID = 0
        Dim collectionFacilityID = 0
        Dim testId = 0
        Dim isNew As Boolean

        Dim oldTest = New DrugAlcoholTest()
        Dim newTest As DrugAlcoholTest

        'retrieve the contractID, vendorId, driverId, and/or testId
        Try
            ' Order matters: the contract id (0 for the company's own org and location) scopes
            ' both the facility lookup and the test lookup that follow.
            contractID = _FindContract(connection)
            ' Returns 0 rather than throwing when no single vendor matches, so the save continues
            ' without a collection facility.
            collectionFacilityID = _FindOurFacility(contractID, connection)
            ' A result of 0 means no matching test was found, which sends the flow into
            ' _CreateScreening below.
            testId = _FindOurTest(contractID, connection)

            'update the database
            isNew = False
            ' If any step throws before Commit, disposing the uncommitted transaction at End Using
            ' rolls back the created test, the log row and the queued emails together.
            Using sqltrans = connection.BeginTransaction
                If testId = 0 Then
                    'create screening
                    newTest = _CreateScreening(contractID, connection, sqltrans)
                    ' Replaces the 0 so that the later steps and the catch block report the new
                    ' test's id.
                    testId = newTest.id
                    isNew = True
                Else
                    ' The existing test found by _FindOurTest is the starting point for the
                    ' update.
                    newTest = New DrugAlcoholTest(testId)
                End If
                'update screening
                oldTest.Clone(newTest) '<-- Make one copy
                _UpdateScreening(newTest, collectionFacilityID, isNew, connection, sqltrans)
                'update driver record
                _UpdateDriver(newTest, connection, sqltrans)
                ' The emails are written through the same transaction, so they are kept only if
                ' the whole update commits.
                _EmailNotice(newTest, connection, sqltrans)
                ' Only these two reasons trigger the second email to the fixed notification
                ' address; a missing reason compares unequal and skips it.
                If ReasonForTest = "FOLLOW-UP" Or ReasonForTest = "RETURN TO DUTY" Then
                    _EmailNotice_SpecialTestType(newTest, connection, sqltrans)
                End If
                sqltrans.Commit()
            End Using
            If oldTest IsNot Nothing Then
                ' Change logging runs only after commit and only for tests that already existed,
                ' since a new test has no earlier state to compare.
                If isNew = False Then
                    LogChangesFromTo(oldTest, newTest, "[obvivio]")
                    oldTest = Nothing
                End If
            End If
            'update documentation
            _UpdateScreeningSaveDocNew(newTest, connection)

        Catch ex As EmailedError
            ' contractID, collectionFacilityID and testId hold whatever had been resolved before
            ' the failure, and 0 for any step not reached.
            ex.SendNotification(Me, contractID, collectionFacilityID, testId, connection)
        End Try

    End Sub

    ''' <summary>
    ''' Writes one entry for each field whose value differs between old and newTest; the label
    ''' strings are what appear in the edit log. The logger is built from old and disposed when the
    ''' Using ends.
    ''' </summary>
    Private Sub LogChangesFromTo(old As DrugAlcoholTest, newTest As DrugAlcoholTest, modifiedBy As String)
        Using logger = New EditLogger(old, modifiedBy)
            With logger
                .LogIfChanged("Test Date", old.testDate, newTest.testDate)
                .LogIfChanged("Driver ID", old.driverID, newTest.driverID)
                .LogIfChanged("Driver Name", old.driverName, newTest.driverName)
                .LogIfChanged("Test Type", old.testTypeName, newTest.testTypeName)
                .LogIfChanged("Test Positive", old.testPositive, newTest.testPositive)

                .LogIfChanged("Billable", old.billable, newTest.billable)
                .LogIfChanged("Notes", old.notes, newTest.notes)
                .LogIfChanged("Due Date", old.dueDate, newTest.dueDate)

                .LogIfChanged("Completed", old.completed, newTest.completed)
                .LogIfChanged("Lab", old.laboratory, newTest.laboratory)
                .LogIfChanged("Administered By", old.administeredBy, newTest.administeredBy)
                .LogIfChanged("Status", old.status, newTest.status)
                .LogIfChanged("Test 1", old.test1, newTest.test1)
                .LogIfChanged("Test 1 Result", old.result1, newTest.result1)
                .LogIfChanged("Test 2", old.test2, newTest.test2)
                .LogIfChanged("Test 2 Result", old.result2, newTest.result2)
                .LogIfChanged("Test 3", old.test3, newTest.test3)
                .LogIfChanged("Test 3 Result", old.result3, newTest.result3)
                .LogIfChanged("Test 4", old.test4, newTest.test4)
                .LogIfChanged("Test 4 Result", old.result4, newTest.result4)
                .LogIfChanged("Test 5", old.test5, newTest.test5)
                .LogIfChanged("Test 5 Result", old.result5, newTest.result5)
                .LogIfChanged("Test 6", old.test6, newTest.test6)
                .LogIfChanged("Test 6 Result", old.result6, newTest.result6)
                .LogIfChanged("CCF", old.ccf, newTest.ccf)
                .LogIfChanged("Results", old.results, newTest.results)
                .LogIfChanged("Complete Date", old.completedDate, newTest.completedDate)
                .LogIfChanged("Results Date", old.resultsDate, newTest.resultsDate)
                .LogIfChanged("Revenue Assign", old.revenueAssignment, newTest.revenueAssignment)
                .LogIfChanged("CCF Date", old.ccfDate, newTest.ccfDate)
                .LogIfChanged("Specimen ID", old.specimenID, newTest.specimenID)
                .LogIfChanged("Collection Facility", old.collectionFacilityID, newTest.collectionFacilityID)
                .LogIfChanged("Lab ID", old.labId, newTest.labId)
                .LogIfChanged("MRO", old.mroId, newTest.mroId)
                .LogIfChanged("Overage Fee", old.overageFee, newTest.overageFee)
                .LogIfChanged("SSN", old.ssn, newTest.ssn)
                .LogIfChanged("DLNumber", old.dlNumber, newTest.dlNumber)
                .LogIfChanged("DLState", old.dlState, newTest.dlState)
            End With
        End Using
    End Sub

    Private Sub _Parse(data As String)
        Dim document As XPath.XPathDocument

        ' The text is re-encoded as UTF-8 bytes and loaded completely into the XPathDocument, so
        ' the stream can be disposed before any navigation.
        Using stream = New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(data))
            document = New XPath.XPathDocument(stream)
        End Using
        Dim nav = document.CreateNavigator()

        Dim iter As XPath.XPathNodeIterator
        ' The root account attribute must exist and be non-empty; either failure throws through
        ' _Assert.
        iter = nav.Select("/BackgroundReports/@account")
        _Assert(iter.MoveNext, "Error parsing data")
        CustomerOrgId = iter.Current.Value
        _Assert(CustomerOrgId <> String.Empty, "Customer OrgId is missing.")

        iter = nav.Select("/BackgroundReports/ProviderReferenceId/IdValue")
        _Assert(iter.MoveNext, "ProviderReferenceId is missing.")
        ProviderReferenceId = iter.Current.Value
        _Assert(ProviderReferenceId <> String.Empty, "ProviderReferenceId is empty.")

        ' SelectSingleNode returns Nothing when the element is absent, which the _Assert below
        ' turns into an error.
        Dim nav2 = nav.SelectSingleNode("/BackgroundReports/BackgroundReportPackage/ClientReferenceId")
        ' _Assert either throws or returns True, so this body runs whenever the element exists.
        If _Assert(nav2 IsNot Nothing, "ClientReferenceId is missing.") Then
            ' Each named IdValue is dispatched by its name attribute. Three company names all fill
            ' ClientReferenceId, and a later match overwrites an earlier one.
            For Each clientRefNav As XPath.XPathNavigator In nav2.Select(".//IdValue[@name]")
                Select Case clientRefNav.GetAttribute("name", "")
                    Case "LocationCode"
                        LocationReferenceId = clientRefNav.Value
                    Case "LabAccount"
                        LabAccount = clientRefNav.Value
                    Case "TRANSPORTATION COMPLIANCE SERVICES USA"
                        ClientReferenceId = clientRefNav.Value
                    Case "TRANSPORTATION COMPLIANCE SERVICES, USA"
                        ClientReferenceId = clientRefNav.Value
                    Case "TRANSAFE"
                        ClientReferenceId = clientRefNav.Value
                    Case Else
                        ' An unrecognised name aborts the whole parse instead of being skipped.
                        _Assert(False, "ClientReferenceId name is not known.")
                End Select
            Next
            _Assert(ClientReferenceId IsNot Nothing, "Company's ClientReferenceId is missing.")
            ' Len treats Nothing as 0, so this check catches both a missing and an empty
            ' LocationCode.
            _Assert(Len(LocationReferenceId) <> 0, "LocationCode is missing.")
        End If

        nav2 = nav.SelectSingleNode("BackgroundReports/BackgroundReportPackage/SupportingDocumentation/Documentation")
        ' Attachments are optional; when the Documentation element is absent the list stays empty.
        If nav2 IsNot Nothing Then
            ' An XPath that starts with // searches from the document root rather than from nav2,
            ' so every Image in the message is collected.
            iter = nav2.Select("//Image")
            While iter.MoveNext
                Dim data1 = New DocumentationInfo
                data1.mediaType = iter.Current.GetAttribute("mediaType", "")
                data1.type = iter.Current.GetAttribute("type", "")
                data1.filename = iter.Current.GetAttribute("fileName", "")
                ' The element text is base64. Text that is not valid base64 makes
                ' Convert.FromBase64String throw FormatException, which is not an EmailedError.
                data1.data = Convert.FromBase64String(iter.Current.Value)
                Documentation.Add(data1)
            End While
        End If

        nav2 = nav.SelectSingleNode("/BackgroundReports/BackgroundReportPackage/Screenings/Screening")
        If _Assert(nav2 IsNot Nothing, "Screening data is missing.") Then
            ' Same // rule: the first OrderStatus anywhere in the message is taken, and it must
            ' exist.
            iter = nav2.Select("//ScreeningStatus/OrderStatus")
            _Assert(iter.MoveNext, "Screening order status is missing.")
            ScreeningOrderStatus = iter.Current.Value

            Dim nav3 = nav2.SelectSingleNode("//DrugAbuseReport/ApplicantInformation/PersonName")
            ' The name block is optional, but when it is present a given name and a family name
            ' are required; the middle name stays Nothing if it is absent.
            If nav3 IsNot Nothing Then
                iter = nav3.Select("//GivenName")
                _Assert(iter.MoveNext, "Applicant first name is missing.")
                ApplicantFirstName = iter.Current.Value
                iter = nav3.Select("//MiddleName")
                If iter.MoveNext Then
                    ApplicantMiddleName = iter.Current.Value
                End If
                iter = nav3.Select("//FamilyName")
                _Assert(iter.MoveNext, "Applicant last name is missing.")
                ApplicantLastName = iter.Current.Value
            End If

            nav3 = nav2.SelectSingleNode("//DrugAbuseReport/ApplicantInformation/DemographicDetail")
            ' When demographics are present, both the government id and the participant OtherId
            ' are required.
            If nav3 IsNot Nothing Then
                iter = nav3.Select("//GovernmentId")
                _Assert(iter.MoveNext, "Applicant government id is missing.")
                ApplicantSSN = iter.Current.Value
                iter = nav3.Select("//OtherId[@type='obvivioparticipantid']")
                _Assert(iter.MoveNext, "Applicant's obviVio id is missing.")
                ApplicantId = iter.Current.Value
            End If

            nav3 = nav2.SelectSingleNode("//DrugAbuseReport/ScreeningVerificationResults")
            ' Every item in this block is optional, and a missing item leaves its property at its
            ' default.
            If nav3 IsNot Nothing Then
                iter = nav3.Select("//ReasonForTest")
                If iter.MoveNext Then
                    ReasonForTest = iter.Current.Value
                End If
                iter = nav3.Select("//TestType")
                If iter.MoveNext Then
                    ' Both attributes come from the same TestType element; GetAttribute returns an
                    ' empty string when an attribute is missing.
                    TestType = iter.Current.GetAttribute("type", "")
                    PackageCode = iter.Current.GetAttribute("packageCode", "")
                End If
                iter = nav3.Select("//SpecimenCollectionDate/AnyDate")
                If iter.MoveNext Then
                    ' Assigning the text to a Date relies on implicit conversion, which throws for
                    ' text that does not parse as a date.
                    SpecimenCollectionDate = iter.Current.Value
                End If
                iter = nav3.Select("//Laboratory")
                If iter.MoveNext Then
                    Laboratory = iter.Current.Value
                End If
                'NOTE: THERE IS AN ELEMENT BILLABLETESTRESULT TOO
                iter = nav3.Select("//AdditionalItems[@qualifier='billableTestResult']")
                If iter.MoveNext Then
                    TestResult = iter.Current.Value
                End If
                iter = nav3.Select("//SpecimenIdNumber/IdValue")
                If iter.MoveNext Then
                    SpecimenIdNumber = iter.Current.Value
                End If

                iter = nav3.Select("//TestResults/Substance")
                ' Each Substance must have both a SubstanceType child and a Results child. These
                ' relative paths stay under the current Substance.
                While iter.MoveNext
                    Dim data1 = New TestResultInfo
                    Dim navigator2 = iter.Current.Select("SubstanceType")
                    _Assert(navigator2.MoveNext, "Result substance type is missing.")
                    data1.Substance = navigator2.Current.Value
                    navigator2 = iter.Current.Select("Results")
                    _Assert(navigator2.MoveNext, "Results are missing.")
                    data1.Result = navigator2.Current.Value
                    TestResults.Add(data1)
                End While

                iter = nav3.Select("//AdditionalItems[@qualifier='collectionSiteName']")
                If iter.MoveNext Then
                    ' The collector phone, not the site name, later drives the vendor lookup in
                    ' _FindOurFacility.
                    CollectionSiteName = iter.Current.Value
                End If
                iter = nav3.Select("//AdditionalItems[@qualifier='collectorPhone']")
                If iter.MoveNext Then
                    CollectorPhone = iter.Current.Value
                End If

                iter = nav3.Select("//AdditionalItems[@qualifier='dotRegulated']")
                If iter.MoveNext Then
                    ' Only "1"/"T" and "0"/"F" are recognised; any other text leaves IsDot as
                    ' Nothing.
                    If (New String() {"1", "T"}).Contains(iter.Current.Value) Then
                        IsDot = True
                    ElseIf (New String() {"0", "F"}).Contains(iter.Current.Value) Then
                        IsDot = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the id of the single matching test, or 0. A row matches by the provider reference
    ''' id. As a fallback, it matches an awaiting test in the contract (any contract when 0), dated
    ''' today or earlier, whose SSN or licence fields equal the identifier. AND binds tighter than
    ''' OR in SQL, so the drug-type filter is applied inside each branch.
    ''' </summary>
    Private Function _FindOurTest(contractId As Integer, connection As SqlClient.SqlConnection) As Integer
        Dim commandText = "SELECT test.id, test.obviVioId
            FROM DrugAlcoholTest test LEFT JOIN Driver d ON d.ID=test.driverId
            LEFT JOIN DrugAlcoholTestType ON test.TestTypeID=DrugAlcoholTestType.ID
            LEFT JOIN DrugAlcoholTestStatus ON test.TestStatusID=DrugAlcoholTestStatus.ID
            WHERE test.obviVioId=@obviVioId AND DrugAlcoholTestType.isDrugTest=1
            OR ((@contractId=0 OR test.ContractId=@contractId) AND DrugAlcoholTestStatus.Name LIKE 'Awaiting Test%'  AND DrugAlcoholTestType.isDrugTest=1 AND CAST(test.TestDate AS DATE)<=CAST(GETDATE() AS DATE) AND (
                @identifier=dbo.ReduceSocial(test.SSN)
                OR @identifier=d.DLState+d.DLNumber OR @identifier=d.DLNumber+d.DLState
                OR @identifier=test.DLState+test.DLNumber OR @identifier=test.DLNumber+test.DLState
                OR @identifier=d.DLNumber OR @identifier=test.DLState
            ))"
        ' InStr is 1-based and returns 0 when the text is absent. A specimen id containing "BAT"
        ' anywhere switches both branches to non-drug test types (isDrugTest=0).
        If String.IsNullOrEmpty(Me.SpecimenIdNumber) = False AndAlso InStr(Me.SpecimenIdNumber, "BAT") > 0 Then
            commandText = "SELECT test.id, test.obviVioId
                        FROM DrugAlcoholTest test LEFT JOIN Driver d ON d.ID=test.driverId
                        LEFT JOIN DrugAlcoholTestType ON test.TestTypeID=DrugAlcoholTestType.ID
                        LEFT JOIN DrugAlcoholTestStatus ON test.TestStatusID=DrugAlcoholTestStatus.ID   
                        WHERE test.obviVioId=@obviVioId  AND DrugAlcoholTestType.isDrugTest=0
                        OR ((@contractId=0 OR test.ContractId=@contractId) AND DrugAlcoholTestStatus.Name LIKE 'Awaiting Test%'  AND DrugAlcoholTestType.isDrugTest=0  AND CAST(test.TestDate AS DATE)<=CAST(GETDATE() AS DATE) AND (
                            @identifier=dbo.ReduceSocial(test.SSN)
                            OR @identifier=d.DLState+d.DLNumber OR @identifier=d.DLNumber+d.DLState
                            OR @identifier=test.DLState+test.DLNumber OR @identifier=test.DLNumber+test.DLState
                            OR @identifier=d.DLNumber OR @identifier=test.DLState
                        ))"
        End If
        Dim driverIdentifierLookup = New SqlClient.SqlCommand(commandText, connection)
        driverIdentifierLookup.Parameters.AddWithValue("obviVioId", ProviderReferenceId)
        driverIdentifierLookup.Parameters.AddWithValue("contractId", contractId)
        ' Sends SQL NULL when no identifier was parsed. NULL equals nothing, so only the
        ' reference-id branch can then match.
        driverIdentifierLookup.Parameters.AddWithValue("identifier", If(CObj(ApplicantSSN), DBNull.Value))
        driverIdentifierLookup.CommandTimeout = 20
        Using reader = driverIdentifierLookup.ExecuteReader()
            If reader.Read() Then
                Dim testId = CInt(reader(0))
                ' A second row makes the match ambiguous, and the error aborts Save instead of
                ' picking one of the rows.
                If reader.Read() Then
                    _ThrowEmailedError("More than one active driver found for social.")
                End If
                Return testId
            End If
        End Using
        Return 0
    End Function

    Private Function _FindContract(connection As SqlClient.SqlConnection) As String
        ' Returns 0 without querying when the message comes from the company's own configured org
        ' and location. The test and driver queries then read 0 as "any contract".
        If CustomerOrgId = My.Settings.companyOrgId And LocationReferenceId = My.Settings.companyLocationCode Then
            Return 0
        End If
        ' Exactly one contract must match: the same org id, with either the same location code or
        ' no location code set.
        Dim commandText = "SELECT id FROM ServiceContract
            WHERE obviVioOrgId=@orgId
            AND (obviVioLocationCode IS NULL OR obviVioLocationCode=@locationCode)"
        Dim findContract = New SqlClient.SqlCommand(commandText, connection)
        findContract.Parameters.AddWithValue("orgId", CustomerOrgId)
        findContract.Parameters.AddWithValue("locationCode", LocationReferenceId)
        Using reader = findContract.ExecuteReader
            If reader.Read = False Then
                ' Throwing here means reader(0) below never runs against an empty result.
                _ThrowEmailedError("Unable to match up OrgId and LocationCode.")
            End If
            Dim contractId = CInt(reader(0))
            If reader.Read Then
                _ThrowEmailedError("More than one contract found for OrgId and LocationCode.")
            End If
            Return contractId
        End Using
    End Function

    ''' <summary>
    ''' Finds the vendor whose stored provider id contains the collector phone's digits. No match
    ''' and multiple matches both send a notification and return 0 instead of throwing. An empty
    ''' phone also gives 0.
    ''' </summary>
    Private Function _FindOurFacility(contractId As Integer, connection As SqlClient.SqlConnection)
        Dim matchingVendor = -1
        If Me.CollectorPhone & "" <> "" Then
            Dim findVendor = New SqlClient.SqlCommand("SELECT Vendor.ID FROM Vendor WHERE CHARINDEX(@obvivioid,Vendor.obviVioId)>0", connection)
            ' Only digits are kept: "(555) 010-0199" becomes "5550100199", and CHARINDEX must find
            ' that string inside Vendor.obviVioId.
            findVendor.Parameters.AddWithValue("obviVioId", New String((From c In If(CollectorPhone, "") Where Char.IsDigit(c)).ToArray()))
            Using reader = findVendor.ExecuteReader
                If reader.Read = False Then
                    ' Closing the reader frees the connection, which a SqlConnection needs before
                    ' it can run another command unless multiple active result sets are enabled.
                    reader.Close()
                    Call New EmailedError("Unable to match up clinic type.", Me.payload).SendNotification(Me, contractId, Nothing, Nothing, connection)
                    Return 0
                End If
                Dim ourVendor = CInt(reader(0))
                If reader.Read = True Then
                    reader.Close()
                    Call New EmailedError("More than one matching clinic found for test within contract.", Me.payload).SendNotification(Me, contractId, Nothing, Nothing, connection)
                    Return 0
                End If
                Return ourVendor
            End Using
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Builds and creates a new test for the applicant. If one non-terminated driver matches the
    ''' identifier within the contract (any contract when 0), the test takes that driver's details.
    ''' With no match, the test is created with no driver from the parsed applicant data.
    ''' </summary>
    Private Function _CreateScreening(contractId As Integer, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction) As DrugAlcoholTest
        Dim newTest = New DrugAlcoholTest
        ' The identifier is compared with the reduced SSN, the raw SSN, and the licence number
        ' alone or joined with the state in either order.
        Dim findDriver = New SqlClient.SqlCommand("SELECT Id,ContractID,(LastName+', '+FirstName+' '+ISNULL(MiddleName,'')+' '+ISNULL(Suffix,''))FullName,SSN,DLNumber,DLState
            FROM Driver WHERE Terminated=0 AND (@contractId=0 OR ContractId=@contractId) AND (
                @identifier=dbo.ReduceSocial(SSN) OR @identifier=SSN
                OR @identifier=DLState+DLNumber
                OR @identifier=DLNumber+DLState
                OR @identifier=DLNumber)", connection, transaction)

        findDriver.Parameters.AddWithValue("identifier", If(CObj(ApplicantSSN), DBNull.Value))
        findDriver.Parameters.AddWithValue("contractId", contractId)
        Using reader = findDriver.ExecuteReader
            If reader.Read Then
                newTest.testDate = NullDate.Unclip
                ' The driver's own ContractID is used, which can differ from the argument when
                ' contractId was 0.
                newTest.contractID = CInt(reader("ContractID"))
                newTest.driverID = reader("ID")
                newTest.driverName = reader("FullName")
                newTest.ssn = Logic.Conversion.ToString(reader("SSN"))
                newTest.dlNumber = Logic.Conversion.ToString(reader("DLNumber"))
                newTest.dlState = Logic.Conversion.ToString(reader("DLState"))
                newTest.billable = True
                ' Two matching drivers abort the save, and the transaction opened in Save is then
                ' rolled back.
                If reader.Read Then
                    _ThrowEmailedError("More than one active driver found for social.")
                End If


            Else
                newTest.testDate = NullDate.Unclip
                newTest.contractID = contractId
                newTest.driverID = Nothing
                ' Only placeholders {2} and {0} are used, giving "LastName, FirstName"; the middle
                ' name is passed in but does not appear.
                newTest.driverName = String.Format("{2}, {0}", ApplicantFirstName, ApplicantMiddleName, ApplicantLastName)
                newTest.ssn = ApplicantSSN
                newTest.dlNumber = ""
                newTest.dlState = ""
                newTest.billable = True
            End If
        End Using
        newTest.isDot = IsDot
        ' Create runs on the caller's transaction, and Save reads newTest.id right after this
        ' returns.
        newTest.Create("[obviVio]", connection, transaction)
        Return newTest
    End Function

    ''' <summary>
    ''' Always inserts one row into tmpI3Log with the test's ids, type, reason and a status string.
    ''' When the test is a pre-employment drug test for a known DPQ driver, it also appends an
    ''' UPDATE of that driver's DPQ drug-test fields to the same command.
    ''' </summary>
    Private Sub _UpdateDriver(test As DrugAlcoholTest, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        Dim DPQStatus As String = "Awaiting Test"

        Dim commandText = "INSERT INTO tmpI3Log (TestID,ContractID,DriverID,TimeStamp,TestType,DPQ,ApplicantSSN,TestReason,IsDrug,DPQStatus) VALUES (@TestID,@ContractID,@DriverID, GETDATE(),@TestType,@DPQ,@ApplicantSSN,@TestReason,@IsDrug,@DPQStatus);"
        Dim driverUpdate = New SqlClient.SqlCommand(commandText, connection, transaction)
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("TestID", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("ContractID", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("DriverID", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("TestType", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("DPQ", SqlDbType.VarChar))
        ' DPQDrugTestStatus is referenced only by the appended Driver UPDATE; the INSERT does not
        ' use it.
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("DPQDrugTestStatus", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("ApplicantSSN", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("TestReason", SqlDbType.VarChar))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("IsDrug", SqlDbType.Bit))
        driverUpdate.Parameters.Add(New SqlClient.SqlParameter("DPQStatus", SqlDbType.VarChar))
        driverUpdate.Parameters("TestID").Value = test.id
        driverUpdate.Parameters("ContractID").Value = test.contractID
        driverUpdate.Parameters("DriverID").Value = test.driverID
        driverUpdate.Parameters("TestType").Value = test.testTypeID
        driverUpdate.Parameters("DPQ").Value = test.dpq
        driverUpdate.Parameters("DPQDrugTestStatus").Value = DPQStatus
        driverUpdate.Parameters("ApplicantSSN").Value = If(CObj(ApplicantSSN), DBNull.Value)
        driverUpdate.Parameters("TestReason").Value = test.TestReasonID.ToString
        Dim newtesttype As New DrugAlcoholTestType(test.testTypeID)
        ' Rebuilt as "<order status> - <billable result>", for example "Completed - NEGATIVE".
        ' This replaces the "Awaiting Test" value for the log row.
        DPQStatus = ScreeningOrderStatus + " - " + TestResult
        driverUpdate.Parameters("IsDrug").Value = newtesttype.isDrugTest
        driverUpdate.Parameters("DPQStatus").Value = DPQStatus
        ' Reason id 5 is what _UpdateScreening assigns to PRE-EMPLOYMENT. All five conditions must
        ' hold before the driver row is touched.
        If test.TestReasonID = 5 And newtesttype.isDrugTest = True And test.driverID > 0 And test.dpq = True And test.id > 0 Then
            driverUpdate.Parameters("DPQDrugTestStatus").Value = DPQStatus
            ' Only a status starting with "Completed" also marks the CCF and pre-employment result
            ' documents as present on the driver.
            If Left(DPQStatus, 9) = "Completed" Then

                commandText &= "UPDATE Driver SET DPQDrugTestStatus=@DPQDrugTestStatus,DPQDrugTestResultsReceived=1,DPQDrugTestResultsReceivedDate=GETDATE(),DPQDrugTestResultsReceivedBy='[obviVio] - ' + CONVERT(CHAR(30),  GETDATE(), 120),DocCCF=1,DocPreEmployDrugTestResults=1 WHERE ID=@DriverID;"
            Else

                commandText &= "UPDATE Driver SET DPQDrugTestStatus=@DPQDrugTestStatus,DPQDrugTestResultsReceived=1,DPQDrugTestResultsReceivedDate=GETDATE(),DPQDrugTestResultsReceivedBy='[obviVio] - ' + CONVERT(CHAR(30),  GETDATE(), 120) WHERE ID=@DriverID;"
            End If
        End If
        ' The command runs either the INSERT alone or the INSERT plus the UPDATE, as one batch
        ' inside the caller's transaction.
        driverUpdate.CommandText = commandText
        driverUpdate.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes the raw payload to tmpI3Log3 on its own connection, independent of any transaction.
    ''' Nothing is stored as an empty string, and every exception is swallowed, so this logging
    ''' never interrupts the caller.
    ''' </summary>
    Private Sub _LogDataPayload(p As String)
        Try
            Using connection = New SqlClient.SqlConnection(Database.ConnectionString)
                connection.Open()
                Dim commandText = "INSERT INTO tmpI3Log3 (TimeStamp,payload) VALUES (GETDATE(),@payload);"
                Dim addCommand = New SqlClient.SqlCommand(commandText, connection)
                addCommand.Parameters.Add(New SqlClient.SqlParameter("payload", SqlDbType.Text))
                If p Is Nothing Then
                    addCommand.Parameters("payload").Value = ""
                Else
                    addCommand.Parameters("payload").Value = p
                End If
                addCommand.ExecuteNonQuery()
                connection.Close()
            End Using
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Inserts a diagnostic row with the parsed fields and the raw payload. Optional text fields
    ''' that are Nothing are stored as empty strings, the SSN becomes NULL, and the names are passed
    ''' as they are.
    ''' </summary>
    Private Sub _LogDataJR(ourcontractid As Long, ourTestId As Long, connection As SqlClient.SqlConnection)
        Dim commandText = "INSERT INTO tmpI3Log2 (ContractID,TestID,TimeStamp,refid,fname,lname,ssn,testtype,reasonfortest,collectionsitename,collectorphone,custorgid,payload) VALUES (@ContractID, @TestID, GETDATE(),@refid,@fname,@lname,@ssn,@testtype,@reasonfortest,@collectionsitename,@collectorphone,@custorgid,@payload);"
        Dim addCommand = New SqlClient.SqlCommand(commandText, connection)
        addCommand.Parameters.Add(New SqlClient.SqlParameter("TestID", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("ContractID", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("refid", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("fname", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("lname", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("ssn", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("testtype", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("reasonfortest", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("collectionsitename", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("collectorphone", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("custorgid", SqlDbType.VarChar))
        addCommand.Parameters.Add(New SqlClient.SqlParameter("payload", SqlDbType.Text))
        addCommand.Parameters("TestID").Value = ourTestId
        addCommand.Parameters("ContractID").Value = ourcontractid
        addCommand.Parameters("refid").Value = ProviderReferenceId
        addCommand.Parameters("fname").Value = ApplicantFirstName
        addCommand.Parameters("lname").Value = ApplicantLastName
        addCommand.Parameters("ssn").Value = If(CObj(ApplicantSSN), DBNull.Value)
        If TestType Is Nothing Then
            addCommand.Parameters("testtype").Value = ""
        Else
            addCommand.Parameters("testtype").Value = TestType
        End If
        If ReasonForTest Is Nothing Then
            addCommand.Parameters("reasonfortest").Value = ""
        Else
            addCommand.Parameters("reasonfortest").Value = ReasonForTest
        End If
        If CollectionSiteName Is Nothing Then
            addCommand.Parameters("collectionsitename").Value = ""
        Else
            addCommand.Parameters("collectionsitename").Value = CollectionSiteName
        End If
        If CollectorPhone Is Nothing Then
            addCommand.Parameters("collectorphone").Value = ""
        Else
            addCommand.Parameters("collectorphone").Value = CollectorPhone
        End If
        If CustomerOrgId Is Nothing Then
            addCommand.Parameters("custorgid").Value = ""
        Else
            addCommand.Parameters("custorgid").Value = CustomerOrgId
        End If
        If payload Is Nothing Then
            addCommand.Parameters("payload").Value = ""
        Else
            addCommand.Parameters("payload").Value = payload
        End If
        addCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Maps every parsed field onto test and saves it through test.Update in the caller's
    ''' transaction. Provider codes become local ids and names through pairs of parallel arrays
    ''' passed to _Translate, where position i of the first array maps to position i of the second.
    ''' </summary>
    Private Sub _UpdateScreening(test As DrugAlcoholTest, collectionFacilityId As Integer, isNew As Boolean, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)
        test.testDate = SpecimenCollectionDate
        test.TestTypeFromI3 = TestType
        test.PackageCodeFromI3 = PackageCode
        Dim i3match As String
        ' Maps the package code to a local test type id. The ids are held as strings and converted
        ' back with CInt.
        i3match = _Translate(Me.PackageCode, New String() {
            "TCDOTU",
            "TCDOTBAT",
            "TC5UDOTLIKE",
            "TC10UOXYMDMA",
            "TC5H",
            "TC5OOID",
            "TC10I",
            "TCNDOTBAT"}, New String() {
            CInt(ourTestTypeID.DotU),
            CInt(ourTestTypeID.DotBAT),
            CInt(ourTestTypeID.FiveU),
            CInt(ourTestTypeID.TenU),
            CInt(ourTestTypeID.FiveH),
            CInt(ourTestTypeID.FiveOOID),
            CInt(ourTestTypeID.TenI),
            CInt(ourTestTypeID.NDotBAT)
            })
        ' The test type is set only on new tests; an existing test keeps the type it already has.
        If isNew Then
            If i3match IsNot Nothing Then
                test.testTypeID = CInt(i3match)
            ElseIf Me.SpecimenIdNumber IsNot Nothing AndAlso Me.SpecimenIdNumber.StartsWith("BAT") Or _
                (Me.TestType IsNot Nothing AndAlso (InStr(Me.TestType, "BAC") > 0 Or InStr(Me.TestType, "BAT") > 0)) Then
                ' Reached when the package code is unknown. A specimen id starting with "BAT", or
                ' a TestType containing "BAC" or "BAT", selects the alcohol type. AndAlso binds
                ' tighter than Or, so either group alone is enough.
                test.testTypeID = CInt(ourTestTypeID.DotBAT)
            Else
                ' Any other unknown package falls back to the DotU type.
                test.testTypeID = ourTestTypeID.DotU
            End If
        End If


        ' Translate the reason for test to a local one
        i3match = _Translate(ReasonForTest, New String() {
                         "PRE-EMPLOYMENT",
                         "RANDOM",
                         "POST-ACCIDENT",
                         "PERIODIC",
                         "REASONABLE SUSPICION/CAUSE",
                         "FOLLOW-UP",
                         "RETURN TO DUTY",
                         "PROMOTION",
                         "PROBATION",
                         "JOB TRANSFER",
                         "PRE-SITE ACCESS",
                         "OTHER",
                         "FITNESS FOR DUTY"
                        },
                        New String() {
                        5,
                        6,
                        4,
                        3,
                        7,
                        2,
                        8,
                        3,
                        3,
                        3,
                        3,
                        3,
                        1
                        })
        ' An unknown or missing reason throws and aborts the save. For example, "RANDOM" maps to 6
        ' and "PRE-EMPLOYMENT" to 5, the id _UpdateDriver checks; several reasons share id 3.
        _Assert(i3match IsNot Nothing, "Unable to match up reason for test: " & ReasonForTest)
        If i3match IsNot Nothing Then
            test.TestReasonID = CInt(i3match)
        Else
            test.TestReasonID = Nothing
        End If

        ' Translate the screening order status to the local one
        i3match = _Translate(ScreeningOrderStatus, New String() {
                             "New",
                             "In Progress",
                             "Cancelled",
                             "Suspended",
                             "Completed",
                             "Fulfilled",
                             "Delayed",
                             "Hold"
                        },
                        New String() {
                             2,
                             14,
                             8,
                             9,
                             13,
                             15,
                             10,
                             11
                        })
        ' An unknown status clears the status id to Nothing rather than failing.
        If (i3match) IsNot Nothing Then
            test.TestStatusID = CInt(i3match)
        Else
            test.TestStatusID = Nothing
        End If
        ' Multiple test elements
        Dim test1 As String = _Translate(TestResult, New String() {
                             "BETWEEN .02 AND .039",
                             "POSITIVE",
                             "NON-CONTACT POSITIVE",
                             "POSITIVE-DILUTE",
                             "NEGATIVE",
                             "NEGATIVE-DILUTE",
                             "LAB REJECT",
                             "PREVIOUS POSITIVE",
                             "TEST CANCELLED",
                             "REFUSAL TO TEST",
                             "NOT REVIEWED",
                             "NOT REPORTED"
                        },
                        New String() {
                             1,
                             3,
                             4,
                             5,
                             13,
                             14,
                             15,
                             16,
                             17,
                             18,
                             19,
                             20
                        })
        ' Result id from the billable result text; for example, "NEGATIVE" is index 4 and maps to
        ' 13. Unknown or missing results leave it Nothing.
        If (test1) IsNot Nothing Then
            test.TestResultID = CInt(test1)
        Else
            test.TestResultID = Nothing
        End If
        test.isDot = IsDot
        ' Reset here so that only the current substance results, set in the slots below, can flag
        ' the test positive.
        test.testPositive = False 'this is updated automatically if a test result is set to positive

        ' Translate the laboratory to the local one
        If String.IsNullOrEmpty(Laboratory) = False Then
            ' An empty or missing lab name keeps the laboratory already on the test.
            test.laboratory = Laboratory
        End If

        ' Translate to our testStatusName
        test.status = _Translate(ScreeningOrderStatus, New String() {
                                         "New",
                                         "In Progress",
                                         "Cancelled",
                                         "Suspended",
                                         "Completed",
                                         "Fulfilled",
                                         "Delayed",
                                         "Hold"
                                    },
                                    New String() {
                                    "Awaiting Test",
                                    "Awaiting Test",
                                    "Cancelled",
                                    "Suspended",
                                    Nothing,
                                    Nothing,
                                    "Delayed",
                                    "Hold"
                                    })
        ' Translate the test results to the local testStatusName - this is a BackUp if status is not available
        Dim ourValue As String = _Translate(TestResult, New String() {
                         "NEGATIVE",
                         "POSITIVE",
                         "REFUSAL TO TEST",
                         "TEST CANCELLED",
                         "LAB REJECT",
                         "NEGATIVE-DILUTE",
                         "POSITIVE-DILUTE",
                         "NON-CONTACT POSITIVE",
                         "FATAL FLAW",
                         "PREVIOUS POSITIVE",
                         "NOT REVIEWED",
                         "INVALID",
                         "BETWEEN .02 AND .039",
                         "REJECTED FOR TESTING",
                         "ADULTERATED",
                         "SUBSTITUTED",
                         "NOT REPORTED",
                         "NON-NEGATIVE",
                         "INCOMPLETE RESULT",
                         "QUALIFIED",
                         "NOT QUALIFIED",
                         "IN PROCESS",
                         "COMPLETED ORDER",
                         "RECONFIRMED",
                         "FAILED TO RECONFIRM",
                         "TEST NOT PERFORMED",
                         "POSITIVE UNTIL FURTHER VERIFICATION OF PRESCRIPTIONS",
                         "LOW TO MODERATE CONSUMPTION"
                    },
                    New String() {
                         "Negative",
                         "Positive",
                         "Refusal",
                         "Cancelled",
                         "",
                         "Negative",
                         "Positive",
                         "Positive",
                         "",
                         "Previous Positive",
                         "Not Reviewed",
                         "",
                         "Positive",
                         "",
                         "",
                         "",
                         "Not Reported",
                         "",
                         "",
                         "",
                         "",
                         "",
                         "",
                         "",
                         "",
                         "",
                         "",
                         ""
                   })
        ' Completed and Fulfilled map to Nothing above, so for them the status comes from the
        ' result: "Completed" with "NEGATIVE" gives "Negative". Results mapped to "", such as "LAB
        ' REJECT", set the status to an empty string. An unlisted result leaves it Nothing.
        If test.status Is Nothing AndAlso ourValue IsNot Nothing Then
            test.status = ourValue
        End If
        ' Multiple test elements
        Dim i3TestList = New String() {
                        "Amphetamines",
                        "Barbiturates",
                        "Benzodiazepines",
                        "Cocaine",
                        "Creatinine",
                        "Marijuana",
                        "Methadone",
                        "Methaqualone",
                        "Nitrites",
                        "Opiates",
                        "PH",
                        "Phencyclidine (PSP)",
                        "Propoxyphene",
                        "Specific Gravity"
                    }
        Dim ourTestList = New String() {
                        "AMP - Amphetamines",
                        "BARB - Barbiturates",
                        "BENZ - Benzodiazepines",
                        "COC - Cocaine",
                        "CREA - Creatinine",
                        "THC - Tetrahydrocannabinol",
                        "METHD - Methadone",
                        "METHQ - Methaqualone",
                        "NITR - Nitrites",
                        "OP - Opiates",
                        "PH",
                        "PCP - Phencyclidine",
                        "PROP - Propoxyphene",
                        "SPEC - Specific Gravity"
                   }
        ' Parallel to ourResultList. The final empty entry makes a missing result, which
        ' _Translate searches as "", translate to "" instead of Nothing.
        Dim i3ResultList = New String() {
                         "BETWEEN .02 AND .039",
                         "POSITIVE",
                         "NON-CONTACT POSITIVE",
                         "POSITIVE-DILUTE",
                         "NEGATIVE",
                         "NEGATIVE-DILUTE",
                         "LAB REJECT",
                         "PREVIOUS POSITIVE",
                         "TEST CANCELLED",
                         "REFUSAL TO TEST",
                         "NOT REVIEWED",
                         "NOT REPORTED",
                         ""
                   }
        Dim ourResultList = New String() {
                         "Positive",
                         "Positive",
                         "Positive",
                         "Positive",
                         "Negative",
                         "Negative",
                         "Lab Reject",
                         "Previous Positive",
                         "Test Cancelled",
                         "Refusal To Test",
                         "Not Reviewed",
                         "Not Reported",
                         ""
                   }

        ' Up to six substances fill the fixed test1 to test6 slots, and any further entries are
        ' ignored. For example, "Marijuana" with "NEGATIVE" becomes "THC - Tetrahydrocannabinol"
        ' with "Negative".
        If Me.TestResults.Count > 0 Then
            With Me.TestResults(0)
                ' A "Remark" entry is not translated, so the slot keeps its previous values. The
                ' test name falls back to the raw substance text when the slot is still empty,
                ' which also covers unlisted substances.
                If .Substance <> "Remark" Then
                    test.test1 = _Translate(.Substance, i3TestList, ourTestList)
                    test.result1 = _Translate(.Result, i3ResultList, ourResultList)
                End If
                If test.test1 Is Nothing Then test.test1 = .Substance
                ' A slot reading "Positive" flags the whole test positive. That includes the
                ' dilute, non-contact and ".02 to .039" results, which all map to "Positive".
                If test.result1 = "Positive" Then test.testPositive = True
            End With
        End If
        If Me.TestResults.Count > 1 Then
            With Me.TestResults(1)
                If .Substance <> "Remark" Then
                    test.test2 = _Translate(.Substance, i3TestList, ourTestList)
                    test.result2 = _Translate(.Result, i3ResultList, ourResultList)
                End If
                If test.test2 Is Nothing Then test.test2 = .Substance
                If test.result2 = "Positive" Then test.testPositive = True
            End With
        End If
        If Me.TestResults.Count > 2 Then
            With Me.TestResults(2)
                If .Substance <> "Remark" Then
                    test.test3 = _Translate(.Substance, i3TestList, ourTestList)
                    test.result3 = _Translate(.Result, i3ResultList, ourResultList)
                End If
                If test.test3 Is Nothing Then test.test3 = .Substance
                If test.result3 = "Positive" Then test.testPositive = True
            End With
        End If
        If Me.TestResults.Count > 3 Then
            With Me.TestResults(3)
                If .Substance <> "Remark" Then
                    test.test4 = _Translate(.Substance, i3TestList, ourTestList)
                    test.result4 = _Translate(.Result, i3ResultList, ourResultList)
                End If
                If test.test4 Is Nothing Then test.test4 = .Substance
                If test.result4 = "Positive" Then test.testPositive = True
            End With
        End If
        If Me.TestResults.Count > 4 Then
            With Me.TestResults(4)
                If .Substance <> "Remark" Then
                    test.test5 = _Translate(.Substance, i3TestList, ourTestList)
                    test.result5 = _Translate(.Result, i3ResultList, ourResultList)
                End If
                If test.test5 Is Nothing Then test.test5 = .Substance
                If test.result5 = "Positive" Then test.testPositive = True
            End With
        End If
        If Me.TestResults.Count > 5 Then
            With Me.TestResults(5)
                If .Substance <> "Remark" Then
                    test.test6 = _Translate(.Substance, i3TestList, ourTestList)
                    test.result6 = _Translate(.Result, i3ResultList, ourResultList)
                End If
                If test.test6 Is Nothing Then test.test6 = .Substance
                If test.result6 = "Positive" Then test.testPositive = True
            End With
        End If

        ' Look for CCF docs
        If Not test.ccf Then
            ' Runs only when the test is not already marked. The first attachment whose type
            ' starts with "CCF" sets the flag and dates it today.
            For Each doc In Me.Documentation
                If doc.type.StartsWith("CCF") Then
                    test.ccf = True
                    test.ccfDate = Today
                    test.ccfDateBy = "[obviVio]"
                    Exit For
                End If
            Next
        End If

        ' Mark test as complete if applicable
        If ScreeningOrderStatus = "Completed" Then
            ' Only the exact text "Completed" marks completion and results; "Fulfilled" does not.
            test.completed = True
            test.completedDate = Today
            test.completedDateBy = "[obviVio]"
            test.results = True
            test.resultsDate = Today
            test.resultsDateBy = "[obviVio]"
        End If

        If String.IsNullOrEmpty(Me.SpecimenIdNumber) = False Then
            test.specimenID = Me.SpecimenIdNumber
        End If

        ' Translate the laboratory ID
        Select Case Me.Laboratory
            ' Only three lab names are recognised; any other name leaves labId unchanged.
            Case "Quest Diagnostics"
                test.labId = ourLabOrganization.QuestDiagnostics
            Case "LabCorp"
                test.labId = ourLabOrganization.LabCorp
            Case "Clinical Reference Laboratory (CRL)"
                test.labId = ourLabOrganization.ClinicalReferenceLaboratory
        End Select

        ' Use our default MRO
        test.mroId = ourMroOrganization.CPU

        ' Set the collection facility
        test.collectionFacilityID = collectionFacilityId

        ' Set the overage fee & override the billing to true
        test.overageFee = test.defaultOverageFee
        test.overageFeeNote = test.defaultOverageFeeNote
        ' A new test is already billable from _CreateScreening. Existing tests are forced billable
        ' unless they are DPQ tests.
        If isNew = False And test.dpq = False Then
            test.billable = True
        End If

        'save it
        test.obviVioId = ProviderReferenceId
        test.obviVioingOrderStatus = ScreeningOrderStatus
        ' Saved in the caller's transaction, so it commits or rolls back with the rest of Save.
        test.Update("[obviVio]", connection, transaction, False)
    End Sub

    ''' <summary>
    ''' Stores each attachment twice: a metadata row in DocumentsNew on the main connection, and its
    ''' bytes in the Documents table of a separate document-manager database, linked by the new
    ''' row's identity. Neither command uses Save's transaction. With no attachments, the second
    ''' connection is opened and closed without any insert.
    ''' </summary>
    Private Sub _UpdateScreeningSaveDocNew(test As DrugAlcoholTest, connection As SqlClient.SqlConnection)
        Dim Sql As String
        Dim Sql2 As String
        Dim SqlCmd As New SqlClient.SqlCommand
        Dim SqlCmd2 As New SqlClient.SqlCommand

        Dim DocumentId As Int64 = 0
        SqlCmd.Connection = connection
        Sql = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        ' SELECT scope_identity() returns the id generated by this INSERT in the same batch, which
        ' ExecuteScalar reads.
        Sql += " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        SqlCmd.CommandText = Sql

        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@ContractId", .SqlDbType = SqlDbType.BigInt, .Value = test.contractID})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@CategoryID", .SqlDbType = SqlDbType.BigInt, .Value = Documents.ourDocumentCategorys.Screening})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@SubCategoryId", .SqlDbType = SqlDbType.BigInt, .Value = 0})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@ItemID", .SqlDbType = SqlDbType.BigInt, .Value = test.id})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@DocName", .SqlDbType = SqlDbType.VarChar, .Value = ""})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@FileType", .SqlDbType = SqlDbType.VarChar, .Value = ""})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@EnteredBy", .SqlDbType = SqlDbType.VarChar, .Value = "[obviVio]"})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@UploadNotes", .SqlDbType = SqlDbType.VarChar, .Value = "[obviVio]"})
        SqlCmd.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@DocSize", .SqlDbType = SqlDbType.BigInt, .Value = 0})

        ' A separate database, so the blob insert cannot share a transaction with the metadata
        ' insert.
        Dim Connection2 As New SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString(Documents.DocumentTypes.DAndA))

        Connection2.Open()
        SqlCmd2.Connection = Connection2

        SqlCmd2.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@DocBlob", .SqlDbType = SqlDbType.VarBinary, .Value = DBNull.Value})
        SqlCmd2.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@DocSize", .SqlDbType = SqlDbType.BigInt, .Value = 0})
        SqlCmd2.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@DocumentID", .SqlDbType = SqlDbType.BigInt, .Value = 0})
        SqlCmd2.Parameters.Add(New SqlClient.SqlParameter With {.ParameterName = "@FileType", .SqlDbType = SqlDbType.VarChar, .Value = ""})
        Sql2 = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
        SqlCmd2.CommandText = Sql2

        ' The parameters are created once and only their values change per document. A failure
        ' partway leaves the earlier documents stored in both databases.
        For Each Doc As DocumentationInfo In Documentation
            SqlCmd.Parameters("@DocName").Value = Doc.filename
            SqlCmd.Parameters("@FileType").Value = Doc.mediaType
            SqlCmd.Parameters("@DocSize").Value = Doc.data.Length
            ' The scope_identity result is converted implicitly to Int64 and becomes the key of
            ' the blob row.
            DocumentId = SqlCmd.ExecuteScalar
            SqlCmd2.Parameters("@DocBlob").Value = Doc.data
            SqlCmd2.Parameters("@DocSize").Value = Doc.data.Length
            SqlCmd2.Parameters("@DocumentID").Value = DocumentId
            SqlCmd2.Parameters("@FileType").Value = Doc.mediaType
            SqlCmd2.ExecuteNonQuery()
        Next Doc

        Connection2.Close()

    End Sub


    ''' <summary>
    ''' Queues a support email naming the customer, contract, driver and test. The lookup must carry
    ''' the transaction, because SqlClient requires commands on a connection with a pending local
    ''' transaction to enlist in it. That also lets the query see a test created earlier in the same
    ''' transaction.
    ''' </summary>
    Private Sub _EmailNotice(test As DrugAlcoholTest, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)

        Dim companyName As String
        Dim driverName As String
        Dim contractId As Integer
        Dim testId As Integer
        Dim driverId As Integer

        ' ISNULL yields 0 and an empty name when the test has no contract or no customer.
        Dim Sql = "SELECT ISNULL(SC.ID,0) AS ContractId, ISNULL(Cust.Name,'') AS CustomerName, Test.ID, Test.DriverID, Test.DriverName
            FROM DrugAlcoholTest Test
            LEFT JOIN ServiceContract SC ON SC.ID = test.ContractId
            LEFT JOIN Customer Cust ON Cust.ID = SC.CustomerId
            WHERE Test.ID=@testId"

        Dim EmailSqlCmd = New SqlClient.SqlCommand(Sql, connection, transaction)

        EmailSqlCmd.Parameters.AddWithValue("testId", test.id)

        Using EmailReader = EmailSqlCmd.ExecuteReader
            ' The test row exists here because Save created or loaded it earlier in the same
            ' transaction.
            EmailReader.Read()
            contractId = EmailReader(0)
            companyName = EmailReader(1)
            testId = EmailReader(2)
            driverId = EmailReader(3)
            driverName = EmailReader(4)
        End Using

        Dim EmailMsg As New AutomationServer_EmailsSent
        With EmailMsg
            .EmailTo = My.Settings.supportEmail
            .EmailSubject = "obviVio Update Received"
            .EmailBody = "An update has been received from obviVio." & vbNewLine &
                    vbNewLine & "See contract: " & companyName & " - " & contractId &
                    vbNewLine & "Driver: " & driverName & " - " & driverId &
                    vbNewLine & "Drug Test: " & testId & vbNewLine

            ' The message is stored through the transaction, so it exists only if Save commits.
            .Create(connection, transaction)
        End With

    End Sub

    ''' <summary>
    ''' Uses the same lookup as _EmailNotice, but the message goes to a fixed notification address
    ''' and the subject and body lead with ReasonForTest. Save calls it only for FOLLOW-UP and
    ''' RETURN TO DUTY.
    ''' </summary>
    Private Sub _EmailNotice_SpecialTestType(test As DrugAlcoholTest, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction)

        Dim companyName As String
        Dim driverName As String
        Dim contractId As Integer
        Dim testId As Integer
        Dim driverId As Integer

        Dim Sql = "SELECT ISNULL(SC.ID,0) AS ContractId, ISNULL(Cust.Name,'') AS CustomerName, Test.ID, Test.DriverID, Test.DriverName
            FROM DrugAlcoholTest Test
            LEFT JOIN ServiceContract SC ON SC.ID = test.ContractId
            LEFT JOIN Customer Cust ON Cust.ID = SC.CustomerId
            WHERE Test.ID=@testId"

        Dim EmailSqlCmd = New SqlClient.SqlCommand(Sql, connection, transaction)

        EmailSqlCmd.Parameters.AddWithValue("testId", test.id)

        Using EmailReader = EmailSqlCmd.ExecuteReader
            EmailReader.Read()
            contractId = EmailReader(0)
            companyName = EmailReader(1)
            testId = EmailReader(2)
            driverId = EmailReader(3)
            driverName = EmailReader(4)
        End Using

        Dim EmailMsg As New AutomationServer_EmailsSent
        EmailMsg.EmailTo = "notify@company.example"
        ' Reads as "<customer> - <contract id>: <driver name> - FOLLOW-UP REPORTED", for example.
        EmailMsg.EmailSubject = companyName & " - " & contractId & ": " & driverName & " - " & ReasonForTest & " REPORTED"
        With EmailMsg
            .EmailBody = ReasonForTest & " Reported" &
                         vbNewLine & vbNewLine & "See contract: " & companyName & " - " & contractId &
                         vbNewLine & "Driver: " & driverName & " - " & driverId &
                         vbNewLine & "Drug Test: " & testId & vbNewLine

            .Create(connection, transaction)
        End With


    End Sub

    ''' <summary>
    ''' Throws EmailedError with the message when the condition is False; otherwise it returns True.
    ''' Callers can therefore write If _Assert(...) Then to guard a block that depends on the
    ''' checked value.
    ''' </summary>
    Private Function _Assert(condition As Boolean, Optional ByVal message As String = "Error parsing data") As Boolean
        If condition = False Then
            _ThrowEmailedError(message)
        End If
        Return True
    End Function

    Private Sub _ThrowEmailedError(message As String)
        ' Every validation failure carries the raw payload, so the notification shows the message
        ' that caused it.
        Throw New EmailedError(message, Me.payload)
    End Sub

    ''' <summary>
    ''' Finds i3Value in i3Values and returns the entry at the same index in ourValues, or Nothing
    ''' when it is absent; a Nothing input is searched as "". For example, "Cancelled" is index 2 of
    ''' the status list and yields "8". Debug.Assert checks the equal-length rule only in debug
    ''' builds.
    ''' </summary>
    Private Function _Translate(i3Value As String, i3Values As String(), ourValues As String()) As String
        System.Diagnostics.Debug.Assert(i3Values.Count = ourValues.Count)
        If i3Value Is Nothing Then i3Value = ""
        Dim index = Array.IndexOf(i3Values, i3Value)
        ' IndexOf returns -1 for no match, which is below the array's lower bound of 0.
        If index < LBound(i3Values) Then Return Nothing
        Return ourValues(index)
    End Function

    ''' <summary>
    ''' One Substance element from the report: its SubstanceType text and its Results text.
    ''' </summary>
    Public Structure TestResultInfo
        Public Property Substance As String
        Public Property Result As String
    End Structure
    ''' <summary>
    ''' One Image attachment: its mediaType, type and fileName attributes and the base64-decoded
    ''' bytes.
    ''' </summary>
    Public Structure DocumentationInfo
        Public Property mediaType As String
        Public Property type As String
        Public Property filename As String
        Public Property data As Byte()
    End Structure
End Class
