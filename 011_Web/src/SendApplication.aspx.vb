' Lets a signed-in client ask for support services on one driver application. On first load it
' looks up the application's contract, checks contract access and the view permission, and fills
' the form from the application summary. On submit it needs at least one service ticked. It then
' runs one transaction that marks the application in review, saves the request, renders a PDF of
' it into the application's documents, and queues a notification email with that PDF attached. cid
' carries the contract id into the redirect back to the recruiting page.
Imports System.Data.SqlClient
Imports ReportingClass
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Logic

Public Class SendApplication
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Untyped and starting at 0. It is not kept across postbacks, so on submit it stays 0 until
    ''' _SaveData sets it.
    ''' </summary>
    Public Property cid = 0

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            Dim appId As Integer = Conversion.ToInteger(Request.Params("id"))
            Dim clientId As Integer = 0
            ' get client id for contract access verification
            Using cnApp As New SqlConnection(Database.ConnectionString)
                cnApp.Open()
                ' If no application row matches, ExecuteScalar returns Nothing, which VB turns
                ' into 0 when it is assigned to the Integer clientId.
                Dim apCheckClient As New SqlCommand("SELECT ClientId FROM web_DriverApplication WHERE id=@appId", cnApp)
                apCheckClient.Parameters.AddWithValue("appId", appId)
                ' at this point clientId is nothing. if we call VerifyContractAccess now, it will auto-disconnect the user.
                clientId = apCheckClient.ExecuteScalar()
            End Using
            ' contract verification
            Master.CurrentClient.VerifyContractAccess(clientId)
            ' verify view page permissions
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            ' The permission check runs only after the contract check, so a request for another
            ' contract's application is handled by VerifyContractAccess first.
            If permissions.Contains("View Applications Page") = False Then
                Throw New HttpException(403, "Forbidden")
            End If

            ' get if the appId belongs to a contract that uses dpq's
            ' as of May 2025 this page is useless if it doesn't use the DPQ, as the data used to reevaluate
            ' the application for changes are fields included in the DPQ.
            Dim usesDpq As Boolean = False
            Using cnApp As New SqlConnection(Database.ConnectionString)
                cnApp.Open()
                ' The LEFT JOIN keeps the application row even when no contract matches, and
                ' UsesDPQ then comes back null.
                Dim cmdIsDpq As New SqlCommand("SELECT UsesDPQ 
                    FROM web_DriverApplication app LEFT JOIN ServiceContract c ON c.id=app.clientId 
                    WHERE app.id=@appId", cnApp)
                cmdIsDpq.Parameters.AddWithValue("appId", appId)
                usesDpq = Conversion.ToBoolean(cmdIsDpq.ExecuteScalar())
            End Using

            ' _LoadForm must run before SetParentPage because it sets cid, which the parent link
            ' uses.
            _LoadForm(appId)
            Master.SetParentPage("Recruiting.aspx?cid=" & cid)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _SafeReturn()
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        ' At least one service box must be ticked. Otherwise the required message is shown and
        ' nothing is written to the database.
        Dim hasAtLeastOneService As Boolean = 
            chkBundle.Checked Or 
            chkAppReview.Checked Or 
            chkSPH.Checked Or 
            chkMVR.Checked Or 
            chkSubstanceTest.Checked Or 
            chkPSP.Checked Or 
            chkCriminalBackgroundDatabase.Checked
        If Not hasAtLeastOneService Then
            'show required error
            phRequired.Visible = True
            Return
        End If
        Try
            ' All three steps share one connection and transaction. If any of them throws, the
            ' transaction is disposed without Commit and rolls back, so no partial request, PDF or
            ' email row is left behind.
            Using connection As New SqlConnection(Database.ConnectionString)
                connection.Open()
                Using transaction As SqlTransaction = connection.BeginTransaction
                    ' The new request id from _SaveData drives both the report query and the email
                    ' detail query.
                    Dim savedId As Integer = _SaveData(connection, transaction)
                    Dim savedDoc As Byte() = _SaveDocument(savedId, connection, transaction)
                    _SendEmail(savedId, savedDoc, connection, transaction)
                    transaction.Commit()
                End Using
            End Using
        Catch ex As Exception
            ' The error is logged and the user is sent to the error page with the log id.
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
        ' cid here comes from _SaveData, read from the application's contract during the save.
        Response.Redirect("Recruiting.aspx?cid=" & cid)
    End Sub

    Private Sub _LoadForm(appId As Integer)
        Try
            Dim thisClient As ClientAccount = Master.CurrentClient
            txtRequestorName.Text = thisClient.nameFull
            ' Load the Application object and assign all insertable fields to the form
            Dim app As New Logic.DriverApplicationSummary(appId)
            ' litId keeps the application id on the page; _SaveData and _SaveDocument read it back
            ' on submit.
            litId.Text = app.id
            litSubmitted.Text = app.dateSubmitted.Value
            litName.Text = app.applicantName
            ' Sets cid on first load so the parent page link points at this application's
            ' contract.
            cid = app.contractId
            app = Nothing
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub _SafeReturn()
        Dim _IsThisSite As New Func(Of String, Boolean)(
            Function(other As String) Uri.Compare(Request.Url, New Uri(other), UriComponents.SchemeAndServer, UriFormat.SafeUnescaped, StringComparison.Ordinal) = 0
        )
        Dim retUrl As String = Request.Params("return")
        If Not String.IsNullOrEmpty(retUrl) Then
            If _IsThisSite(retUrl) Then
                ' Response.Redirect ends the response here, so the fallback redirect below runs
                ' only when the return URL is empty or points to another site.
                Response.Redirect(retUrl)
            End If
        End If
        Response.Redirect("Default.aspx")
    End Sub

    Private Function _SaveData(connection As SqlConnection, transaction As SqlTransaction) As Integer
        ' Audit tag passed to Update. A username of abc gives "[Web: abc]".
        Dim who As String = "[Web: " & Master.CurrentClient.username & "]"

        ' first, update the main application status
        Dim app As New Logic.DriverApplicationSummary(CInt(litId.Text))
        ' The status change is saved on the shared transaction, so it rolls back together with the
        ' request if a later step fails.
        app.status = "in review"
        app.Update(who, connection, transaction, True, False)
        cid = app.contractId
        app = Nothing

        Dim req As New Logic.SupportServicesRequest()
        req.clientAccountId = Master.CurrentClient.id
        ' The application id is taken from the literal's text, which was set in _LoadForm.
        req.applicationId = litId.Text
        req.requestorName = txtRequestorName.Text
        req.requestorTitle = txtRequestorTitle.Text
        ' The signature id comes from the signature control and is later read back from the saved
        ' request to draw the signature on the PDF.
        req.requestorSignatureId = signature.SignatureId.Value

        req.optionBundle1 = chkBundle.Checked
        req.optionAppReview = chkAppReview.Checked
        req.optionSPH = chkSPH.Checked
        req.optionMVR = chkMVR.Checked
        req.optionSubstanceTest = chkSubstanceTest.Checked
        req.optionPSP = chkPSP.Checked
        req.optionCriminalBackgroundDatabase = chkCriminalBackgroundDatabase.Checked

        ' submit request and return new id of said request
        req.Submit(connection, transaction)
        ' Submit is called first so that req.id holds the id of the newly saved request.
        Return req.id
    End Function
    Private Function _SaveDocument(requestId As Integer, connection As SqlConnection, transaction As SqlTransaction) As Byte()
        Dim dsData As New ReportingClass.dsAppSendApplication()
        Dim adData As New ReportingClass.TransactionalAppSendApplicationTableAdapter()
        ' The adapter is bound to the open transaction so it can read the request row that is not
        ' committed yet.
        adData.SetConnection(connection, transaction)

        Using report As New ReportingClass.crptAppSendApplication()
            adData.Fill(dsData.AppSendApplication, CLng(requestId))
            report.SetDataSource(dsData)
            Dim picSig As PictureObject = DirectCast(report.ReportDefinition.ReportObjects("picSig"), PictureObject)
            Dim pathSig As FormulaFieldDefinition = report.DataDefinition.FormulaFields("pathSig")
            ' Rows(0) takes the first row filled for this request id; the signature picture
            ' depends on it.
            Dim signatureId As Integer = Conversion.ToInteger(dsData.AppSendApplication.Rows(0)("requestorSignatureId"))
            ReportingClass.Reporting.SetPictureToSignature(picSig, pathSig, signatureId, 5600)
            ' The rendered bytes are both stored in the table below and returned as the email
            ' attachment.
            Dim reportData As Byte() = ReportingClass.Reporting.StreamToByteArray(report)

            Dim docSql As String = "
                INSERT INTO web_DriverApplicationPdf (appId, pageTitle, pageFileName, pdfData, pdfDataSize)
                VALUES (@appId, @pageTitle, @pageFileName, @pdfData, @pdfDataSize);"
            Dim docCmd As New SqlCommand(docSql, connection, transaction)
            docCmd.Parameters.AddWithValue("appId", litId.Text)
            docCmd.Parameters.AddWithValue("pageTitle", "Support Services Request")
            docCmd.Parameters.AddWithValue("pageFileName", "client/sendapplication.aspx")
            docCmd.Parameters.AddWithValue("pdfData", reportData)
            ' The stored size is the byte count of the rendered report.
            docCmd.Parameters.AddWithValue("pdfDataSize", reportData.Length)
            docCmd.ExecuteNonQuery()

            Return reportData
        End Using
    End Function
    Private Sub _SendEmail(requestId As Integer, rawData As Byte(), connection As SqlConnection, transaction As SqlTransaction)
        ' The joins go from request to application, contract and customer, and run on the same
        ' transaction so the new request row is visible.
        Dim supportServicesReqDetailCmd As New SqlCommand("SELECT SC.id AS ContractId, Cust.Name AS CustomerName, RequestorName, RequestorTitle, 
                App.id AS AppId, app.ApplicantNameFirst, app.ApplicantNameMiddle, app.ApplicantNameLast, app.ApplicantNameSuffix
            FROM web_SupportServicesRequest Req
            LEFT JOIN web_DriverApplication App ON App.id=Req.applicationId
            LEFT JOIN web_ClientAccount ClientAcct ON ClientAcct.id=Req.ClientAccountId
            LEFT JOIN ServiceContract SC ON SC.id=App.ClientId
            LEFT JOIN Customer Cust ON Cust.id=SC.CustomerID
            WHERE Req.id=@requestId", connection, transaction)
        supportServicesReqDetailCmd.Parameters.AddWithValue("requestId", requestId)
        Dim contractId, applicationId As Integer
        Dim customerName, driverName, requestorName, requestorTitle As String
        Using supportServicesReqDetailReader As SqlDataReader = supportServicesReqDetailCmd.ExecuteReader()
            ' Only the first row is read; Read's result is not checked before the columns are
            ' taken.
            supportServicesReqDetailReader.Read()
            ' assign variables needed for email
            contractId = supportServicesReqDetailReader.Item(0)
            customerName = supportServicesReqDetailReader.Item(1)
            ' requestor data
            requestorName = supportServicesReqDetailReader.Item(2)
            requestorTitle = supportServicesReqDetailReader.Item(3)
            ' driver data
            applicationId = supportServicesReqDetailReader.Item(4)
            ' The four name parts are joined with single spaces, so first "A", middle "B", last
            ' "C" and an empty suffix give "A B C " with a trailing space.
            driverName = supportServicesReqDetailReader.Item(5) & " " & supportServicesReqDetailReader.Item(6) & " " & supportServicesReqDetailReader.Item(7) & " " & supportServicesReqDetailReader.Item(8)
        End Using
        Dim e As New Logic.AutomationServer_EmailsSent()
        ' The recipient address comes from application settings, not from the client.
        e.EmailTo = My.Settings.emailStatusUpdates
        e.EmailSubject = "Application Received from Client"
        e.EmailAttachmentName = "SupportServicesRequest.pdf"
        e.EmailAttachmentData = rawData
        e.EmailAttachmentLength = rawData.Length
        e.EmailBody = "A support services request has been received from a client.

Client: " & customerName & " - " & contractId & "
Requested by: " & requestorName & ", Title: " & requestorTitle & "
Driver Applicant: #" & applicationId & " - " & driverName & "

See attachment for more details.
"
        ' The email record is created inside the transaction, so it persists only if Commit is
        ' reached.
        e.Create(connection, transaction)
    End Sub
End Class
