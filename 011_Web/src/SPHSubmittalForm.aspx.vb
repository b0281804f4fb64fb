' Code-behind for a web form on which a previous employer answers a driver safety-history inquiry
' for one driver employment history record, chosen by the "did" and "pid" query values. Page_Load
' reads both IDs on every request and, on the first request only, fills the read-only fields
' through _LoadForm, which also sets Complete when a response is already on file. btnSave_Click
' marks the record as answered, logs the submission and, if any answer needs review, calls
' SendEmail. SendEmail builds the response report and queues it as an email attachment. Every path
' ends by redirecting to the completion page or the error page.
Imports System.Data.SqlClient
Imports Logic
Imports ReportingClass

Partial Public Class SPHSubmittalForm
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Driver ID from the "did" query value, re-read on each request, postbacks included, so the
    ''' save handler sees it too.
    ''' </summary>
    Public Property driverId As Long
    ''' <summary>
    ''' ID of the DriverEmploymentHistory row being answered, taken from the "pid" query value; the
    ''' queries match it against both this ID and the driver ID.
    ''' </summary>
    Public Property prevEmpID As Long
    ''' <summary>
    ''' Set only by _LoadForm, so it stays False on postbacks; True means this record already has a
    ''' response.
    ''' </summary>
    Public Property Complete As Boolean = False
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            driverId = Conversion.ToInteger(Request.Params("did"))
            prevEmpID = Conversion.ToInteger(Request.Params("pid"))
            If Not Page.IsPostBack Then
                ' Both IDs must be positive; a missing or zero value on first load sends the user
                ' to the generic error page.
                If driverId > 0 And prevEmpID > 0 Then
                    _LoadForm()
                Else
                    Response.Redirect("/Error.aspx")
                End If
            End If
        Catch tx As System.Threading.ThreadAbortException
            ' Response.Redirect ends the request by raising ThreadAbortException; rethrowing it
            ' keeps normal redirects out of the error log below.
            Throw
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
        ' Runs outside the Try, after loading, so an already answered record is sent straight to
        ' the completion page instead of showing the form again.
        If Complete Then
            Response.Redirect("SPHSubmittalComplete.aspx?pid=" & prevEmpID)
        End If
    End Sub

    ''' <summary>
    ''' Fills the display fields from the employment record, or flags it complete; if no row matches
    ''' both IDs, nothing is set and the form shows empty fields.
    ''' </summary>
    Private Sub _LoadForm()
        Dim SQL As String = "
            SELECT 
			Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName,'') + ' ' + ISNULL(driver.Suffix,'') AS DriverName,
			Driver.SSN,
			DriverEmploymentHistory.EmployedFrom,
			DriverEmploymentHistory.EmployedTo
            ,ISNULL(DriverEmploymentHistory.ResultReceived,0) AS ResultReceived

            FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID
            WHERE DriverEmploymentHistory.DriverID=@DriverId AND DriverEmploymentHistory.ID=@ID"
        Using CN As New SqlConnection(Database.ConnectionString)
            CN.Open()
            Dim CM As New SqlCommand(SQL, CN)
            CM.Parameters.AddWithValue("DriverId", driverId)
            CM.Parameters.AddWithValue("ID", prevEmpID)
            Dim DR As SqlDataReader = CM.ExecuteReader()
            If DR.Read Then
                ' ResultReceived is wrapped in ISNULL in the query, so a NULL counts as not yet
                ' answered.
                If DR("ResultReceived") = False Then
                    txtName.Text = Conversion.ToString(DR("DriverName"))
                    ' Only the last four SSN characters are shown, e.g. "123456789" becomes
                    ' "XXX-XX-6789"; Right returns the whole string if it is shorter than four.
                    txtSSN.Text = "XXX-XX-" & Right(Conversion.ToString(DR("SSN")), 4)
                    txtEmploymentDates.Text = Conversion.ToString(DR("EmployedFrom")) & " - " & Conversion.ToString(DR("EmployedTo"))
                    Complete = False
                Else
                    Complete = True
                End If
            End If
        End Using
    End Sub

    Private Sub _SaveForm()

    End Sub

    ''' <summary>
    ''' Page_Load has already re-read driverId and prevEmpID from the query string before this
    ''' handler runs.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' The ResultReceived guard lets the UPDATE change the row only once; the log INSERT in
            ' the same batch still runs on every submit, recording name, title and client IP.
            Dim SQL As String = "UPDATE DriverEmploymentHistory SET 
                        ResultReceived=1, ResultReceivedDate=GETDATE(), ResultReceivedMethod=@ResultReceivedMethod, ResultDateCorrect=@ResultDateCorrect, ResultDateComment=@ResultDateComment, 
                        ResultDriverCommercialVehicle=@ResultDriverCommercialVehicle, ResultWasSafe=@ResultWasSafe, ResultAccidents=@ResultAccidents, ResultReasonLeaving=@ResultReasonLeaving, ResultPositiveControlledSubstance=@ResultPositiveControlledSubstance, 
                        ResultAlcohol=@ResultAlcohol, ResultRefusedTest=@ResultRefusedTest, ResultRehab=@ResultRehab, ResultViolatePolicy=@ResultViolatePolicy, ResultComments=@ResultComments, ResultName=@ResultName, ResultTitle=@ResultTitle
                        WHERE ID=@ID AND DriverID=@DriverId AND ISNULL(ResultReceived,0)=0;INSERT INTO DriverEmploymentHistoryWebLinkLog (DriverEmploymentHistoryID,SubmitDate,SubmitBy,SubmitTitle,SubmitIP) VALUES (@ID,GETDATE(),@ResultName,@ResultTitle,@IP);"
            Using CN As New SqlConnection(Database.ConnectionString)
                CN.Open()
                Dim CM As New SqlCommand(SQL, CN)
                With CM.Parameters
                    .AddWithValue("ID", prevEmpID)
                    .AddWithValue("DriverId", driverId)
                    .AddWithValue("ResultReceivedMethod", "Email")
                    ' Check boxes are stored as the text "Yes" or "No", not as bits.
                    .AddWithValue("ResultDateCorrect", IIf(yn1.Checked, "Yes", "No"))
                    .AddWithValue("ResultDateComment", txtEmploymentDatesCorrected.Text)
                    .AddWithValue("ResultDriverCommercialVehicle", IIf(yn2.Checked, "Yes", "No"))
                    .AddWithValue("ResultWasSafe", IIf(yn3.Checked, "Yes", "No"))
                    .AddWithValue("ResultAccidents", IIf(yn4.Checked, "Yes", "No"))
                    .AddWithValue("ResultReasonLeaving", ddlReasonLeft.SelectedValue)

                    .AddWithValue("ResultPositiveControlledSubstance", IIf(yn6.Checked, "Yes", "No"))
                    .AddWithValue("ResultAlcohol", IIf(yn7.Checked, "Yes", "No"))
                    .AddWithValue("ResultRefusedTest", IIf(yn8.Checked, "Yes", "No"))
                    .AddWithValue("ResultRehab", ddl9.SelectedValue)
                    .AddWithValue("ResultViolatePolicy", IIf(yn10.Checked, "Yes", "No"))
                    .AddWithValue("ResultComments", txtComments.Text)
                    .AddWithValue("ResultName", txtByName.Text)
                    .AddWithValue("ResultTitle", txtByTitle.Text)
                    .AddWithValue("IP", Request.UserHostAddress)
                End With
                CM.ExecuteNonQuery()
                ' Review email goes out when dates are marked incorrect, the driver is not marked
                ' safe, any of accidents, controlled substance, alcohol, refused test or policy
                ' violation is checked, or comments are entered; the commercial vehicle box and
                ' both drop-downs do not count. E.g. only yn1 and yn3 checked with empty comments
                ' sends nothing.
                If Not yn1.Checked Or Not yn3.Checked Or yn4.Checked Or yn6.Checked Or yn7.Checked Or yn8.Checked Or yn10.Checked Or txtComments.Text <> "" Then
                    SendEmail()
                End If
                ' Reached whether or not an email was sent; the redirect's ThreadAbortException
                ' passes through the Using and is rethrown below.
                Response.Redirect("SPHSubmittalComplete.aspx?pid=" & prevEmpID)


            End Using
        Catch tx As System.Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the response report by email, stopping quietly without sending when no sender address
    ''' is configured or the employment record has no SSN.
    ''' </summary>
    Private Sub SendEmail()
        Using CN As New SqlConnection(Database.ConnectionString)
        Dim CM As New SqlCommand
        Dim DR As SqlDataReader

        ' The first message always goes to this fixed recipient; the contract's own address, if
        ' any, gets a second copy.
        Dim sEmailTo As String = "support@provider.example"   'Default
        Dim EmailToOne As String = "", EmailToOneName As String = ""
        Dim EmailFrom As String, EmailSubject As String, EmailBody As String
        Dim CMF As New SqlCommand("SELECT e.Address,c.emailSPHResponseReviewSubject,emailSPHResponseReviewBody
            FROM Company c LEFT JOIN CompanyEmails e ON e.id=c.emailSPHResponseReviewFromId", CN)
        CN.Open()
        Using DRF As SqlDataReader = CMF.ExecuteReader
            ' Sender address, subject and body come from the Company row and its linked
            ' CompanyEmails entry; a NULL or empty address ends the method.
            If DRF.Read AndAlso Not IsDBNull(DRF(0)) AndAlso Not String.IsNullOrEmpty(DRF(0)) Then
                EmailFrom = DRF(0)
                EmailSubject = DRF(1)
                EmailBody = DRF(2)
            Else
                Return
            End If
        End Using
        Dim DriverName As String = ""
        Dim CompanyName As String = ""
        Dim ProspectName As String = ""
        Dim currentDate As Date = Now.Date
        Dim webSphSignatureId As Long = 0

        Dim CMP As New SqlCommand("SELECT 
			Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(driver.MiddleName,'') + ' ' + ISNULL(driver.Suffix,'') AS DriverName,
			Driver.SSN,
			DriverEmploymentHistory.EmployedFrom,
			DriverEmploymentHistory.EmployedTo,
			DriverEmploymentHistory.CompanyName,DriverEmploymentHistory.Address,DriverEmploymentHistory.City,DriverEmploymentHistory.State,DriverEmploymentHistory.zip,DriverEmploymentHistory.Phone,DriverEmploymentHistory.fax
			,web_DriverApplication.CheckDrivingRecordSignatureId,web_DriverApplication.dateSubmitted
			,ISNULL(Customer.Name,'') AS ProsName
            ,ISNULL(DriverEmploymentHistory.webAppSafetyHistoryReleaseSignatureID,0) AS webAppSafetyHistoryReleaseSignatureID
            ,ISNULL(ServiceContract.emailSPHResponsesEmail,'') AS emailSPHResponsesEmail, ISNULL(ServiceContract.emailSPHResponsesName,'') AS emailSPHResponsesName
            FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
			LEFT JOIN web_DriverApplication ON Driver.WebAppId=web_DriverApplication.ID LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
            WHERE DriverEmploymentHistory.ID=@ID", CN)
        CMP.Parameters.AddWithValue("ID", prevEmpID)
        Using DRP As SqlDataReader = CMP.ExecuteReader
            ' Column 1 is SSN, so a record without an SSN, or a missing record, sends no email.
            If DRP.Read AndAlso Not IsDBNull(DRP(1)) Then
                DriverName = CStr(DRP("DriverName"))
                CompanyName = CStr(DRP("CompanyName"))
                ProspectName = CStr(DRP("ProsName"))
                webSphSignatureId = CLng(DRP("webAppSafetyHistoryReleaseSignatureID"))
                EmailToOne = CStr(DRP("emailSPHResponsesEmail"))
                EmailToOneName = CStr(DRP("emailSPHResponsesName"))
            Else
                Return
            End If
        End Using

        Dim emailBodyText As String = EmailBody
        ' Subject gets the driver name appended, e.g. "Review - Smith, John  " with the spaces
        ' left by empty middle name and suffix.
        EmailSubject = EmailSubject & " - " & DriverName

        'Build and save the report to the database
        Dim CMC As New SqlClient.SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", CN)
        Dim DRC As SqlClient.SqlDataReader = CMC.ExecuteReader()
        DRC.Read()
        ' Header values come from the first Company row; TrimEnd strips trailing dashes and spaces
        ' from the zip, so "12345-" becomes "12345".
        Dim i3CrystalReportClass As New SetupClass(Database.ConnectionString, CStr(DRC("name")), CStr(DRC("address1")), CStr(CStr(DRC("city")) & ", " & DRC("state") & " " & CStr(DRC("zip")).TrimEnd({"-"c, " "c})), CStr(DRC("phone")))
        DRC.Close()
        ' The returned pair gives the report length in Item1 and its bytes in Item2; the same pair
        ' is attached to both messages.
        Dim bytes = Reporting.SPHResponseReportSave(i3CrystalReportClass, prevEmpID, webSphSignatureId, False)

        Dim CrystalReportsEmail As New AutomationServer_EmailsSent()

        CrystalReportsEmail.EmailTo = sEmailTo
        CrystalReportsEmail.EmailSubject = EmailSubject
        CrystalReportsEmail.EmailFrom = EmailFrom
        ' The sender address is also used as the display name.
        CrystalReportsEmail.EmailFromName = EmailFrom

        CrystalReportsEmail.EmailBody = emailBodyText
        CrystalReportsEmail.KeepSubject = True
        CrystalReportsEmail.EmailAttachmentName = "SPHResponse.pdf"
        CrystalReportsEmail.EmailAttachmentData = bytes.Item2
        CrystalReportsEmail.EmailAttachmentLength = bytes.Item1
        CrystalReportsEmail.Create(CN)   'Sends the email

        ' Empty when the contract has no responses email, since the query maps NULL to ''.
        If EmailToOne <> "" Then
            ' A new object is built for the second message instead of reusing the first one.
            CrystalReportsEmail = New AutomationServer_EmailsSent()
            CrystalReportsEmail.EmailTo = EmailToOne
            CrystalReportsEmail.EmailSubject = EmailSubject
            CrystalReportsEmail.EmailFrom = EmailFrom
            CrystalReportsEmail.EmailFromName = EmailFrom
            CrystalReportsEmail.EmailBody = emailBodyText
            CrystalReportsEmail.KeepSubject = True
            CrystalReportsEmail.EmailAttachmentName = "SPHResponse.pdf"
            CrystalReportsEmail.EmailAttachmentData = bytes.Item2
            CrystalReportsEmail.EmailAttachmentLength = bytes.Item1
            CrystalReportsEmail.Create(CN)   'Sends the email
        End If
        End Using
    End Sub
End Class
