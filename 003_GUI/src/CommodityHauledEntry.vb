' A Windows Forms editor for commodity hauled records: choosing a dropdown item loads that record
' into the text boxes, and the blank item starts a new one. Save copies the edited name and
' description back into the object, persists it and reloads it. Data events from CommodityHauled
' keep the dropdown in step with creations, deletions and renames made elsewhere. The SaveMonitor
' is reset after each load, and its Edited flag guards closing and saving when nothing changed.
Imports Logic

Public Class CommodityHauledEntry
    Private _commodity As CommodityHauled
    Private _monitor As SaveMonitor
    Private WithEvents _eventsCH As New CommodityHauled.DataEventing
    ''' <summary>
    ''' Kept in a field so _FillData can detach and reattach the same handler. It has no Handles
    ''' clause, so it is first attached by _FillData, after a LoadById or LoadNew call.
    ''' </summary>
    Private _ddlCommodity_SelectedIndexChanged As EventHandler

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ddlCommodity_SelectedIndexChanged = AddressOf ddlCommodity_SelectedIndexChanged
        ' The blank first item has id 0, which the selection handler treats as a new record.
        ddlCommodity.Items.AddRange(
            {New ListItem("", 0)}.
            Union(CommodityHauled.List().Select(Function(commodity) New ListItem(commodity.Value, commodity.Key))).
            ToArray()
        )

        ' Runs before the handle exists, so a user without permission has the close deferred until
        ' the form is shown.
        UpdatePerPermissions(User.Current.GeneratePermissionFunc())
        _monitor = New SaveMonitor(Me, GroupBox1)
    End Sub

    Private Sub _eventsCH_Creation(id As Integer, name As String) Handles _eventsCH.Creation
        ddlCommodity.AddItem(id, name)
    End Sub

    Private Sub _eventsCH_Deletion(id As Integer) Handles _eventsCH.Deletion
        ddlCommodity.RemoveId(id)
    End Sub

    Private Sub _eventsCH_Update(id As Integer, name As String) Handles _eventsCH.Update
        ddlCommodity.UpdateItem(id, name)
    End Sub

    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _monitor.Edited Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the commodity hauled.  Do you want to close without saving?", Nothing)
            If Not YesNoPrompt.Choice Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Reached only once the close is confirmed, so a cancelled close keeps the dropdown in
        ' sync.
        RemoveHandler CommodityHauled.DataEventing.Creation, AddressOf _eventsCH_Creation
        RemoveHandler CommodityHauled.DataEventing.Deletion, AddressOf _eventsCH_Deletion
        RemoveHandler CommodityHauled.DataEventing.Update, AddressOf _eventsCH_Update
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this commodity hauled?", Nothing)
        If YesNoPrompt.Choice Then
            Try
                _commodity.Delete()
            Catch ex As InvalidOperationException
                ' An InvalidOperationException carries a message for the user; any other failure
                ' goes to HandleException.
                MessageError.ShowDialog("Cannot Delete", ex.Message)
            Catch ex As Exception
                Me.HandleException("Error deleting commodity hauled", ex)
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
        If Not _Validate() Then Return

        Try
            _GetUserEdits()
            ' A record with id 0 or less is saved even without edits; an existing record with no
            ' edits is refused.
            If _commodity.id > 0 AndAlso Not _monitor.Edited Then
                MessageInformation.ShowDialog("Unsaved", "There are no changes to save.")
                Return
            End If
            _commodity.Save(User.Current.username)
            _monitor.SignalSave(btnSave)
            ' Reloading by the id held after Save refreshes the audit fields and resets the
            ' monitor.
            LoadById(_commodity.id)
        Catch ex As Exception
            Me.HandleException("Error saving commodity hauled.", ex)
        End Try
    End Sub

    Private Sub ddlCommodity_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim commodityId = ddlCommodity.SelectedId
        If commodityId = 0 Then
            LoadNew()
        Else
            LoadById(commodityId)
        End If
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        ' Keeps Save disabled while the name is empty as the user types.
        validator.SetError(txtName, If(txtName.Text.Length = 0, "required", Nothing))
        btnSave.Enabled = Not validator.HasErrors()
    End Sub

    Public Sub LoadById(commodityId As Integer)
        ' Delete and New apply only to a stored record, so LoadNew disables them again.
        btnNew.Enabled = True
        btnDelete.Enabled = True

        _commodity = New CommodityHauled(commodityId)
        _FillData()
        _monitor.Reset()
    End Sub

    Public Sub LoadNew()
        btnNew.Enabled = False
        btnDelete.Enabled = False

        _commodity = New CommodityHauled()
        _FillData()
        _monitor.Reset()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Administrative Item Entry/Edit") Then
            If IsHandleCreated Then Me.Close() Else AddHandler Me.Shown, Sub(s, ev) Me.Close()
        End If
    End Sub

    Private Sub _FillData()
        ' set off events to prevent recursive loop
        RemoveHandler ddlCommodity.SelectedIndexChanged, _ddlCommodity_SelectedIndexChanged

        With _commodity
            ' Selecting the id would otherwise fire SelectedIndexChanged and reload the record
            ' again, which is why the handler is detached above.
            ddlCommodity.SelectId(.id, True)

            txtId.Text = .id
            txtName.Text = .name
            txtDescription.Text = .description
            txtEntered.Text = .enteredBy & " - " & .enteredDate
            txtEdited.Text = .editedBy & " - " & .editedDate
        End With

        ' Refreshes the error marker and Save button state for the newly loaded name.
        _Validate()

        ' set events back on
        AddHandler ddlCommodity.SelectedIndexChanged, _ddlCommodity_SelectedIndexChanged
    End Sub

    Private Sub _GetUserEdits()
        With _commodity
            .name = txtName.Text
            .description = txtDescription.Text
        End With
    End Sub

    Private Function _Validate() As Boolean
        ' Cleared first so an error from an earlier name does not linger.
        validator.Clear()

        If txtName.Text.Length = 0 Then validator.SetError(txtName, "required")

        btnSave.Enabled = Not validator.HasErrors()
        Return Not validator.HasErrors()
    End Function
End Class
