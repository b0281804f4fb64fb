' Lets a signed-in client turn an existing pre-employment MVR application into a support services
' request. On first load it finds the contract that owns the application, checks the client's
' access to that contract and one named permission, and shows the application's id, name and
' request date. On submit it opens one connection and transaction and runs three steps in order.
' _SaveData records the request and, when the application has a contract, creates a driver with
' its documents and an optional billing entry. _GetReqDocument renders the request as report
' bytes, and _SendEmail queues a notification with that report attached. The driver id that
' _SaveData leaves in mDriverID is used after the commit, and any failure is logged before
' redirecting to the error page.
Imports System.Data.SqlClient
Imports ReportingClass
Imports Logic

Partial Public Class SendPreEmploymentMVR
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Shadows the base Master with the typed ClientMaster, which supplies CurrentClient and
    ''' SetParentPage.
    ''' </summary>
    Public ReadOnly Property Master As ClientMaster
        Get
            Return CType(MyBase.Master, ClientMaster)
        End Get
    End Property

    ''' <summary>
    ''' Contract id used for the return links. It is read from the query on every request, and on
    ''' first load _LoadForm replaces it with the application's own contract.
    ''' </summary>
    Public Property cid As Integer = 0
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs on postbacks as well, so the button handlers see the query value, not the value
        ' _LoadForm set on first load.
        cid = Conversion.ToInteger(Request.Params("cid"))
        If Not Page.IsPostBack Then
            'security check
            Dim requestCID = Conversion.ToInteger(Request.Params("id"))
            Dim dataCID As Integer = 0
            Using connection As New SqlConnection(Database.ConnectionString)
                connection.Open()
                Dim cmd As New SqlCommand("SELECT ContractID FROM DriverPreEmploymentMVR WHERE id=@appId", connection)
                cmd.Parameters.AddWithValue("appId", requestCID)
                ' An id with no matching application comes back as Nothing, which becomes 0 and is
                ' then passed to the access check.
                dataCID = cmd.ExecuteScalar()
            End Using
            ' Access is checked against the contract that owns the application rather than the cid
            ' parameter, and this happens before any application data is shown.
            Master.CurrentClient.VerifyContractAccess(dataCID)
            Dim userPerms = Master.CurrentClient.Permissions
            ' The permission name must match exactly; a client without it gets a 403.
            If Not userPerms.Contains("Request PreEmployment MVR") Then
                Throw New HttpException(403, "Forbidden")
            End If

            _LoadForm(requestCID)
            ' Uses cid after _LoadForm may have replaced it with the application's contract.
            Master.SetParentPage("Recruiting2.aspx?cid=" & cid)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Response.Redirect("Recruiting2.aspx?cid=" & cid)
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        ' True when anything is ticked, including the add-to-driver-list box.
        Dim optionChecked As Boolean = chkBundle.Checked Or chkBundle2.Checked Or chkBundle3.Checked Or chkBundle4.Checked Or chkBundle5.Checked Or chkBundle6.Checked Or chkSPH.Checked Or chkMVR.Checked Or chkSubstanceTest.Checked Or chkPSP.Checked Or chkCriminalBackgroundDatabase.Checked Or chkDACH.Checked Or chkAddApplicantToDriverList.Checked
        ' True when add-to-driver-list is combined with any service. For example, ticking chkMVR
        ' and chkAddApplicantToDriverList gives True, because the two kinds of choice exclude each
        ' other.
        Dim AckAddApplicant As Boolean = ((chkBundle.Checked Or chkBundle2.Checked Or chkBundle3.Checked Or chkBundle4.Checked Or chkBundle5.Checked Or chkBundle6.Checked Or chkSPH.Checked Or chkMVR.Checked Or chkSubstanceTest.Checked Or chkPSP.Checked Or chkCriminalBackgroundDatabase.Checked Or chkDACH.Checked) And chkAddApplicantToDriverList.Checked)
        ' Nothing ticked, or the forbidden mix, shows the required-selection message and saves
        ' nothing.
        If (Not optionChecked) Or (AckAddApplicant) Then
            phRequired.Visible = True
            Return
        End If
        ' Adding the applicant to the driver list requires a hire date; a blank date shows the
        ' second message and stops.
        If chkAddApplicantToDriverList.Checked Then
            If txtHireDate.Text <> "" Then
                optionChecked = True
            Else
                phRequired2.Visible = True
                Return
            End If
        End If

        Try

            Using connection As New SqlConnection(Database.ConnectionString)
                connection.Open()

                ' The order is fixed: the report needs the request id from _SaveData, and the
                ' email needs the report bytes.
                Using transaction = connection.BeginTransaction
                    'create record
                    Dim requestId = _SaveData(connection, transaction)

                    'get document for saving
                    Dim rawData = _GetReqDocument(requestId, connection, transaction)

                    'send email
                    _SendEmail(requestId, rawData, connection, transaction)
                    ' Commits only after all three steps succeed. An exception before this point
                    ' disposes the transaction uncommitted, which rolls back its work.
                    transaction.Commit()
                End Using
                ' Runs after the commit, on a driver row that _SaveData may have created; 0 means
                ' no driver was added.
                If mDriverID > 0 Then
                    Dim drv As New Driver(mDriverID)
                    drv.UpdateEncryptedData()
                End If
            End Using
        Catch ex As Exception
            Dim errLogId As Integer = Logic.Error.Log(ex)
            ' Redirect ends the response here, so the success redirect below is not reached after
            ' a failure.
            Response.Redirect("/Error.aspx?id=" & errLogId)
        End Try
        Response.Redirect("Recruiting2.aspx?cid=" & cid)
    End Sub

#Region "Form Functions"
    ''' <summary>
    ''' Fills the read-only literals from the application row. If no row matches, the literals and
    ''' cid are left unchanged.
    ''' </summary>
    Private Sub _LoadForm(appId As Integer)
        Try
            Using connection As New Data.SqlClient.SqlConnection(Database.ConnectionString)
                connection.Open()

                Dim cmd As New Data.SqlClient.SqlCommand("SELECT contractID,id,lastName,FIrstName,requesteddate FROM DriverPreEmploymentMVR WHERE id=@appId",
                                                         connection)
                cmd.Parameters.AddWithValue("appId", appId)
                Dim reader = cmd.ExecuteReader

                If reader.Read Then
                    ' _SaveData later reads this literal back with CInt as the application id, so
                    ' it must hold the numeric id.
                    litId.Text = reader("ID")
                    litName.Text = reader("LastName") & ", " & reader("FirstName")
                    litSubmitted.Text = reader("RequestedDate")
                    ' Replaces the query cid so the parent-page link points at the application's
                    ' contract.
                    cid = reader("ContractID")
                End If
                reader.Close()
            End Using
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    ''' <summary>
    ''' Redirects to the "return" parameter only when its scheme, host and port match the current
    ''' request; any other value, or none, goes to Default.aspx.
    ''' </summary>
    Private Sub _SafeReturn()
        Dim IsLocalUrl = Function(other As String)
                             Return _
                                 Uri.Compare(Request.Url, New Uri(other), UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
                         End Function

        Dim returnUrl As String = Request.Params("return")
        If Not String.IsNullOrEmpty(returnUrl) AndAlso IsLocalUrl(returnUrl) Then
            ' Redirect ends the response, so Default.aspx is reached only when the check fails.
            Response.Redirect(returnUrl)
        End If
        Response.Redirect("Default.aspx")
    End Sub

    ''' <summary>
    ''' Saves the request through SupportServicesRequest and returns its id. When the application
    ''' belongs to a contract, it also creates a driver and attaches the consent document, the
    ''' application's existing documents and the request report to that driver. It then marks the
    ''' application submitted, may add a billing entry, and leaves the new driver id in mDriverID.
    ''' </summary>
    Private Function _SaveData(connection As SqlConnection, transaction As SqlTransaction) As Integer
        ' Audit name format used for the Entered/Edited columns, for example "[Web: jsmith]".
        Dim modifiedBy = "[Web: " & Master.CurrentClient.username & "]"


        'new variables for the AutoBill
        Dim requestId = 0
        Dim contractId As Long = 0
        Dim DriverID As Long = 0
        Dim firstName As String = ""
        Dim lastName As String = ""
        ' Stays at the current time if the application row is not found.
        Dim dob As Date = Now
        Dim DLNumber As String = ""
        Dim DLState As String = ""
        Dim DLClass As String = ""
        Dim CDL As Boolean = False
        Dim RequestID2 As Long = 0

        Dim reader As SqlDataReader
        Dim request As New SupportServicesRequest()

        request.clientAccountId = Master.CurrentClient.id
        ' Application id shown by _LoadForm on first load.
        request.applicationId = CInt(litId.Text)
        request.requestorName = txtRequestorName.Text
        request.requestorTitle = txtRequestorTitle.Text
        request.requestorSignatureId = signature.SignatureId.Value
        request.optionBundle1 = chkBundle.Checked
        request.optionBundle2 = chkBundle2.Checked
        request.optionBundle3 = chkBundle3.Checked
        request.optionBundle4 = chkBundle4.Checked
        request.optionBundle5 = chkBundle5.Checked
        request.optionBundle6 = chkBundle6.Checked
        ' Always false on this page, while PreEmploymentMVR is always true.
        request.optionAppReview = False
        request.optionSPH = chkSPH.Checked
        request.optionMVR = chkMVR.Checked
        request.optionSubstanceTest = chkSubstanceTest.Checked
        request.optionPSP = chkPSP.Checked
        request.optionCriminalBackgroundDatabase = chkCriminalBackgroundDatabase.Checked
        request.optionDACH = chkDACH.Checked
        ' Add-to-driver-list is stored as the "no services" option, which matches its exclusion
        ' from every service in btnSubmit_Click.
        request.optionNoServices = chkAddApplicantToDriverList.Checked
        request.PreEmploymentMVR = True
        ' The CDL dropdown's selected value must convert with CBool.
        request.ApplicantCDL = CBool(cmbCDL.SelectedValue)
        request.ApplicantNote = txtApplicantNotes.Text
        ' A blank hire date is stored as the fixed date 9/9/9998; a filled one is parsed with
        ' CDate under the current culture.
        If txtHireDate.Text <> "" Then
            request.ApplicantHireDate = CDate(txtHireDate.Text)
        Else
            request.ApplicantHireDate = CDate("9/9/9998")
        End If
        ' Writes the request inside the caller's transaction and sets request.id.
        request.Submit(connection, transaction)
        RequestID2 = request.id
        requestId = CInt(RequestID2)
        request = Nothing

        ' Reads the application on a second connection that is outside the transaction.
        Using c2 As New Data.SqlClient.SqlConnection(Database.ConnectionString)
            c2.Open()

            Dim cmd As New Data.SqlClient.SqlCommand("SELECT * FROM DriverPreEmploymentMVR WHERE id=@appId",
                                                     c2)
            cmd.Parameters.AddWithValue("appId", litId.Text)
            reader = cmd.ExecuteReader

            ' With no matching row, contractId stays 0 and the whole driver and document block is
            ' skipped.
            If reader.Read Then
                contractId = reader("ContractID")
                firstName = reader("FirstName")
                lastName = reader("LastName")
                dob = reader("DOB")
                DLNumber = reader("DLNumber")
                DLState = reader("DLState")
                DLClass = reader("Class")
                CDL = reader("CDL")
                ' Fills the page fields that the document inserts below depend on; DocData.Length
                ' is used for the stored size.
                DocData = reader("ConsentDocData")
                DocName = reader("ConsentDocFileName")
                DocExt = reader("ConsentDocFileType")
            End If
            reader.Close()

            If contractId <> 0 Then
                ' Creates the driver from the application's name, DOB and licence details, fills
                ' the other columns with blanks or 9/9/9998, and returns the new id through SELECT
                ' @@IDENTITY.
                cmd = New SqlCommand("INSERT INTO Driver (
                            ContractID, FirstName, MiddleName, LastName, Suffix, Address1, City, State, Zip, Phone1, Email, 
                            DOB, SSN, DLNumber, DLState, DLClass, DLExpire, MCExpire, MCMVRExpire, PreEmp, HireDate, Terminated, Suspended,
                            CDL,EnteredBy, EnteredDate, EditedBy, EditedDate, PreEmploymentMVRID,DPQRequestMade,LiveMVR)
                            VALUES (@ContractID, @FirstName, '', @LastName, '', '', '', '', '','','', 
                            @DOB, '', @DLNumber, @DLState, @DLClass, '9/9/9998', '9/9/9998', '9/9/9998', 0, @HireDate, 0,0,
                            @CDL,@EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @PreEmploymentMVRID,GETDATE(),1)
                        SELECT @@IDENTITY;", connection, transaction)
                cmd.Parameters.AddWithValue("EnteredBy", modifiedBy)
                cmd.Parameters.AddWithValue("ContractID", contractId)
                cmd.Parameters.AddWithValue("FirstName", firstName)
                cmd.Parameters.AddWithValue("LastName", lastName)
                cmd.Parameters.AddWithValue("DOB", dob)
                cmd.Parameters.AddWithValue("DLNumber", DLNumber)
                cmd.Parameters.AddWithValue("DLState", DLState)
                cmd.Parameters.AddWithValue("DLClass", DLClass)
                cmd.Parameters.AddWithValue("CDL", CDL)
                cmd.Parameters.AddWithValue("PreEmploymentMVRID", litId.Text)
                If txtHireDate.Text <> "" Then
                    cmd.Parameters.AddWithValue("HireDate", txtHireDate.Text)
                Else
                    cmd.Parameters.AddWithValue("HireDate", "9/9/9998")
                End If
                DriverID = CLng(cmd.ExecuteScalar())

                Dim id As Long
                ' Reuses cmd, so EnteredBy, ContractID and PreEmploymentMVRID remain bound. SQL
                ' Server parameter names ignore case, so @ContractId here takes the ContractID
                ' value.
                cmd.CommandText = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) 
                                VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
                ' Files the consent document under category 3 and subcategory 40, linked to the
                ' new driver.
                cmd.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
                cmd.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 40
                cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = DriverID
                cmd.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = DocName
                cmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = DocExt
                cmd.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = DocData.Length
                ' The metadata row's id becomes the DocumentID of the blob stored next.
                id = CLng(cmd.ExecuteScalar)

                ' save second half of the file
                Database.IsTestDB = False
                ' The blob store uses its own connection, so these inserts are not part of the
                ' caller's transaction.
                Using dbc As New SqlConnection(Database.DocumentMannagerConnectionString("Driver"))
                Dim docCmd As New SqlCommand()
                dbc.Open()
                docCmd.Connection = dbc
                ' The same docCmd and parameters are reused below for the request PDF blob.
                docCmd.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = DocData
                docCmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = DocData.Length
                docCmd.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = id
                docCmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = DocExt
                docCmd.CommandText = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
                docCmd.ExecuteNonQuery()
                ' Copies blobs of documents still linked to the application id (ItemID equals the
                ' application id) in the two category pairs. The copy and the delete must run
                ' before the UPDATE, because both select by ItemID equal to the application id,
                ' which the UPDATE changes to the driver id.
                cmd.CommandText = "insert into OBDAVIODocumentsDriver.dbo.documents (DocumentID,DocBlob,DocSize,FileType) select DocumentID,DocBlob,DocSize,FileType from OBDAVIODocumentsOther.dbo.documents where documentid in (SELECT ID FROM DocumentsNew WHERE ((CategoryID=13 AND SubCategoryID=172) OR (CategoryID=3 AND SubCategoryID=31)) AND ItemID=@PreEmploymentMVRID)"
                cmd.ExecuteNonQuery()
                ' Removes from the source only the copied blobs in category 13 and subcategory
                ' 172.
                cmd.CommandText = "DELETE from OBDAVIODocumentsOther.dbo.documents where documentid in (SELECT ID FROM DocumentsNew WHERE CategoryID=13 AND SubCategoryID=172 AND ItemID=@PreEmploymentMVRID)"
                cmd.ExecuteNonQuery()
                ' Moves the metadata of those documents to the driver under category 3 and
                ' subcategory 31.
                cmd.CommandText = "UPDATE DocumentsNew SET CategoryID=3,SubCategoryID=31,ItemID=@ItemID,EditedDate=GETDATE(),EditedBy=@EnteredBy WHERE ((CategoryID=13 AND SubCategoryID=172) OR (CategoryID=3 AND SubCategoryID=31)) AND ItemID=@PreEmploymentMVRID"
                cmd.ExecuteNonQuery()
                ' Renders the request report within the transaction so the uncommitted request row
                ' is visible; btnSubmit_Click renders it again for the email.
                Dim rawData = _GetReqDocument(CInt(RequestID2), connection, transaction)
                Dim docId As Long
                cmd.CommandText = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) 
                                VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
                ' Same reused parameters, now describing the request PDF under subcategory 98.
                cmd.Parameters("@CategoryID").Value = 3
                cmd.Parameters("@SubCategoryId").Value = 98
                cmd.Parameters("@ItemID").Value = DriverID
                cmd.Parameters("@DocName").Value = "SupportServicesRequest.pdf"
                cmd.Parameters("@FileType").Value = "pdf"
                cmd.Parameters("@UploadNotes").Value = ""
                cmd.Parameters("@DocSize").Value = rawData.Length
                docId = CLng(cmd.ExecuteScalar)
                docCmd.Parameters("@DocBlob").Value = rawData
                docCmd.Parameters("@DocSize").Value = rawData.Length
                docCmd.Parameters("@DocumentID").Value = docId
                docCmd.Parameters("@FileType").Value = "pdf"
                docCmd.ExecuteNonQuery()
                End Using

                ' Marks the application submitted by the client's plain username, without the
                ' "[Web: ...]" wrapper.
                cmd.CommandText = "UPDATE DriverPreEmploymentMVR SET Submitted=1,SubmittedDate=GETDATE(),SubmittedBy=@SubmittedBy WHERE id=@PreEmploymentMVRID"
                cmd.Parameters.AddWithValue("SubmittedBy", Master.CurrentClient.username)
                cmd.ExecuteNonQuery()
            End If
            ' The contract's UsesDPQ flag decides, together with the bundle chosen, whether a
            ' billing entry is made.
            cmd = New SqlCommand("SELECT UsesDPQ FROM ServiceContract WHERE id=@contractId", connection, transaction)
            cmd.Parameters.AddWithValue("contractId", contractId)
            Dim usesDPQ As Boolean = Conversion.ToBoolean(cmd.ExecuteScalar())
            Dim DPQCode As Long = 0
            ' The first ticked bundle wins; for example, bundle 2 and bundle 5 both ticked gives
            ' 2.
            If chkBundle.Checked Then
                DPQCode = 1
            ElseIf chkBundle2.Checked Then
                DPQCode = 2
            ElseIf chkBundle3.Checked Then
                DPQCode = 3
            ElseIf chkBundle4.Checked Then
                DPQCode = 4
            ElseIf chkBundle5.Checked Then
                DPQCode = 5
            ElseIf chkBundle6.Checked Then
                DPQCode = 6
            End If
            ' A billing entry is added only when the contract uses DPQ and some bundle is ticked.
            If usesDPQ And DPQCode > 0 Then
                _AutoBillNewDriver(DPQCode, CInt(contractId), CInt(DriverID), lastName & ", " & firstName, connection, transaction)
            End If
            ' Hands the driver id to btnSubmit_Click, which uses it after the commit.
            If DriverID > 0 Then
                mDriverID = CInt(DriverID)
            Else
                mDriverID = 0
            End If
        End Using

        ' Request id from Submit, which the caller passes on to the report and the email.
        Return requestId
    End Function

    ''' <summary>
    ''' Records a closed customer contact with one completed task line for the new driver, all
    ''' inside the caller's transaction.
    ''' </summary>
    Private Sub _AutoBillNewDriver(Pkg As Long, cid As Integer, driverId As Integer, driverName As String, connection As SqlConnection, transaction As SqlTransaction)
        Dim taskTypeId As Integer = 0
        Dim taskTypeName = ""
        Dim modifiedBy = "[Web: " & Master.CurrentClient.username & "]"
        Dim DPQCode As String = "0"
        ' Maps package 1 to 6 to a ContactTaskType id. For example, package 3 gives "48", which is
        ' then looked up with DriverPreQual=1; any other package gives "0".
        If Pkg = 1 Then
            DPQCode = "16"
        ElseIf Pkg = 2 Then
            DPQCode = "104"
        ElseIf Pkg = 3 Then
            DPQCode = "48"
        ElseIf Pkg = 4 Then
            DPQCode = "140"
        ElseIf Pkg = 5 Then
            DPQCode = "139"
        ElseIf Pkg = 6 Then
            DPQCode = "146"
        End If
        Dim cmd As New SqlCommand("SELECT TOP 1 ID,Name FROM ContactTaskType WHERE DriverPreQual=1 AND ID=@taskTypeId", connection, transaction)
        cmd.Parameters.AddWithValue("taskTypeId", CInt(DPQCode))
        Using reader = cmd.ExecuteReader
            If reader.Read Then
                taskTypeId = reader(0)
                taskTypeName = reader(1)
            End If
        End Using
        ' If the id does not match a DriverPreQual task type, nothing is recorded and no error is
        ' raised.
        If taskTypeId = 0 Then
            Return
        End If

        ' The contact starts and ends now, has contact type 5 and employee 0, is created Closed,
        ' and returns its id through @@IDENTITY.
        cmd = New SqlCommand("INSERT INTO CustomerContact (EnteredBy,EnteredDate,ContractID,EditedBy,EditedDate,
                EmployeeID,StartTime,EndTime,TravelTime,ContactTypeID,ShortDescription,Description,
                Location,Status)
            VALUES (@modifiedBy, GETDATE(), @contractId, @modifiedBy, GETDATE(), 
                @employeeId, GETDATE(), GETDATE(), 0, 5, @ShortDesc, @itemName,
                '', 'Closed');
            SELECT @@IDENTITY;", connection, transaction)
        cmd.Parameters.AddWithValue("modifiedBy", modifiedBy)
        cmd.Parameters.AddWithValue("contractId", cid)
        cmd.Parameters.AddWithValue("employeeId", 0)
        Dim ShortDesc = "DPQ - " & driverName
        cmd.Parameters.AddWithValue("itemName", taskTypeName)
        cmd.Parameters.AddWithValue("ShortDesc", ShortDesc)
        Dim contactId = CInt(cmd.ExecuteScalar)
        ' One completed task line, quantity 1 with a NULL price, in category 'Driver' and linked
        ' to the driver id.
        cmd = New SqlCommand("INSERT INTO CustomerContactTask
            (ContactID,TaskID,Qty,Category,ItemDesc,Notes,Complete,Price,ItemID)
            VALUES (@contactId, @dpqItemId, 1, 'Driver', @fullname, '', 1, NULL, @driverId)",
connection, transaction)
        cmd.Parameters.AddWithValue("contactId", contactId)
        cmd.Parameters.AddWithValue("dpqItemId", taskTypeId)
        cmd.Parameters.AddWithValue("driverId", driverId)
        cmd.Parameters.AddWithValue("fullname", driverName)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' DocData, DocName and DocExt hold the consent document read by _SaveData and are used only
    ''' within that call; mDriverID carries the driver id to btnSubmit_Click.
    ''' </summary>
    Private DocData As Byte()
    Private DocName As String
    Private DocExt As String
    Private mDriverID As Integer = 0
    ''' <summary>
    ''' Loads the request through a table adapter bound to the caller's connection and transaction,
    ''' renders it in the report, sets the signature image and returns the rendered bytes.
    ''' </summary>
    Private Function _GetReqDocument(requestId As Integer, connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Dim ds As New dsAppSendApplication()
        Dim reader As New TransactionalAppSendApplicationTableAdapter()
        reader.SetConnection(connection, transaction)
        Using cr As New crptAppSendApplication()
            ' Reading inside the same transaction is what makes the request row written by Submit
            ' visible here before the commit.
            reader.FillByPreEmpMVR(ds.AppSendApplication, requestId)
            cr.SetDataSource(ds)

            Dim sigImage = CType(cr.ReportDefinition.ReportObjects("picSig"), CrystalDecisions.CrystalReports.Engine.PictureObject)
            Dim sigFormula = cr.DataDefinition.FormulaFields("pathSig")
            ' Takes the signature id from the first row; with no rows, Rows(0) throws and the
            ' caller's transaction is not committed.
            Dim sigId = Conversion.ToInteger(ds.AppSendApplication.Rows(0)("requestorSignatureId"))
            Reporting.SetPictureToSignature(sigImage, sigFormula, sigId, 5600)

            Dim rawData = Reporting.StreamToByteArray(cr)
            Return rawData
        End Using
    End Function

    ''' <summary>
    ''' Reads client, requestor and applicant details for the request and queues a notification
    ''' email with the report attached. The email is created in the same transaction, so it is kept
    ''' only if the submit commits.
    ''' </summary>
    Private Sub _SendEmail(requestId As Integer, rawData As Byte(), connection As SqlConnection, transaction As SqlTransaction)
        Dim cmd As New SqlCommand("SELECT SC.id AS ContractId, Cust.Name AS CustomerName, RequestorName, RequestorTitle, 
                App.id AS AppId, app.FirstName, app.LastName
            FROM web_SupportServicesRequest Req
            LEFT JOIN DriverPreEmploymentMVR App ON App.id=Req.applicationId
            LEFT JOIN web_ClientAccount ClientAcct ON ClientAcct.id=Req.ClientAccountId
            LEFT JOIN ServiceContract SC ON SC.id=App.ContractID
            LEFT JOIN Customer Cust ON Cust.id=SC.CustomerID
            WHERE Req.id=@requestId", connection, transaction)
        cmd.Parameters.AddWithValue("requestId", requestId)

        Dim contractId As Integer, customerName As String, requestorName As String, requestorTitle As String, appId As Integer, appName As String
        Using reader = cmd.ExecuteReader
            ' Assumes the request row exists; if Read returns false, the reads below throw.
            reader.Read()
            contractId = reader(0)
            customerName = reader(1)
            requestorName = reader(2)
            requestorTitle = reader(3)
            appId = reader(4)
            ' Builds the name as "First Last", unlike the "Last, First" form used elsewhere on
            ' this page.
            appName = CStr(reader(5)) & " " & CStr(reader(6))
        End Using

        ' The recipient comes from the emailStatusUpdates application setting.
        Dim email As New AutomationServer_EmailsSent With {
            .EmailTo = My.Settings.emailStatusUpdates,
            .EmailSubject = "Application Received from Client (PreEmployment MVR)",
            .EmailAttachmentName = "SupportServicesRequest.pdf",
            .EmailAttachmentData = rawData,
            .EmailAttachmentLength = rawData.Length
        }
        With email
            .EmailBody = "A support services request has been received from a client." & vbCrLf & vbCrLf &
                        "Client: " & customerName & " - " & contractId & vbCrLf &
                        "Requested by: " & requestorName & ", Title: " & requestorTitle & vbCrLf &
                        "Driver PreEmployment MVR: #" & appId & " - " & appName & vbCrLf & vbCrLf &
                        "See attachment for more details." & vbCrLf
        End With
        email.Create(connection, transaction)
    End Sub
#End Region

    ''' <summary>
    ''' Any change clears the acknowledgement box, so it must be ticked again, and the
    ''' add-to-driver-list panel is shown only while the option is ticked.
    ''' </summary>
    Protected Sub chkAddApplicantToDriverList_CheckedChanged(sender As Object, e As EventArgs) Handles chkAddApplicantToDriverList.CheckedChanged
        chkAddApplicantToDriverListAck.Checked = False
        If chkAddApplicantToDriverList.Checked Then
            phAddApplicanttoDriverList.Visible = True
        Else
            phAddApplicanttoDriverList.Visible = False
        End If
    End Sub
End Class
