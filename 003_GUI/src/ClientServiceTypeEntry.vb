''' <summary>
''' Edits one contract service item at a time, and keeps the service item and contact type dropdowns
''' in step with the shared create, update and delete events for those records. Me_Load fills the
''' three dropdowns straight from the database and then applies permissions. LoadById or LoadNew
''' must then set _serviceItem, and _FillData copies it onto the controls. On save, _GetUserEdits
''' copies the controls back onto it. The service item dropdown's selection handler is attached only
''' by _FillData, so picking an entry reloads the form only after the first load.
''' </summary>
Public Class ClientServiceTypeEntry

#Region "Vars"
    Private WithEvents _eventsCSI As New Logic.ContractServiceItem.DataEventing
    Private WithEvents _eventsCCT As New Logic.CustomerContactType.DataEventing
    Private _serviceItem As Logic.ContractServiceItem
    Private _monitor As SaveMonitor
    ''' <summary>
    ''' Held as one delegate instance so that the RemoveHandler and AddHandler calls in _FillData
    ''' detach and reattach the same handler.
    ''' </summary>
    Private _ddlServiceItem_SelectedIndexChanged As EventHandler
#End Region
#Region "Execution"
    Public Sub New()
        InitializeComponent()
        _ddlServiceItem_SelectedIndexChanged = AddressOf ddlServiceItem_SelectedIndexChanged
        _monitor = New SaveMonitor(Me, group)
    End Sub
#End Region
#Region "Events"
    Private Sub _eventsCSI_Creation(id As Integer, name As String) _
    Handles _eventsCSI.Creation
        ddlServiceItem.AddItem(id, name)
    End Sub
    Private Sub _eventsCSI_Deletion(id As Integer) _
    Handles _eventsCSI.Deletion
        ddlServiceItem.RemoveId(id)
    End Sub
    Private Sub _eventsCSI_Update(id As Integer, name As String) _
    Handles _eventsCSI.Update
        ddlServiceItem.UpdateItem(id, name)
    End Sub

    Private Sub _eventsCCT_Creation(id As Integer, name As String) _
    Handles _eventsCCT.Creation
        ddlContactType.AddItem(id, name)
    End Sub
    Private Sub _eventsCCT_Deletion(id As Integer) _
    Handles _eventsCCT.Deletion
        ddlContactType.RemoveId(id)
    End Sub
    Private Sub _eventsCCT_Update(id As Integer, name As String) _
    Handles _eventsCCT.Update
        ddlContactType.UpdateItem(id, name)
    End Sub

    Private Sub Me_Load() Handles MyBase.Load
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand("", cn)
            ' One parameter serves all three queries; only the first one reads it, and the others
            ' ignore it.
            cmd.Parameters.AddWithValue("isDev", Logic.User.current.isDeveloper)

            'service types
            cmd.CommandText =
                "SELECT ID,Name From ContractServiceItems " & vbCrLf &
                "                WHERE ISNULL(CategoryId,0)>0 OR @isDev=1" & vbCrLf &
                "                ORDER BY Name"
            ddlServiceItem.Items.Add(New ListItem) 'empty option
            Using dr = cmd.ExecuteReader
                While dr.Read
                    ddlServiceItem.Items.Add(New ListItem(dr(1) _
                                                              , dr(0)))
                End While
            End Using

            'categories
            cmd.CommandText =
                "SELECT ID,Name FROM ContractServiceItems" & vbCrLf &
                "                WHERE ISNULL(CategoryId,0)=0" & vbCrLf &
                "                ORDER BY Name"
            ddlCategory.Items.Add(New ListItem) 'empty option
            Using dr = cmd.ExecuteReader
                While dr.Read
                    ddlCategory.Items.Add(New ListItem(dr(1) _
                                                           , dr(0)))
                End While
            End Using

            'contact types
            cmd.CommandText = "SELECT ID,Name FROM CustomerContactType ORDER BY Name"
            ddlContactType.Items.Add(New ListItem) 'empty option
            Using dr = cmd.ExecuteReader
                While dr.Read
                    ddlContactType.Items.Add(New ListItem(dr(1) _
                                                            , dr(0)))
                End While
            End Using
        End Using

        ' Runs after the lists are filled; without the permission it closes the form, which raises
        ' FormClosing.
        UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc())
    End Sub

    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) _
    Handles MyBase.FormClosing
        ' If the user keeps editing, the method returns before the handlers below are removed, so
        ' the open form stays subscribed.
        If _monitor.Edited Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the service type." _
                                       & "  Do you want to close without saving?", Nothing)
            If Not YesNoPrompt.choice Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' The events are reached through the type, so they outlive this form; detaching them stops
        ' a closed form from getting dropdown updates.
        RemoveHandler Logic.ContractServiceItem.DataEventing.Creation,
            AddressOf _eventsCSI_Creation
        RemoveHandler Logic.ContractServiceItem.DataEventing.Deletion,
            AddressOf _eventsCSI_Deletion
        RemoveHandler Logic.ContractServiceItem.DataEventing.Update,
            AddressOf _eventsCSI_Update
        RemoveHandler Logic.CustomerContactType.DataEventing.Creation,
            AddressOf _eventsCCT_Creation
        RemoveHandler Logic.CustomerContactType.DataEventing.Deletion,
            AddressOf _eventsCCT_Deletion
        RemoveHandler Logic.CustomerContactType.DataEventing.Update,
            AddressOf _eventsCCT_Update
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) _
    Handles btnDelete.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete" _
                                   & " this client service type?", Nothing)
        ' An InvalidOperationException from Delete is shown to the user as a plain message, and
        ' any other exception goes to HandleException. The form isn't reloaded here.
        If YesNoPrompt.choice Then
            Try
                _serviceItem.Delete()
            Catch ex As InvalidOperationException
                MessageError.ShowDialog("Cannot Delete Client Service Type", ex.Message)
            Catch ex As Exception
                HandleException("Error deleting client service type.", ex)
            End Try
        End If
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) _
    Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) _
    Handles btnNew.Click
        LoadNew()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) _
    Handles btnSave.Click
        ' _Validate also sets btnSave.Enabled, so a failed check leaves the button disabled.
        If Not _Validate() Then Exit Sub
        Try
            _GetUserEdits()
            _serviceItem.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            ' Reloading by the saved id refreshes the entered and edited fields. It also moves a
            ' new record into edit mode, with New and Delete enabled.
            LoadById(_serviceItem.id)
        Catch ex As Exception
            HandleException("Error saving client service type.", ex)
        End Try
    End Sub
    Private Sub ddlServiceItem_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim id = ddlServiceItem.SelectedId
        ' The blank first entry yields id 0, so choosing it starts a new record rather than
        ' loading one.
        If id = 0 Then
            LoadNew()
            Exit Sub
        End If

        LoadById(id)
    End Sub
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        ' Rechecks only the name rule on each keystroke, without clearing errors set on other
        ' controls.
        validator.SetError(txtName, If(txtName.Text.Length <> 0,
                                        Nothing, "required"))
        btnSave.Enabled = Not validator.HasErrors
    End Sub
#End Region
#Region "Methods"
    ''' <summary>
    ''' Reset follows _FillData, so the monitor starts from the values just loaded.
    ''' </summary>
    Public Sub LoadById(typeId As Integer)
        btnNew.Enabled = True
        btnDelete.Enabled = True

        _serviceItem = New Logic.ContractServiceItem(typeId)
        _FillData()
        _monitor.Reset()
    End Sub
    ''' <summary>
    ''' A new item can't be deleted, and New is disabled because a new item is already showing.
    ''' </summary>
    Public Sub LoadNew()
        btnNew.Enabled = False
        btnDelete.Enabled = False

        _serviceItem = New Logic.ContractServiceItem
        _FillData()
        _monitor.Reset()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' Without this permission the form closes at once, and the developer-only code field is
        ' never adjusted.
        If Not permFunc.Invoke("Administrative Item Entry/Edit") Then
            Me.Close()
            Exit Sub
        End If

        If Not Logic.User.current.isDeveloper Then
            lblCode.Visible = False
            txtCode.Visible = False
        End If
    End Sub
#End Region
#Region "Helper Methods"
    Private Sub _FillData()
        ' Detached while SelectId changes the selection in code, so that filling the form can't
        ' fire LoadById or LoadNew again in a loop.
        RemoveHandler ddlServiceItem.SelectedIndexChanged,
            _ddlServiceItem_SelectedIndexChanged

        With _serviceItem
            ddlServiceItem.SelectId(.id, True)
            txtId.Text = .id
            txtCode.Text = .code
            txtName.Text = .name
            txtDescription.Text = .description
            ddlCategory.SelectId(.categoryId, True)
            ddlContactType.SelectId(.customerContactTypeId, True)
            txtFrequency.Text = .frequencyInDays
            chkBillableMileageItem.Checked = .BillableMileageItem
            ' No order value shows as an empty box, and _GetUserEdits turns an empty box back into
            ' no value.
            txtOrder.Text = If(.orderBy.HasValue, .orderBy.Value, "")

            ' Shown as "user - date", for example "jsmith - 1/2/2020" when enteredBy is jsmith.
            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
            chkHideOnReport.Checked = .HideOnReport
        End With

        ' Refreshes the name error and the state of the save button for the values just loaded.
        _Validate()
        AddHandler ddlServiceItem.SelectedIndexChanged,
            _ddlServiceItem_SelectedIndexChanged
    End Sub
    Private Sub _GetUserEdits()
        With _serviceItem
            .code = txtCode.Text
            .name = txtName.Text
            .description = txtDescription.Text
            .categoryId = ddlCategory.SelectedId
            .customerContactTypeId = ddlContactType.SelectedId
            .frequencyInDays = txtFrequency.Text
            .BillableMileageItem = chkBillableMileageItem.Checked
            ' A blank order box saves as an empty Integer?, and anything else is converted with
            ' CInt.
            .orderBy = If(txtOrder.Text.Length <> 0,
                          CInt(txtOrder.Value), New Integer?)
            .HideOnReport = chkHideOnReport.Checked
        End With
    End Sub
    Private Function _Validate() As Boolean
        ' Clearing first means the name check below is the only error left after this runs.
        validator.Clear()

        If txtName.Text.Length = 0 Then validator.SetError(txtName, "required")

        btnSave.Enabled = Not validator.HasErrors
        Return Not validator.HasErrors
    End Function
#End Region
End Class
