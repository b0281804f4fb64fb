' A form for viewing, creating, editing and deleting drug and alcohol test types. The constructor
' fills the type and contact-task drop-downs, checks permissions and attaches a save monitor.
' Choosing a type calls LoadById or LoadNew. Both replace _type and call _FillData, which copies
' its fields into the controls. Saving copies the controls back into _type through _GetUserEdits,
' then saves and reloads. The DataEventing handlers add, remove or rename drop-down entries as
' records change.
Imports Logic

Public Class DrugAndAlcoholTestTypeEntry

    Private _type As DrugAlcoholTestType
    Private _monitor As SaveMonitor
    Private WithEvents _eventsDATT As New DrugAlcoholTestType.DataEventing
    Private WithEvents _eventsCTT As New ContactTaskType.DataEventing
    ''' <summary>
    ''' Holds one delegate so _FillData can detach and reattach the same handler. ddlType has no
    ''' Handles clause, so selections do nothing until LoadNew or LoadById has run once.
    ''' </summary>
    Private ReadOnly _ddlType_SelectedIndexChanged As EventHandler



    Public Sub New()

        InitializeComponent()

        _ddlType_SelectedIndexChanged = AddressOf ddlType_SelectedIndexChanged

        ' Index 0 is a blank item with id 0. The type handler treats it as "new", and the
        ' validators treat it as nothing chosen.
        ddlType.Items.AddRange(
            {New ListItem("", 0)}.Union(
                From clientType In DrugAlcoholTestType.List()
                    Select New ListItem(clientType.Value, clientType.Key)
            ).ToArray()
        )
        ddlTask.Items.AddRange(
            {New ListItem("", 0)}.Union(
                From task In ContactTaskType.List()
                    Select New ListItem(task.Value, task.Key)
            ).ToArray()
        )


        ' This check may close the form before it is shown.
        UpdatePerPermissions(User.current.GeneratePermissionFunc())
        _monitor = New SaveMonitor(Me, Nothing)
    End Sub

    Private Sub _eventsDATT_Creation(id As Integer, name As String) Handles _eventsDATT.Creation
        ddlType.AddItem(id, name)
    End Sub
    Private Sub _eventsDATT_Deletion(id As Integer) Handles _eventsDATT.Deletion
        ddlType.RemoveId(id)
    End Sub
    Private Sub _eventsDATT_Update(id As Integer, name As String) Handles _eventsDATT.Update
        ddlType.UpdateItem(id, name)
    End Sub

    Private Sub _eventsCTT_Creation(id As Integer, name As String) Handles _eventsCTT.Creation
        ddlTask.AddItem(id, name)
    End Sub
    Private Sub _eventsCTT_Deletion(id As Integer) Handles _eventsCTT.Deletion
        ddlTask.RemoveId(id)
    End Sub
    Private Sub _eventsCTT_Update(id As Integer, name As String) Handles _eventsCTT.Update
        ddlTask.UpdateItem(id, name)
    End Sub

    ''' <summary>
    ''' Detaches the shared DataEventing handlers as the form closes.
    ''' </summary>
    Private Sub Me_FormClosing(sender As Object, e As EventArgs) Handles Me.FormClosing
        RemoveHandler DrugAlcoholTestType.DataEventing.Creation, AddressOf _eventsDATT_Creation
        RemoveHandler DrugAlcoholTestType.DataEventing.Deletion, AddressOf _eventsDATT_Deletion
        RemoveHandler DrugAlcoholTestType.DataEventing.Update, AddressOf _eventsDATT_Update
        RemoveHandler ContactTaskType.DataEventing.Creation, AddressOf _eventsCTT_Creation
        RemoveHandler ContactTaskType.DataEventing.Deletion, AddressOf _eventsCTT_Deletion
        RemoveHandler ContactTaskType.DataEventing.Update, AddressOf _eventsCTT_Update
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this drug && alcohol test type?", Nothing)

        ' The prompt's choice is read after the modal dialog returns.
        If YesNoPrompt.choice Then
            Try
                ' An InvalidOperationException from Delete is shown to the user as a plain
                ' message. Any other exception goes to HandleException.
                _type.Delete()
            Catch ex As InvalidOperationException
                MessageError.ShowDialog("Cannot Delete", ex.Message)
            Catch ex As Exception
                Me.HandleException("Error deleting drug and alcohol test type.", ex)
            End Try
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        LoadNew()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not _Validate() Then
            Return
        End If

        Try
            _GetUserEdits()
            ' Only an existing record (id > 0) is compared with a fresh load from its id. For
            ' example, reopening type 5 and saving with no edits shows the message. A new record
            ' has id 0 and is always saved.
            If _type.id > 0 AndAlso _type.IsEqualTo(New DrugAlcoholTestType(_type.id)) Then
                MessageInformation.ShowDialog("Unsaved", "There are no changes to save.")
            Else
                _type.Save(User.current.username)
                _monitor.SignalSave(btnSave)
                ' Reloading refreshes the id and the entered/edited fields written by Save.
                LoadById(_type.id)
            End If
        Catch ex As Exception
            Me.HandleException("Error saving drug and alcohol test type.", ex)
            ' Any failure while saving also closes the form.
            Me.Close()
        End Try
    End Sub

    Private Sub ddlType_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim typeId As Integer = ddlType.SelectedId()

        If typeId = 0 Then
            LoadNew()
        Else
            LoadById(typeId)
        End If
    End Sub
    Private Sub ddlTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlTask.SelectedIndexChanged
        ' Index 0 is the blank entry, so it counts as no task chosen.
        validator.SetError(ddlTask, If(ddlTask.SelectedIndex = 0, "required", Nothing))
        btnSave.Enabled = Not validator.HasErrors()
    End Sub
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        validator.SetError(txtName, If(txtName.Text.Length = 0, "required", Nothing))
        btnSave.Enabled = Not validator.HasErrors()
    End Sub

    Public Sub LoadById(typeId As Integer)
        btnNew.Enabled = True
        btnDelete.Enabled = True

        _type = New DrugAlcoholTestType(typeId)
        _FillData()
    End Sub

    Public Sub LoadNew()
        btnNew.Enabled = False
        btnDelete.Enabled = False

        _type = New DrugAlcoholTestType()
        _FillData()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' Without the permission the form closes. Before a window handle exists, Close is deferred
        ' to the Shown event.
        If Not permFunc.Invoke("Administrative Item Entry/Edit") Then
            If IsHandleCreated Then
                Close()
            Else
                AddHandler Me.Shown, Sub(s As Object, a As EventArgs) Close()
            End If
            Return
        End If
    End Sub

    Private Sub _FillData()
        ' Detached so that selecting _type's id below does not fire the handler and reload the
        ' record in a loop.
        RemoveHandler ddlType.SelectedIndexChanged, _ddlType_SelectedIndexChanged

        With _type
            ' For a new record .id is 0, which selects the blank entry.
            ddlType.SelectId(.id, True)

            txtId.Text = .id
            txtName.Text = .name
            txtDescription.Text = .description
            ddlTask.SelectId(.contactTaskTypeId, True)

            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
        End With

        ' Re-checks the loaded values so btnSave starts in the right enabled state.
        _Validate()
        AddHandler ddlType.SelectedIndexChanged, _ddlType_SelectedIndexChanged
    End Sub

    Private Sub _GetUserEdits()
        With _type
            .name = txtName.Text
            .description = txtDescription.Text
            .contactTaskTypeId = ddlTask.SelectedId()
        End With
    End Sub

    ''' <summary>
    ''' Clears all errors, then re-checks both required fields. The handlers above check only one
    ''' field each. The enabled state of btnSave and the return value always agree.
    ''' </summary>
    Private Function _Validate() As Boolean
        validator.Clear()

        If txtName.Text.Length = 0 Then validator.SetError(txtName, "required")

        If ddlTask.SelectedIndex = 0 Then validator.SetError(ddlTask, "required")

        btnSave.Enabled = Not validator.HasErrors()

        Return Not validator.HasErrors()
    End Function
End Class
