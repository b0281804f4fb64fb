' Web page shown after a driver finishes a training quiz. On each load it checks the driver's
' session and keeps the training id from the query string only if that training belongs to the
' driver. On the first load it shows the topic, score and quiz status, and decides whether the
' "Back to Video" and "Next Training" buttons appear. On a pass it sends a completion email with a
' PDF certificate and files that certificate in the document tables. TrainingID is set in
' Page_Load, and the click handlers and _FillData read it, so Load must run before them.
Imports System.Data.SqlClient
Imports Logic
Imports ReportingClass.Reporting
Imports CrystalDecisions.CrystalReports.Engine


Public Class TrainingComplete
    Inherits System.Web.UI.Page

    Protected WithEvents lblTopic As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTopicID As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblQuizResult As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblQuizScore As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnBackToVideo As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnNextTraining As Global.System.Web.UI.WebControls.Button

    Public Shadows ReadOnly Property Master() As DriverPortal.SiteMaster
        Get
            Return CType(MyBase.Master, DriverPortal.SiteMaster)
        End Get
    End Property

    Property CurrentDriver As DriverAccount

    ''' <summary>
    ''' Rebuilt on every request by Page_Load rather than kept across postbacks. It is 0 when the
    ''' query has no id, and it is also set to 0 when the training belongs to another driver.
    ''' </summary>
    Dim TrainingID As Integer = 0

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim DriverID = SessionVars.DriverId(Session)
            ' A missing "id" converts from Nothing to 0. A non-numeric value throws, and the Catch
            ' below handles it.
            TrainingID = Request.Params("id")

            If DriverID > 0 Then
                Me.CurrentDriver = New DriverAccount(DriverID)
                If TrainingID <> 0 Then
                    Dim owned As New Logic.Training(TrainingID)
                    ' Ownership check: a training id from the URL that is assigned to another
                    ' driver is treated as no training at all.
                    If owned.driverID <> CurrentDriver.DriverID Then TrainingID = 0
                End If
            Else
                ' Only records the return URL if none is stored yet, so an earlier post-login
                ' target is not overwritten.
                If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then
                    SessionVars.PostLoginUrl(Session) = Request.Url.ToString()
                End If
                ' Redirect with False does not end the response, so the explicit Return keeps the
                ' rest of the load from running.
                Response.Redirect("/Login2.aspx", False)
                Return
            End If

            If Not Page.IsPostBack Then
                _FillData()
            End If


        Catch ex As Exception
            ' Any failure during load is logged, and the driver is sent to the error page with the
            ' logged id.
            Dim ErrorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & ErrorId)
        End Try
    End Sub

    Private Sub btnBacktoVideo_Click() Handles btnBackToVideo.Click
        ' CurrentDriver stays Nothing when Load redirected to login, and because that redirect
        ' does not end the request, this guard stops the click from touching the database.
        If CurrentDriver Is Nothing Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            ' Resets the training's current question to 1 before returning to the training page.
            ' When TrainingID was zeroed by the ownership check, no row matches.
            Dim cmdText As String = "UPDATE Training SET TrainingCurrentQuestion=1 WHERE ID=@TrainingID;"
            cn.Open()
            Using cmd As New SqlCommand(cmdText, cn)
                cmd.Connection = cn
                cmd.Parameters.AddWithValue("TrainingID", Me.TrainingID)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        Response.Redirect("../LMS/Training.aspx?id=" & TrainingID, False)
    End Sub

    Private Sub btnNextTraining_Click() Handles btnNextTraining.Click
        If CurrentDriver Is Nothing Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            ' Picks one pending LMS training for the same driver and contract. TrainingStatus DESC
            ' puts 'Not Started' ahead of 'Not Complete', then the earliest assigned date, then
            ' topic name. A null assigned date becomes GETDATE()<GETDATE(), which is false, so
            ' such rows are skipped.
            Dim cmdText As String = "SELECT  TOP 1 ISNULL(Training.ID,0)
                                    FROM Training LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
                                    LEFT JOIN ServiceContract ON Training.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                                    WHERE DriverID=@DriverID AND ContractID=@ContractID AND TrainingStatus IN ('Not Complete','Not Started')
                                    AND ISNULL(Training.TrainingAssignedDate,GETDATE())<GETDATE() AND ISNULL(TrainingTopic.LMS,0)=1
                                    ORDER BY TrainingStatus DESC,Training.TrainingAssignedDate,TrainingTopic.Name"
            cn.Open()
            Using cmd As New SqlCommand(cmdText, cn)
                cmd.Connection = cn
                cmd.Parameters.AddWithValue("DriverID", CurrentDriver.DriverID)
                cmd.Parameters.AddWithValue("ContractID", CurrentDriver.DriverContractID)

                ' With no matching row ExecuteScalar returns Nothing, which converts to 0, and the
                ' redirect then carries id=0.
                Dim NextTrainingID As Long = cmd.ExecuteScalar

                Response.Redirect("../LMS/Training.aspx?id=" & NextTrainingID, False)
            End Using
        End Using 'db
    End Sub

    Private Sub _FillData()
        ' Use the updated training values to show the end result
        Dim t As Logic.Training

        If (TrainingID <> 0) Then
            ' Existing training
            t = New Logic.Training(TrainingID)

        Else
            ' New training
            t = New Logic.Training

        End If

        Dim topic As New TrainingTopic(t.topicID)
        lblTopic.Text = topic.name
        lblTopicID.Text = topic.id
        ' For example, 4 correct of 5 gives "You answered 4 out of 5 questions correctly. Quiz
        ' status: Pass".
        lblQuizResult.Text = "You answered " & t.trainingQuestionCorrect & " out of " & t.trainingQuestionCount & " questions correctly. Quiz status: " & t.trainingQuizResult
        lblQuizScore.Text = t.trainingScore & "%"

        ' --- Review Quiz Score, Result, visibility of "Back to Video" button
        lblQuizScore.Font.Size = 60
        ' Only the exact text "Pass" gets gray. Every other status, including an empty one, shows
        ' the score in red.
        If t.trainingQuizResult = "Pass" Then
            lblQuizScore.ForeColor = Drawing.Color.Gray
        Else
            lblQuizScore.ForeColor = Drawing.Color.Red
        End If

        ' The button is hidden only for "Failed". Any other status, including "Pass", leaves it
        ' visible.
        If t.trainingQuizResult = "Failed" Then
            btnBackToVideo.Visible = False
        Else
            btnBackToVideo.Visible = True
        End If

        ' Runs on every first load of a passed training. Repeat sends are stopped by the document
        ' check inside SendDriverTrainingCompleteEmail.
        If t.trainingQuizResult = "Pass" Then
            '- msg=ok, it was passed, time to close
            SendDriverTrainingCompleteEmail(TrainingID, t.driverID)
        End If

        t = Nothing

        ' --- Review whether there is another training to go to
        Using cn As New SqlConnection(Database.ConnectionString)
            Dim cmdText As String = "SELECT  TOP 1 ISNULL(Training.ID,0)
                                    FROM Training LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
                                    LEFT JOIN ServiceContract ON Training.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                                    WHERE DriverID=@DriverID AND ContractID=@ContractID AND TrainingStatus IN ('Not Complete','Not Started')
                                    AND ISNULL(Training.TrainingAssignedDate,GETDATE())<GETDATE() AND ISNULL(TrainingTopic.LMS,0)=1
ORDER BY TrainingStatus DESC,Training.TrainingAssignedDate,TrainingTopic.Name
                                    "
            cn.Open()
            Using cmd As New SqlCommand(cmdText, cn)
                cmd.Connection = cn
                cmd.Parameters.AddWithValue("DriverID", CurrentDriver.DriverID)
                cmd.Parameters.AddWithValue("ContractID", CurrentDriver.DriverContractID)

                Dim NextTrainingID As Long = cmd.ExecuteScalar

                ' Same query as btnNextTraining_Click, so the button is shown only when the
                ' handler will find a training id above 0.
                If NextTrainingID > 0 Then
                    ' --- Set button visibility
                    btnNextTraining.Visible = True
                Else
                    btnNextTraining.Visible = False
                End If
            End Using
        End Using
    End Sub

#Region "Email of Training Complete - send it once Topic completed successfully"
    ''' <summary>
    ''' Returns at once if a certificate document for this training already exists. Otherwise it
    ''' builds the email from the company settings template and sends it with the certificate
    ''' attached, then stores the certificate as a driver document. The metadata row goes to
    ''' DocumentsNew and the PDF bytes go to the document manager database.
    ''' </summary>
    Private Sub SendDriverTrainingCompleteEmail(ByVal TrainingID As Long, ByVal DriverID As Long)
        Dim SetupRecord As Logic.CompanySettings = Logic.CompanySettings.LoadFresh()

        Dim EmailFromID As Integer = SetupRecord.emailDriverTrainingCompletedFromID
        Dim scName As String = Database.ConnectionString
        Dim sql As New SqlClient.SqlConnection(scName)
        Dim sqlCmd As SqlClient.SqlCommand
        Dim sqlDR As SqlClient.SqlDataReader
        Dim cnDM As SqlClient.SqlConnection = Nothing
        ' Opened before the Try, so a failed open leaves nothing for the Finally to close.
        sql.Open()
        Try
        ' A certificate row with category 8 and subcategory 69 means this training was already
        ' handled. Exit Sub still runs the Finally, which closes the connection.
        Using cmdSent As New SqlCommand("SELECT COUNT(*) FROM DocumentsNew WHERE ItemID=@TrainingID AND CategoryID=8 AND SubCategoryId=69", sql)
            cmdSent.Parameters.AddWithValue("TrainingID", TrainingID)
            If CInt(cmdSent.ExecuteScalar()) > 0 Then Exit Sub
        End Using
        Dim EmailSubject As String = SetupRecord.emailDriverTrainingCompletedSubject
        Dim EmailBody As String = SetupRecord.emailDriverTrainingCompletedBody


        sqlCmd = New SqlClient.SqlCommand
        sqlCmd.Connection = sql

        Dim ContractID As Long = 0
        Dim Customer As String = ""
        Dim DriverName As String = ""
        Dim driverEmail As String = ""
        Dim assignedByemail As String = ""
        Dim Topic As String = ""
        Dim emailTo As String = ""

        ' Filtering on both training and driver means a mismatched pair returns no row.
        sqlCmd.CommandText = "SELECT Driver.ID AS DriverID,Driver.FirstName+' '+Driver.LastName AS DriverName,ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,TrainingTopic.Name AS TrainingTopic,ISNULL(TrainingTopic.LMS,0) AS LMS,ISNULL(Driver.Email,'') AS DriverEmail,ISNULL(Training.TrainingAssignedByEmail,'') AS AssignedByEmail
        FROM Training LEFT JOIN Driver ON Training.DriverID=Driver.ID
        LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
        LEFT JOIN ServiceContract ON Training.ContractID=ServiceContract.ID
        lEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
        WHERE Training.ID=@TrainingID AND Training.DriverID=@DriverID"

        sqlCmd.Parameters.AddWithValue("DriverID", DriverID)
        sqlCmd.Parameters.AddWithValue("TrainingID", TrainingID)
        sqlDR = sqlCmd.ExecuteReader

        ' With no row every value keeps its default, so ContractID is 0, the names are empty and
        ' emailTo ends up empty.
        If sqlDR.Read Then
            ContractID = sqlDR("ContractID")
            Customer = sqlDR("CUstomerName")
            DriverName = sqlDR("DriverName")
            Topic = sqlDR("TrainingTopic")
            driverEmail = sqlDR("DriverEmail")
            assignedByemail = sqlDR("AssignedByEmail")
        End If
        sqlDR.Close()


        ' ----- configure emailTo
        emailTo = emailTo + IIf(driverEmail <> "", driverEmail & ";", "")
        ' Each present address gets a trailing ";". With both present the result is
        ' "driver;assigner;", and with neither it stays "".
        emailTo = emailTo + IIf(assignedByemail <> "", assignedByemail & ";", "")

        ' Replaces tokens such as #DRIVERNAME# with their values in both subject and body. The
        ' numeric ids are converted to text, so #CONTRACTID# becomes, for example, "12".
        For Each R In New Dictionary(Of String, String) From {
            {"CONTRACTID", ContractID},
            {"CUSTOMERNAME", Customer},
            {"DRIVERNAME", DriverName},
            {"DRIVERID", DriverID},
            {"TOPICNAME", Topic}
                                                             }
            EmailSubject = EmailSubject.Replace("#" & R.Key & "#", R.Value)
            EmailBody = EmailBody.Replace("#" & R.Key & "#", R.Value)
        Next

        ' ----- removing apostrophe so SQL statement will work
        EmailSubject = EmailSubject.Replace("'", "")
        ' Every apostrophe is removed from both subject and body, not just escaped.
        EmailBody = EmailBody.Replace("'", "")

        Dim CompanyLogoString As String = ""
        ' FOR XML PATH renders the binary ClientLogo column as base64 text, which is what the
        ' data: URI below needs.
        Dim CompanyLogoSql As String = "SELECT b64 FROM ServiceContractDriverAppData CROSS APPLY (SELECT ClientLogo AS '*' FOR XML PATH('')) T (b64) WHERE ServiceContractId = @contractId"
        Dim CompanyLogoSqlCmd As New SqlCommand(CompanyLogoSql, sql)
        CompanyLogoSqlCmd.Parameters.AddWithValue("contractId", ContractID)
        CompanyLogoString = Logic.Conversion.ToString(CompanyLogoSqlCmd.ExecuteScalar())

        ' No logo row, or an empty result, removes the #CLIENTLOGO# token from the body.
        If String.IsNullOrEmpty(CompanyLogoString) Then
            EmailBody = (Replace(EmailBody, "#CLIENTLOGO#", ""))
        Else
            EmailBody = (Replace(EmailBody, "#CLIENTLOGO#", "<img id="" ctl00_ClientLogo"" src="" data:image/png;base64," & CompanyLogoString & """ style=""height:64px;border-width:0px;"" />"))
        End If

        ' ----- PDF attachment to the emails regarding Training Complete
        Dim fileAttachName As String = "LMS_" & TrainingID & ".pdf"

        ' Only the first Company row is read and used as the report's letterhead details.
        Dim sqlCmdSetup As New SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", sql)
        Dim sqlDR2 = sqlCmdSetup.ExecuteReader
        sqlDR2.Read()
        ' The city, state and zip are joined as "City, ST zip". Trailing dashes and spaces are
        ' trimmed from the zip, so "12345-" becomes "12345".
        Dim cSetup As New ReportingClass.SetupClass(Database.ConnectionString, sqlDR2("name"), sqlDR2("address1"), CStr(sqlDR2("city")) & ", " & sqlDR2("state") & " " & CStr(sqlDR2("zip")).TrimEnd("-", " "), sqlDR2("phone"))
        sqlDR2.Close()

        ' The returned pair supplies the attachment: Item1 is used as the length and Item2 as the
        ' data.
        Dim cResults = ReportingClass.Reporting.TrainingQuizCertificateReportPrint(cSetup, 4, TrainingID, False)
        Dim queuedEmail As New Logic.AutomationServer_EmailsSent()
        queuedEmail.EmailFromId = EmailFromID
        queuedEmail.EmailTo = emailTo
        queuedEmail.EmailSubject = EmailSubject
        queuedEmail.KeepSubject = True

        queuedEmail.EmailBody = EmailBody
        queuedEmail.isHTML = SetupRecord.emailDriverTrainingCompletedisHTML
        queuedEmail.EmailAttachmentName = fileAttachName
        queuedEmail.EmailAttachmentData = cResults.Item2
        queuedEmail.EmailAttachmentLength = cResults.Item1
        ' Create is given the same open connection used for the lookups above.
        queuedEmail.Create(sql)

        ' --- Add this PDF as attachment to drivers documents
        CompanyLogoSql = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        ' SELECT scope_identity() returns the new document id, so ExecuteScalar below yields it.
        ' The row is written already marked as reviewed, with the driver's email as entered,
        ' edited and reviewed by.
        CompanyLogoSql = CompanyLogoSql & " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"

        ' sqlCmd still carries the DriverID and TrainingID parameters from the earlier select, and
        ' the insert adds its own alongside them.
        sqlCmd.CommandText = CompanyLogoSql

        ' --- Put report data in SqlBytes
        Dim rTrainingCertificate = ReportingClass.Reporting.TrainingQuizCertificateReportPrint(cSetup, 2, TrainingID, False)
        Dim byteArray As Byte() = ReportingClass.Reporting.StreamToByteArray(rTrainingCertificate)

        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = ContractID
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 8
        ' These category values match the check at the top of the method, so this insert is what
        ' stops later sends for the same training.
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 69 ' LMS Quiz Certificate in Document table
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = TrainingID
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@DocName", SqlDbType.VarChar)).Value = fileAttachName
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = driverEmail
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = byteArray.Length
        ' This id links the blob row written to the document manager database.
        Dim NewDocID As Long = sqlCmd.ExecuteScalar

        ' --- This is a new connection just to Document Mannager DB:
        cnDM = New SqlClient.SqlConnection(Database.DocumentMannagerConnectionString("Training"))
        cnDM.Open()
        Dim sqlCmdDM As New SqlCommand
        sqlCmdDM.Connection = cnDM

        sqlCmdDM.Parameters.Add(New SqlClient.SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = byteArray
        sqlCmdDM.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = byteArray.Length
        sqlCmdDM.Parameters.Add(New SqlClient.SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = NewDocID
        sqlCmdDM.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        sqlCmdDM.CommandText = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
        sqlCmdDM.ExecuteNonQuery()

        Finally
        sql.Close()
        ' cnDM is still Nothing when the method exits before the document manager step, so its
        ' close is skipped.
        If cnDM IsNot Nothing Then cnDM.Close()
        End Try
    End Sub
#End Region

End Class
