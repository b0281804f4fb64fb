' Lets a client user assign a training topic to a driver under one service contract and, for
' topics marked as LMS, queue an assignment email to the driver. Page_Load reads the tid and cid
' query values, checks contract access and the "View Training Page" permission, and on first load
' fills the driver and topic lists. On save, _GetData copies the selections into a new
' Logic.Training with fixed defaults, the training is saved, and SendDriverTrainingEmail fills a
' company-settings template and records it through Logic.AutomationServer_EmailsSent on its own
' connection. Any non-abort exception is logged and the user is sent to the error page with the
' log id.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Security.AntiXss
Imports System.Web.UI.WebControls
Imports Logic
Imports System.IO
Imports System.Drawing
Imports Web.ClientMaster
Public Class AddTrainingLMS
    Inherits System.Web.UI.Page

    Protected WithEvents ddlDriver As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlTopic As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents chkExpires As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents txtExpires As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnCancel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnSave As Global.System.Web.UI.WebControls.Button

    Public Shadows ReadOnly Property Master As Web.ClientMaster
        Get
            Return DirectCast(MyBase.Master, Web.ClientMaster)
        End Get
    End Property
    ''' <summary>
    ''' Neither value is kept in view state; Page_Load re-reads both from the query string on every
    ''' request, and it runs before the button handlers that use contractId.
    ''' </summary>
    Public Property contractId As Integer
    Public Property topicid As Integer = 0

    Protected Sub Page_Load() Handles Me.Load
        Try

            ' -- Verify user has access to the requested contractId.
            Me.topicid = Logic.Conversion.ToInteger(Me.Request.Params("tid"))
            Me.contractId = Logic.Conversion.ToInteger(Me.Request.Params("cid"))
            ' The access check runs on postbacks too, before the permission test and before any
            ' list is filled.
            Me.Master.CurrentClient.VerifyContractAccess(Me.contractId)
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            ' List.Contains compares the permission text exactly, case included.
            If Not permissions.Contains("View Training Page") Then
                Throw New HttpException(403, "Forbidden")
            End If


            If Not Page.IsPostBack Then
                Master.SetParentPage("Training2.aspx?cid=" & Me.contractId)
                ' -- Initialize content.
                _FillUI()
                ' -- Populate UI with data.
                _FillData()
                ' A topic is preselected only for a positive tid, after _FillUI has built the
                ' topic list.
                If (Me.topicid > 0) Then ddlTopic.SelectedValue = Me.topicid
            End If
        Catch ex As Threading.ThreadAbortException
            ' Response.Redirect ends the request by aborting the thread, so this exception is
            ' rethrown rather than logged as an error.
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        ' -- Return to list page.
        Response.Redirect("Training2.aspx?cid=" & Me.contractId)
    End Sub
    Private Sub btnSave_Click() Handles btnSave.Click
        ' -- Since this form has validated fields, verify they are
        ' -- valid and return if they are not.
        If Not Page.IsValid Then Return

        Try

            ' -- Create new object.
            Dim training As New Logic.Training
            ' contractId holds the cid value Page_Load read on this postback.
            training.contractID = Me.contractId
            _GetData(training)

            ' -- Save updates.
            training.Save(Me.Master.CurrentClient.nameFirst & " " & Me.Master.CurrentClient.nameLast,
                          Me.Master.CurrentClient.email)

            ' training.id and training.driverID are read after Save, so the email lookup depends
            ' on the values the saved object holds. A driver with an empty email gets no message.
            Dim d As New Driver(training.driverID)
            If d.email <> "" Then
                SendDriverTrainingEmail(d.email, training.id, d.id)
            End If
            ' -- Return to list page.
            Response.Redirect("Training2.aspx?cid=" & Me.contractId)


        Catch ex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub
    Private Sub SendDriverTrainingEmail(EmailTo As String, TrainingID As Long, DriverID As Long)

        '-- send email
        Dim cs As Logic.CompanySettings
        cs = Logic.CompanySettings.LoadFresh()

        ' The sender id, subject, body, and HTML flag for the message all come from the freshly
        ' loaded company settings.
        Dim EmailFromId As Integer = cs.emailDriverTrainingAssignedFromID
        Using cn As New Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
        cn.Open()

        Dim EmailSubject As String = cs.emailDriverTrainingAssignedSubject
        Dim EmailBody As String = cs.emailDriverTrainingAssignedBody

        Dim rdr As SqlClient.SqlDataReader
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        cmd.Connection = cn
        Dim ContractID As Long = 0
        Dim CustomerName As String = ""
        Dim DriverName As String = ""
        Dim TopicName As String = ""
        Dim LMS As Boolean = False

        ' The LEFT JOINs keep the training row even when its topic, contract, or customer is
        ' absent, and ISNULL turns a missing LMS flag into false. If no row matches both ids,
        ' every value keeps its default and LMS stays false, so nothing is sent.
        cmd.CommandText = "SELECT Driver.ID AS DriverID,Driver.FirstName+' '+Driver.LastName AS DriverName,ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,TrainingTopic.Name AS TrainingTopic,ISNULL(TrainingTopic.LMS,0) AS LMS
FROM Training LEFT JOIN Driver ON Training.DriverID=Driver.ID
LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
LEFT JOIN ServiceContract ON Training.ContractID=ServiceContract.ID
lEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
WHERE Training.ID=@TrainingID AND Training.DriverID=@DriverID"
        cmd.Parameters.AddWithValue("DriverID", DriverID)
        cmd.Parameters.AddWithValue("TrainingID", TrainingID)

        rdr = cmd.ExecuteReader()
        If rdr.Read Then
            ContractID = rdr("ContractID")
            CustomerName = Logic.Conversion.ToString(rdr("CUstomerName"))
            DriverName = rdr("DriverName")
            TopicName = rdr("TrainingTopic")
            LMS = rdr("LMS")
        End If
        rdr.Close()

        ' Only topics flagged as LMS produce an email; all other topics end here.
        If LMS Then

            ' Each key is wrapped in # to form a placeholder. For example, a subject "Training for
            ' #DRIVERNAME#" with driver Ann Lee becomes "Training for Ann Lee". The Long ids
            ' become their decimal text.
            Dim dict As New Dictionary(Of String, String)() From
            {
                {"CONTRACTID", ContractID},
                {"CUSTOMERNAME", CustomerName},
                {"DRIVERNAME", DriverName},
                {"DRIVERID", DriverID},
                {"TOPICNAME", TopicName}
            }

            For Each d In dict
                EmailSubject = EmailSubject.Replace("#" & d.Key & "#", d.Value)
                EmailBody = EmailBody.Replace("#" & d.Key & "#", d.Value)
            Next

            ' Apostrophes are removed after the substitutions, so a name like O'Neil arrives as
            ' ONeil. The link and logo are inserted later and keep theirs.
            EmailSubject = EmailSubject.Replace("'", "")
            EmailBody = EmailBody.Replace("'", "")

            ' With TrainingID 42 and ContractID 7, this gives the portal base URL followed by
            ' "LMS/Training.aspx?id=42&clientid=7".
            Dim Link As String = My.Settings.DriverPortalBaseUrl & "LMS/Training.aspx?id=" & TrainingID & "&clientid=" & ContractID

            'Replace Training Link
            EmailBody = Replace(EmailBody, "#TRAININGLINK#", Link)

            'Replace Client Logo
            Dim ClientLogo As String = ""
            ' FOR XML PATH renders the binary logo column as base64 text. ExecuteScalar returns
            ' the first row's value, or nothing when the contract has no row.
            Dim ClientLogoSql As String = "SELECT b64 FROM ServiceContractDriverAppData CROSS APPLY (SELECT ClientLogo AS '*' FOR XML PATH('')) T (b64) WHERE ServiceContractId = @contractId"
            Dim ClientLogoCmd = New Data.SqlClient.SqlCommand(ClientLogoSql, cn)
            ClientLogoCmd.Parameters.AddWithValue("contractId", ContractID)
            ClientLogo = Logic.Conversion.ToString(ClientLogoCmd.ExecuteScalar)
            ' IsNullOrEmpty covers both a missing row and an empty logo, and either case removes
            ' the placeholder.
            If String.IsNullOrEmpty(ClientLogo) Then
                EmailBody = Replace(EmailBody, "#CLIENTLOGO#", "")
            Else
                ' The logo is inlined as a PNG data URI 64 pixels high, so the email needs no
                ' separate image request.
                EmailBody = Replace(EmailBody, "#CLIENTLOGO#", "<img id="" ctl00_ClientLogo"" src="" data:image/png;base64," & ClientLogo & """ style=""height:64px;border-width:0px;"" />")
            End If

            Dim emailSent As New Logic.AutomationServer_EmailsSent
            emailSent.EmailFromId = EmailFromId
            emailSent.EmailTo = EmailTo
            emailSent.EmailSubject = EmailSubject
            emailSent.KeepSubject = True
            emailSent.EmailBody = EmailBody
            emailSent.isHTML = cs.emailDriverTrainingAssignedisHTML

            ' The email record is created on the same open connection, inside the Using block,
            ' before that block closes it.
            emailSent.Create(cn)
        End If
        End Using

    End Sub

    Private Sub _FillData()

    End Sub
    ''' <summary>
    ''' Each list starts with a blank item so that nothing is chosen until the user picks a value.
    ''' </summary>
    Private Sub _FillUI()
        '-- Initialize drop-down lists.
        ddlDriver.Items.Clear()
        ddlTopic.Items.Clear()


        ' Each pair's key becomes the item value and its text becomes the display text.
        ddlDriver.Items.AddRange({New ListItem()}.Concat(
                    (Driver.ListForLMS(Me.contractId)).Select(
                        Function(driver As KeyValuePair(Of Integer, String)) _
                        New ListItem(driver.Value, driver.Key))).ToArray()
                    )
        ddlTopic.Items.AddRange({New ListItem()}.Concat(
                    (TrainingTopic.List()).Select(
                        Function(topic As KeyValuePair(Of Integer, String)) _
                        New ListItem(topic.Value, topic.Key))).ToArray()
                    )
    End Sub

    Private Sub _GetData(ByVal training As Logic.Training)
        ' -- Clip values based on range specifications.
        With training
            ' The blank first item has an empty value that CInt cannot convert. Saving with no
            ' driver or topic chosen therefore ends in the error redirect.
            .driverID = CInt(ddlDriver.SelectedValue)
            .driverName = ddlDriver.SelectedItem.Text
            .topicID = CInt(ddlTopic.SelectedValue)
            .specificTopic = ""
            ' A new assignment is dated today, has its quiz flagged with today's date, gets the
            ' status "Not Started", and leaves the specific topic and notes empty.
            .trainingDate = Now.Date
            .expires = chkExpires.Checked
            ' The expiry date is taken from the text box whether or not the box is checked;
            ' expires alone records the checkbox state.
            .expireDate = Logic.Conversion.ToDate(txtExpires.Text).Clip
            .trainingQuiz = True
            .trainingQuizDate = Now.Date
            .notes = ""
            .trainingStatus = "Not Started"
        End With
    End Sub
End Class
