''' <summary>
''' A Windows form for viewing, creating, editing and deleting client contact types. Picking an
''' entry in the type dropdown calls LoadById or LoadNew; each replaces _type, copies its fields
''' into the controls through _FillData, and resets the SaveMonitor. On save, _GetUserEdits copies
''' the controls back into _type, and the record is then reloaded from its id. Creation, deletion
''' and update events from Logic.CustomerContactType.DataEventing add, remove or rename dropdown
''' entries while the form is open.
''' </summary>
Public Class ClientContactTypeEntry
    Private _type As Logic.CustomerContactType
    Private _monitor As SaveMonitor
    ''' <summary>
    ''' Holds one delegate instance so that _FillData can detach and reattach the same handler
    ''' around its own changes to the selection.
    ''' </summary>
    Private _ddlType_SelectedIndexChanged As EventHandler

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ddlType_SelectedIndexChanged = AddressOf ddlType_SelectedIndexChanged

        ' With this company setting on, the compliance checkbox is hidden, and the controls below
        ' it and the form itself move up 23 pixels to close the gap.
        If Logic.CompanySettings.LoadCached.isOBDAVIO Then
            chkComplianceCheck.Visible = False
            chkBillableMileage.Top -= 23
            lblTaskType.Top -= 23
            ddlMileageTaskType.Top -= 23
            Me.Height -= 23
        End If

        ' A blank entry with key 0 heads the list of existing contact types.
        ddlType.Items.AddRange((New ListItem() {New ListItem("", 0)}).Concat(From ct In Logic.CustomerContactType.List Select New ListItem(ct.Value, ct.Key)).ToArray)

        ddlMileageTaskType.Items.AddRange((From cct In Logic.ContactTaskType.List Select New ListItem(cct.Value, cct.Key)).ToArray)

        ' Runs before the monitor exists, so a user without the permission has the form closed
        ' before any edit tracking begins.
        UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc)

        _monitor = New SaveMonitor(Me, group)
    End Sub

    Private Sub _eventsCCT_Creation(id As Integer, name As String) Handles _eventsCCT.Creation
        ddlType.AddItem(id, name)
    End Sub
    Private Sub _eventsCCT_Deletion(id As Integer) Handles _eventsCCT.Deletion
        ddlType.RemoveId(id)
    End Sub
    Private Sub _eventsCCT_Update(id As Integer, name As String) Handles _eventsCCT.Update
        ddlType.UpdateItem(id, name)
    End Sub
    Private WithEvents _eventsCCT As New Logic.CustomerContactType.DataEventing


    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only unsaved edits trigger the prompt, and answering No cancels the close and keeps the
        ' handlers attached.
        If _monitor.Edited Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the client type.  Do you want to close without saving?", Nothing)

            If Not YesNoPrompt.choice Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        RemoveHandler Logic.CustomerContactType.DataEventing.Creation, AddressOf Me._eventsCCT_Creation
        RemoveHandler Logic.CustomerContactType.DataEventing.Deletion, AddressOf Me._eventsCCT_Deletion
        RemoveHandler Logic.CustomerContactType.DataEventing.Update, AddressOf Me._eventsCCT_Update
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this client contact type?", Nothing)

        If YesNoPrompt.choice Then
            Try
                ' An InvalidOperationException's message is shown to the user as the reason the
                ' delete was refused, while any other error goes to HandleException.
                _type.Delete()
            Catch ex As InvalidOperationException
                MessageError.ShowDialog("Cannot Delete Client Contact Type", ex.Message)
            Catch ex As Exception
                Me.HandleException("Error deleting client contact type.", ex)
            End Try
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Me.LoadNew()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not _Validate() Then Exit Sub

        Try
            Me._GetUserEdits()

            ' An existing record with no edits is not saved, but a new record (id 0 or less) is
            ' always saved. After saving, LoadById rereads the record so the id and the
            ' entered/edited fields shown come from the saved data.
            If _type.id > 0 AndAlso Not _monitor.Edited Then
                MessageInformation.ShowDialog("Unsaved", "There are no changes to save.")
            Else
                _type.Save(Logic.User.current.username)
                _monitor.SignalSave(btnSave)

                Me.LoadById(_type.id)
            End If
        Catch ex As Exception
            Me.HandleException("Error saving client contact type.", ex)
        End Try
    End Sub

    Private Sub chkBillableMileage_CheckedChanged(sender As Object, e As EventArgs) Handles chkBillableMileage.CheckedChanged
        lblTaskType.Enabled = chkBillableMileage.Checked
        ddlMileageTaskType.Enabled = chkBillableMileage.Checked

        ' Checking the box restores the record's stored task type if it has one. For example, with
        ' mileageTaskTypeId 0, checking it leaves the dropdown empty until the user picks a type.
        If chkBillableMileage.Checked And _type.mileageTaskTypeId > 0 Then
            ddlMileageTaskType.SelectId(_type.mileageTaskTypeId, True)
        Else
            ddlMileageTaskType.SelectId(Nothing, True)
        End If
    End Sub

    Private Sub ddlType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        Dim id As Integer = ddlType.SelectedId
        ' For an Integer, Nothing equals 0, so the blank entry leads to LoadNew.
        If id = Nothing Then
            Me.LoadNew()
        Else
            Me.LoadById(id)
        End If
    End Sub
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        ' Keeps the Save button in step with the name while the user types, ahead of the full
        ' check in _Validate.
        validator.SetError(txtName, If(txtName.Text.Length > 0, Nothing, "required"))
        btnSave.Enabled = Not validator.HasErrors
    End Sub

    Public Sub LoadById(ByVal typeId As Integer)
        btnNew.Enabled = True
        btnDelete.Enabled = True

        ' Reset runs after the fill, so the loaded values don't count as edits.
        _type = New Logic.CustomerContactType(typeId)
        Me._FillData()

        _monitor.Reset()
    End Sub
    Public Sub LoadNew()
        ' A new record has nothing to delete, and the form is already showing a new one.
        btnNew.Enabled = False
        btnDelete.Enabled = False

        _type = New Logic.CustomerContactType
        Me._FillData()

        _monitor.Reset()
    End Sub

    Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))
        If Not permFunc.Invoke("Administrative Item Entry/Edit") Then
            ' Before the handle exists, as when called from the constructor, the close is put off
            ' until the form's Shown event.
            If IsHandleCreated Then Me.Close() Else AddHandler Me.Shown, Sub(s, ev) Me.Close()
        Else

        End If
    End Sub

    Private Sub _FillData()
        ' Detached so that selecting the loaded id below does not call LoadById or LoadNew again.
        RemoveHandler ddlType.SelectedIndexChanged, _ddlType_SelectedIndexChanged


        With _type
            ddlType.SelectId(.id, True)
            txtId.Text = .id
            txtName.Text = .name
            txtDescription.Text = .description

            chkQuickEmail.Checked = .quickEmailTask
            chkQuickPhone.Checked = .quickPhoneTask
            chkQuickMVR.Checked = .quickMvrTask

            chkComplianceCheck.Checked = .quickComplianceCheckTask

            ' Setting Checked can raise chkBillableMileage_CheckedChanged, which reads the _type
            ' that has just been assigned.
            chkBillableMileage.Checked = .mileageTaskTypeId > 0
            ddlMileageTaskType.SelectId(.mileageTaskTypeId, True)

            ' Shown as "user - date".
            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
        End With

        Me._Validate()

        AddHandler ddlType.SelectedIndexChanged, _ddlType_SelectedIndexChanged
    End Sub
    Private Sub _GetUserEdits()
        With _type
            .name = txtName.Text
            .description = txtDescription.Text

            .quickEmailTask = chkQuickEmail.Checked
            .quickPhoneTask = chkQuickPhone.Checked
            .quickMvrTask = chkQuickMVR.Checked

            .quickComplianceCheckTask = chkComplianceCheck.Checked

            ' Read regardless of the checkbox; unchecking it has already cleared this dropdown's
            ' selection.
            .mileageTaskTypeId = ddlMileageTaskType.SelectedId
        End With
    End Sub
    Private Function _Validate() As Boolean
        ' Errors are cleared first, so only the name check decides the result. That result both
        ' enables Save and gates btnSave_Click.
        validator.Clear()

        If txtName.Text.Length = 0 Then
            validator.SetError(txtName, "required")
        End If

        btnSave.Enabled = Not validator.HasErrors

        Return Not validator.HasErrors
    End Function

End Class
