''' <summary>
''' Edit form for contract end reasons, with a dropdown of existing reasons plus a leading blank
''' entry with id 0. Choosing a reason loads it into the fields, and choosing the blank starts a new
''' record. Save copies the name onto the current reason object, saves it under the current user's
''' username and then reloads it by id. The shared DataEventing instance keeps the dropdown in step
''' when reasons are created, deleted or renamed. SaveMonitor is reset after every load and is
''' checked before saving and before closing.
''' </summary>
Public Class ContractEndReasonEntry
    Dim _reason As Logic.ContractEndReason
    Dim _monitor As SaveMonitor
    Private WithEvents _eventsCER As New Logic.ContractEndReason.DataEventing
    ''' <summary>
    ''' One delegate instance that _FillData detaches and reattaches; the dropdown handler is wired
    ''' only through this field, never with Handles.
    ''' </summary>
    Private _ddlReason_SelectedIndexChanged As EventHandler


#Region "Initialization"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        _ddlReason_SelectedIndexChanged = New EventHandler(AddressOf ddlReason_SelectedIndexChanged)

        ' The blank first item carries value 0, which ddlReason_SelectedIndexChanged treats as
        ' "new record"; each reason's Key becomes the item value and its Value the displayed text.
        ddlReason.Items.AddRange({New ListItem("", 0)}.Union(Logic.ContractEndReason.List().Select(Function(reason) New ListItem(reason.Value, reason.Key))).ToArray)
        ' Without the admin entry permission the form closes, deferred to Shown here because the
        ' handle does not exist yet inside the constructor.
        Me.UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc)

        ' MUST BE DONE AFTER *ANY* EVENTS ARE SET TO ANYTHING, ITEMS INCLUDED!
        _monitor = New SaveMonitor(Me, GroupBox1)

    End Sub


    Private Sub _eventsCER_Creation(id As Integer, name As String) Handles _eventsCER.Creation
        ddlReason.AddItem(id, name)
    End Sub

    Private Sub _eventsCER_Deletion(id As Integer) Handles _eventsCER.Deletion
        ddlReason.RemoveId(id)
    End Sub

    Private Sub _eventsCER_Update(id As Integer, name As String) Handles _eventsCER.Update
        ddlReason.UpdateItem(id, name)
    End Sub
#End Region

    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled only when the monitor reports edits and the user answers No.
        If (_monitor.Edited) Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the accident.  Do you want to close without saving?", Nothing)
            If Not YesNoPrompt.choice Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        'kill events when closing
        RemoveHandler Logic.ContractEndReason.DataEventing.Creation, AddressOf _eventsCER_Creation
        RemoveHandler Logic.ContractEndReason.DataEventing.Deletion, AddressOf _eventsCER_Deletion
        RemoveHandler Logic.ContractEndReason.DataEventing.Update, AddressOf _eventsCER_Update
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this contract end reason?", Nothing)
        If Not YesNoPrompt.choice Then Exit Sub


        Try
            ' An InvalidOperationException is shown to the user with its own message; any other
            ' failure goes to HandleException.
            _reason.Delete()
        Catch err As InvalidOperationException
            MessageError.ShowDialog("Cannot Delete", err.Message)
        Catch ex As Exception
            Me.HandleException("Error deleting contract end reason.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        LoadNew()
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not _Validate() Then Exit Sub

        Try
            _GetUserEdits()

            ' An existing record (id above 0) with no tracked edits is not saved, while a new
            ' record is saved even untouched, since _Validate already required a name.
            If _reason.id > 0 AndAlso Not _monitor.Edited Then
                MessageInformation.ShowDialog("Unsaved", "There are no changes to save.")
            Else
                _reason.Save(Logic.User.current.username)
                _monitor.SignalSave([btnSave])
                ' Reloading by the saved id refreshes the entered and edited fields and resets the
                ' monitor.
                LoadById(_reason.id)
            End If
        Catch ex As Exception
            Me.HandleException("Error saving contract end reason.", ex)
        End Try
    End Sub

    Private Sub ddlReason_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim reasonId As Integer = ddlReason.SelectedId
        ' Id 0 is the blank leading entry.
        If reasonId = 0 Then
            LoadNew()
        Else
            LoadById(reasonId)
        End If
    End Sub


#Region "Validation"
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        ' Checks the name on every keystroke so Save toggles immediately.
        validator.SetError(txtName, If(txtName.Text.Length = 0, "required", Nothing))
        [btnSave].Enabled = Not validator.HasErrors
    End Sub
#End Region


#Region "Functionality"
    Public Sub LoadById(reasonId As Integer)
        btnNew.Enabled = True
        ' New and Delete are enabled only while an existing record is loaded; LoadNew disables
        ' both.
        btnDelete.Enabled = True

        _reason = New Logic.ContractEndReason(reasonId)
        _FillData()
        ' Reset comes after _FillData so that filling the fields is not counted as a user edit.
        _monitor.Reset()
    End Sub

    Public Sub LoadNew()
        btnNew.Enabled = False
        btnDelete.Enabled = False
        _reason = New Logic.ContractEndReason
        _FillData()
        _monitor.Reset()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Administrative Item Entry/Edit") Then
            If Me.IsHandleCreated Then
                Me.Close()
            Else
                AddHandler Me.Shown, Sub(sender, e) Me.Close()
            End If
            Exit Sub
        End If
    End Sub
#End Region


#Region "Information Handling Functions"
    Private Sub _FillData()
        ' Detached so that SelectId below does not raise SelectedIndexChanged and trigger another
        ' load in the middle of this fill.
        RemoveHandler ddlReason.SelectedIndexChanged, _ddlReason_SelectedIndexChanged

        With _reason
            ddlReason.SelectId(.id, True)
            txtId.Text = .id
            txtName.Text = .name
            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
        End With
        ' Sets Save's enabled state for the loaded values, so a new record with an empty name
        ' starts with Save disabled.
        _Validate()

        AddHandler ddlReason.SelectedIndexChanged, _ddlReason_SelectedIndexChanged
    End Sub

    Private Sub _GetUserEdits()
        With _reason
            ' The name is the only user-editable value; the id and audit fields are display only.
            .name = txtName.Text
        End With
    End Sub

    Private Function _Validate() As Boolean
        ' Clearing first ensures errors left from a previous record do not linger.
        validator.Clear()

        If txtName.Text.Length = 0 Then
            validator.SetError(txtName, "required")
        End If

        [btnSave].Enabled = Not validator.HasErrors

        Return Not validator.HasErrors
    End Function
#End Region

End Class
