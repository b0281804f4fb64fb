' A WinForms control that lists a driver's training records in a grid and edits one record at a
' time in the fields beside it, reading and writing the Training table directly with SqlClient.
' SetValues stores the driver and fills the grid through _RefreshGridview; selecting a row copies
' it into the editor, and clearing the selection resets the editor for a new record. Save inserts
' or updates depending on the ID text, then reloads the grid. A new record with status "Not
' Started" can queue an email to the driver, and save and delete both signal the shared
' SaveMonitor created on Load.
Imports System.Data.SqlClient
Imports Logic

Public Class DriverEntry_Training

  ''' <summary>
  ''' Set by SetValues and read by Me_Load, save and refresh, so SetValues must run before the
  ''' control loads.
  ''' </summary>
  Private _driver As Driver
  ''' <summary>
  ''' Set when the grid is refilled while hidden, so the resize and editor reset wait until the
  ''' control becomes visible.
  ''' </summary>
  Private _gvTraining_NeedsResized = False
  ''' <summary>
  ''' Created in Me_Load for the parent form, so it exists only after the control has loaded; save
  ''' and delete signal it.
  ''' </summary>
  Private _monitor As SaveMonitor

  Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    ' In the designer, nothing more runs, so the topic list is not loaded there.
    If Me.DesignMode Or ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Designtime Then return
    For Each kvp As KeyValuePair(Of Integer, String) in TrainingTopic.List
      ' Each item carries the topic text plus its integer key, which later comes back through
      ' ddlTopic.SelectedId.
      ddlTopic.Items.Add(New ListItem(kvp.Value, kvp.Key))
    Next
  End Sub

  Public Sub SetValues(driver As Driver)
    _driver = driver
    _RefreshGridview()
  End Sub

  Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

    Dim is_obdavio = CompanySettings.LoadCached.isOBDAVIO

    ' Unless the company setting isOBDAVIO is on, the specific-topic grid column, text box and
    ' label are hidden.
    If Not is_obdavio Then
      colSpecific.Visible = False
      txtSpecific.Visible = False
      lblSpecific.Visible = False
    End If

    ' One permission controls both the editor fields and the Save button.
    Dim bEditable As Boolean = permFunc.Invoke("Training Entry/Edit")
    ddlTopic.Enabled = bEditable
    txtSpecific.Enabled = bEditable
    txtNotes.Enabled = bEditable
    dtTraining.Enabled = bEditable
    dtExpires.Enabled = bEditable
    chkExpires.Enabled = bEditable
    grpItemInfo.Enabled = bEditable

    btnSave.HasPermission = permFunc.Invoke("Training Entry/Edit")
    btnDocs.HasPermission = permFunc.Invoke("Document Manager")

  End Sub

  Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    _monitor = New SaveMonitor(Me.ParentForm, Nothing)
    'Load the LMS URL
    Dim isSample = _driver.contractID = 0
    Dim isCargoNotLMS = _driver.contractID = -1

    If isSample Then
      txtLMSUrl.Text = "-- not yet generated --"
    ElseIf (isCargoNotLMS) Then
      txtLMSUrl.Text = "-- N/A --"
    ElseIf (_driver.DriverPortalAccountID > 0) Then
      txtLMSUrl.Text = "Driver already has a Driver Portal Account."
    ElseIf _driver.email <> "" And _driver.dlNumber <> "" And _driver.dlState <> "" Then
      Dim settings As CompanySettings = CompanySettings.LoadCached()
      txtLMSUrl.Text = settings.DriverPortalBaseUrl & "CreateAccount.aspx?clientId=" & _driver.contractID
    Else
      txtLMSUrl.Text = "Driver must have email address, license number and license state."
    End If
  End Sub

  Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
    ' The flag is set by _RefreshGridview when the grid was filled while hidden. The resize and
    ' editor reset it skipped are done here once.
    If Me.Visible AndAlso _gvTraining_NeedsResized Then
      DataGridViewExtensions.AutoResizeCells(gvTraining, True)
      _gvTraining_NeedsResized = False
      _LoadNewTraining()
    End If
  End Sub

  Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
    ' The ID is blanked to "0" before deleting and put back in the Catch block if the delete
    ' fails.
    Dim trainingId As Integer = txtId.Text
    txtId.Text = "0"
    Try
      Using connection = New SqlConnection(Database.ConnectionString)
        connection.Open()

        Using transaction = connection.BeginTransaction()
          Dim command = New SqlCommand("DELETE FROM Training WHERE ID=@trainingId", connection, transaction)
          command.Parameters.AddWithValue("trainingId", trainingId)
          command.ExecuteNonQuery()

          ' The grid row is removed inside the transaction. If SelectedCells is empty or the
          ' removal throws, the transaction is disposed without Commit, so the DELETE is rolled
          ' back.
          Dim row As DataGridViewRow = gvTraining.SelectedCells(0).OwningRow

          gvTraining.Rows.Remove(row)

          transaction.Commit()
        End Using
      End Using
    Catch ex As Exception
      txtId.Text = trainingId
      Me.HandleException("Unable to delete training item.", ex)
    End Try
    _monitor.SignalSave(btnDelete)
  End Sub

  Private Sub btnDocs_Click(sender As Object, e As EventArgs) Handles btnDocs.Click
    Try
      Dim trainingId As Integer = txtId.Text
      FormRegistry.Get("DocumentManager").ShowNormal()
      FormRegistry.Get("DocumentManager").LoadFor("Training", trainingId)
    Catch ex As Exception
      Me.HandleException("Error opening docs", ex)
    End Try
  End Sub

  Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
    ' With a row selected, ClearSelection raises SelectionChanged, which itself calls
    ' _LoadNewTraining. With none selected, the handler would not fire, so the reset is called
    ' directly.
    If gvTraining.SelectedCells.Count = 0 Then
      _LoadNewTraining()
    Else
      gvTraining.ClearSelection()
    End If
  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    ' An unselected topic sets a validator error in ddlTopic_SelectedIndexChanged, which stops the
    ' save here.
    If validator.HasErrors Then Return
    Dim is_obdavio = CompanySettings.LoadCached.isOBDAVIO

    Dim trainingId As Integer = Logic.Conversion.ToInteger(txtId.Text)

    Try
      Using connection = New SqlConnection(Database.ConnectionString)
        connection.Open()
        Dim command = New SqlCommand("", connection)
        With command.Parameters
          .AddWithValue("trainingId", trainingId)
          .AddWithValue("contractId", _driver.contractID)
          .AddWithValue("driverId", _driver.id)
          .AddWithValue("driverName", _driver.name)
          .AddWithValue("topicId", ddlTopic.SelectedId)
          .AddWithValue("trainingDate", dtTraining.Value.Unclip)
          .AddWithValue("notes", txtNotes.Text)
          .AddWithValue("modifiedBy", User.current.firstName & " " & User.current.lastName)
          .AddWithValue("specificTopic", txtSpecific.Text)
          .AddWithValue("expires", chkExpires.Checked)
          .AddWithValue("expireDate", dtExpires.Value)
          .AddWithValue("TrainingStatus", ddlLMSStatus.Text)
          .AddWithValue("TrainingAssignedByEmail", User.current.email)
        End With

        ' A record is inserted when the ID text converts to 0 and updated otherwise.
        If trainingId = 0 Then
          ' @modifiedBy fills EnteredBy, EditedBy and TrainingAssignedBy, and @trainingDate also
          ' fills TrainingAssignedDate. The trailing SELECT @@IDENTITY makes ExecuteScalar return
          ' the new row's ID.
          command.CommandText = "INSERT INTO Training (ContractID, DriverID, DriverName, TopicID, TrainingDate, Notes, EnteredBy, EnteredDate, EditedBy, EditedDate, SpecificTopic, Expires, ExpireDate,TrainingStatus,TrainingAssignedBy,TrainingAssignedDate,TrainingAssignedByEmail)
                        VALUES (@contractId, @driverId, @driverName, @topicId, @trainingDate, @notes, @modifiedBy, GETDATE(), @modifiedBy, GETDATE(), @specificTopic, @expires, @expireDate,@TrainingStatus,@modifiedBy,@trainingDate,@TrainingAssignedByEmail);
                        SELECT @@IDENTITY;"
          trainingId = command.ExecuteScalar
          'Send email to driver
          If (ddlLMSStatus.Text = "Not Started" And _driver.email <> "") Then SendDriverTrainingEmail(_driver.email, trainingId, _driver.id)


        Else
          command.CommandText = "UPDATE Training SET TopicID=@topicId, TrainingDate=@trainingDate, Notes=@notes, EditedBy=@modifiedBy, EditedDate=GETDATE(), Expires=@expires, ExpireDate=@expireDate, SpecificTopic=@specificTopic,TrainingStatus=@TrainingStatus,TrainingAssignedDate=@trainingDate,TrainingAssignedByEmail=@TrainingAssignedByEmail WHERE ID=@trainingId"
          command.ExecuteNonQuery()
        End If
      End Using
      ' Reloading the grid also resets the editor to a blank new record when the grid is visible.
      _RefreshGridview()
    Catch ex As Exception
      Me.HandleException("Unable to save training item.", ex)
    End Try
    _monitor.SignalSave(btnSave)

    ' The mass-creation event is raised with the driver's contract ID after the Try block.
    Training.DataEventing.RaiseMassCreationEvent(_driver.contractID)
  End Sub
  Private Sub SendDriverTrainingEmail(ByVal EmailTo As String, ByVal TrainingID As Long, ByVal DriverID As Long)

    Dim settings As CompanySettings = CompanySettings.LoadCached()
    Dim EmailFromID As Integer = settings.emailDriverTrainingAssignedFromID


    Using Conn As SqlConnection = New SqlConnection(Database.ConnectionString)
    Conn.Open()

    Dim EmailSubject As String = settings.emailDriverTrainingAssignedSubject
    Dim EmailBody As String = settings.emailDriverTrainingAssignedBody

    Dim DataReader As SqlDataReader
    Dim Command As SqlCommand = New SqlCommand
    Command.Connection = Conn

    'GET DATA FOR VARIABLES
    Dim DB_ContractID As Long = 0
    Dim DB_CUstomerName As String = ""
    Dim DB_DriverName As String = ""
    Dim DB_TrainingTopic As String = ""
    Dim bIsLMS As Boolean = False

    ' The query filters on both training ID and driver ID. If no row matches, bIsLMS stays False
    ' and nothing is sent. ISNULL turns a missing LMS flag into 0.
    Command.CommandText = "SELECT Driver.ID AS DriverID,Driver.FirstName+' '+Driver.LastName AS DriverName,ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,TrainingTopic.Name AS TrainingTopic,ISNULL(TrainingTopic.LMS,0) AS LMS
FROM Training LEFT JOIN Driver ON Training.DriverID=Driver.ID
LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
LEFT JOIN ServiceContract ON Training.ContractID=ServiceContract.ID
lEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
WHERE Training.ID=@TrainingID AND Training.DriverID=@DriverID"
    Command.Parameters.AddWithValue("DriverID", DriverID)
    Command.Parameters.AddWithValue("TrainingID", TrainingID)

    DataReader = Command.ExecuteReader()
    If DataReader.Read Then
      DB_ContractID = DataReader("ContractID")
      DB_CUstomerName = DataReader("CUstomerName")
      DB_DriverName = DataReader("DriverName")
      DB_TrainingTopic = DataReader("TrainingTopic")
      bIsLMS = DataReader("LMS")
    End If
    DataReader.Close()

    ' Only topics flagged LMS produce an email.
    If bIsLMS Then

      'SEND EMAIL TO CUSTOMER CONTACT
      Dim dicReplace As New Dictionary(Of String, String) From {
{"CONTRACTID", DB_ContractID},
{"CUSTOMERNAME", DB_CUstomerName},
{"DRIVERNAME", DB_DriverName},
{"DRIVERID", DriverID},
{"TOPICNAME", DB_TrainingTopic}
}
      ' Each key is wrapped in "#" before replacing, so "#DRIVERID#" in subject or body becomes
      ' the driver's ID, for example "42".
      For Each kvp As KeyValuePair(Of String, String) In dicReplace
        EmailSubject = EmailSubject.Replace("#" & kvp.Key & "#", kvp.Value)
        EmailBody = EmailBody.Replace("#" & kvp.Key & "#", kvp.Value)
      Next
      ' Apostrophes are then removed from both subject and body, including any that came from the
      ' substituted names.
      EmailSubject = EmailSubject.Replace("'", "")
      EmailBody = EmailBody.Replace("'", "")

      ' The portal base URL here comes from the "Settings" form in FormRegistry, not from the
      ' cached CompanySettings used in Me_Load.
      Dim DriverPortalBaseUrl As String = FormRegistry.Get("Settings").DriverPortalBaseUrl
      Dim TrainingUrl As String = DriverPortalBaseUrl & "LMS/Training.aspx?id=" & TrainingID

      EmailBody = Replace(EmailBody, "#TRAININGLINK#", TrainingUrl)

      '--------- SET CLIENT LOGO FOR EMAIL SIGNATURE

      Dim ClientLogo As String = ""
      ' FOR XML PATH renders the binary ClientLogo column as base64 text, which is placed directly
      ' into an image data URI below.
      Dim CheckLogoQuery As String = "SELECT b64 FROM ServiceContractDriverAppData CROSS APPLY (SELECT ClientLogo AS '*' FOR XML PATH('')) T (b64) WHERE ServiceContractId = @contractId"
      Dim CheckLogoCmd As SqlCommand = New SqlCommand(CheckLogoQuery, Conn)
      CheckLogoCmd.Parameters.AddWithValue("contractId", DB_ContractID)
      ClientLogo = Logic.Conversion.ToString(CheckLogoCmd.ExecuteScalar)

      If String.IsNullOrEmpty(ClientLogo) Then
        'No client logo. Remove tag.
        EmailBody = Replace(EmailBody, "#CLIENTLOGO#", "")
      Else
        'This client has a logo.  Rewrite client logo (base64) to be ready to send email.
        EmailBody = Replace(EmailBody, "#CLIENTLOGO#", "<img id=""ctl00_ClientLogo"" src=""data:image/png;base64," & ClientLogo & """ style=""height:64px;border-width:0px;"" />")
      End If


      'INSERT EMAIL INTO TABLE TO BE SENT
      Dim myEmail As New AutomationServer_EmailsSent
      myEmail.EmailFromId = EmailFromID
      myEmail.EmailTo = EmailTo
      myEmail.EmailSubject = EmailSubject
      myEmail.KeepSubject = True
      myEmail.EmailBody = EmailBody
      myEmail.isHTML = settings.emailDriverTrainingAssignedisHTML
      myEmail.Create(Conn)

      ' The message appears once the email row has been created through Create(Conn).
      MsgBox("Email has been sent to Driver!")
    End If
    End Using

  End Sub
  Private Sub chkExpires_CheckedChanged() Handles chkExpires.CheckedChanged
    dtExpires.Enabled = chkExpires.Checked
    ' When checked, the expiry defaults to three years after the training date, for example the
    ' same day and month three years on. Training dates later than the literal cutoff use three
    ' years from today instead.
    If chkExpires.Checked Then
      If dtTraining.Value > #9/9/9996# Then
        dtExpires.Value = Today.AddYears(3)
      Else
        dtExpires.Value = dtTraining.Value.AddYears(3)
      End If
    End If
  End Sub

  Private Sub ddlTopic_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlTopic.SelectedIndexChanged
    ' A topic ID of 0 is treated as no selection and flagged as required.
    If ddlTopic.SelectedId = 0 Then
      validator.SetError(ddlTopic, "required")
    Else
      validator.SetError(ddlTopic, Nothing)
    End If
  End Sub

  Private Sub gvTraining_SelectionChanged(sender As Object, e As EventArgs) _
      Handles gvTraining.SelectionChanged
    ' Both clearing the selection and selecting a row land here, so this handler decides between a
    ' blank editor and a loaded one.
    If gvTraining.SelectedCells.Count = 0 Then
      _LoadNewTraining()
    Else
      Dim row As DataGridViewRow = gvTraining.SelectedCells(0).OwningRow
      _LoadTrainingFromRow(row)
    End If
  End Sub

  Private Sub _LoadNewTraining()
    gvTraining.ClearSelection()
    ' "(new)" is shown in place of an ID until the record is saved.
    txtId.Text = "(new)"
    ddlTopic.SelectId(0, True)
    txtSpecific.Text = ""
    dtTraining.Value = Today
    ' Unchecking raises chkExpires_CheckedChanged, which disables the expiry picker before it is
    ' cleared to NullDate.
    chkExpires.Checked = False
    dtExpires.Value = Logic.DateExtensions.NullDate
    txtNotes.Text = ""
    ' Delete and Docs need a saved record ID, so they stay off for a new entry.
    btnDelete.Enabled = False
    btnDocs.Enabled = False
    ddlLMSStatus.Enabled = True

  End Sub

  ''' <summary>
  ''' Cell indexes follow the column order of Rows.Add in _RefreshGridview (ID, topic ID, topic
  ''' name, specific topic, training date, expiry, notes, status, LMS flag, entered, edited).
  ''' Changing one requires changing the other.
  ''' </summary>
  Private Sub _LoadTrainingFromRow(row As DataGridViewRow)
    txtId.Text = row.Cells(0).Value
    ddlTopic.SelectId(row.Cells(1).Value, True)
    txtSpecific.Text = Logic.Conversion.ToString(row.Cells(3).Value)
    dtTraining.Value = Logic.Conversion.ToDate(row.Cells(4).Value).Clip
    ' Setting Checked can raise chkExpires_CheckedChanged, which writes a three-year default. The
    ' next line must come after it so the stored expiry overwrites that default.
    chkExpires.Checked = Logic.Conversion.ToNullableDate(row.Cells(5).Value).HasValue
    dtExpires.Value = Logic.Conversion.ToDate(row.Cells(5).Value).Clip
    txtNotes.Text = row.Cells(6).Value
    btnDelete.Enabled = True
    btnDocs.Enabled = True
    ' The index is cleared before the text is set so a previous selection does not stay alongside
    ' the stored status.
    ddlLMSStatus.SelectedIndex = -1
    ddlLMSStatus.Text = Logic.Conversion.ToString(row.Cells(7).Value)
    
    ' Status can be edited only when the row's topic is flagged LMS (cell 8).
    If Logic.Conversion.ToBoolean(row.Cells(8).Value) Then
      ddlLMSStatus.Enabled = True
    Else
      ddlLMSStatus.Enabled = False

    End If
  End Sub

  Private Sub _RefreshGridview()
    ' Rows are cleared before the driver check, so a driver with ID 0 shows an empty grid.
    gvTraining.Rows.Clear()
    If _driver.id = 0 Then Return
    Dim is_obdavio = CompanySettings.LoadCached.isOBDAVIO
    Using connection = New SqlConnection(Database.ConnectionString)
      connection.Open()

      Dim command = New SqlCommand("SELECT Training.*, TrainingTopic.Name AS TopicName,ISNULL(TrainingTopic.LMS,0) AS IsLMS
                FROM Training LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
                WHERE DriverID=@driverId", connection)
      command.Parameters.AddWithValue("driverId", _driver.id)

      Dim reader As SqlDataReader = command.ExecuteReader()
      Dim expires As Boolean
      While reader.Read
        expires = Logic.Conversion.ToBoolean(reader("Expires"))
        ' Audit columns are shown as "name - date" strings built from the raw values.
        Dim entered = reader("EnteredBy") & " - " & reader("EnteredDate")
        Dim edited = reader("EditedBy") & " - " & reader("EditedDate")
        Dim trainingStatus As String = Logic.Conversion.ToString(reader("TrainingStatus"))

        gvTraining.Rows.Add(reader("ID"),
                           reader("TopicID"),
                           reader("TopicName"),
                            If(is_obdavio, reader("SpecificTopic"), ""),
                           reader("TrainingDate"),
                            If(expires, reader("ExpireDate"), Nothing),
                           reader("Notes"),
                           trainingStatus,
                           reader("IsLMS"),
                           entered,
                           edited)
      End While
    End Using
    If gvTraining.Visible Then
      DataGridViewExtensions.AutoResizeCells(gvTraining, True)
      _LoadNewTraining()
    Else
      _gvTraining_NeedsResized = True
    End If
  End Sub

  Private Sub gvTraining_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvTraining.CellContentClick

  End Sub

  Private Sub grpItemInfo_Enter(sender As Object, e As EventArgs) Handles grpItemInfo.Enter

  End Sub
End Class
