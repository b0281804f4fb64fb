''' <summary>
''' A form for loading, creating, editing, saving and deleting one drug randomizer profile at a
''' time. A profile is loaded by id or created empty, copied into the controls by _FillData, and
''' copied back by _GetUserEdits just before Save. The profile dropdown chooses which profile loads.
''' Its change handler is detached while a profile loads, so filling the controls cannot start
''' another load. After a save or delete, the dropdowns are rebuilt and the form reloads the saved
''' profile or a new one.
''' </summary>
Public Class DrugRandomizerProfileEntry
    Dim _profile As Logic.DrugRandomizerProfile
    ''' <summary>
    ''' Signalled with the save button after each successful save.
    ''' </summary>
    Dim _monitor As New SaveMonitor(Me, Nothing)

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub LoadById(ByVal profileId As Integer)
        ' Removing a handler that is not attached does nothing, so the first call is harmless. The
        ' handler is attached only here and in LoadNew, so the profile dropdown has no effect
        ' until one of them has run.
        RemoveHandler ddlProfile.SelectedIndexChanged, AddressOf ddlProfile_SelectedIndexChanged
        _profile = New Logic.DrugRandomizerProfile(profileId)
        _FillData()
        AddHandler ddlProfile.SelectedIndexChanged, AddressOf ddlProfile_SelectedIndexChanged
    End Sub

    Public Sub LoadNew()
        RemoveHandler ddlProfile.SelectedIndexChanged, AddressOf ddlProfile_SelectedIndexChanged
        _profile = New Logic.DrugRandomizerProfile
        _FillData()
        AddHandler ddlProfile.SelectedIndexChanged, AddressOf ddlProfile_SelectedIndexChanged
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' A missing entry/edit permission closes the form at once, and the delete permission is
        ' not checked.
        If permFunc.Invoke("Drug Randomizer Profile Entry/Edit") = False Then : Me.Close() : Exit Sub : End If

        btnDelete.HasPermission = permFunc.Invoke("Delete Drug Profile")
    End Sub

#Region " Form Event Handlers "

    Private Sub DrugRandomizerProfileEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _RefreshDropdowns()

            UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc)
        Catch ex As Exception
            ' Any failure while filling dropdowns or checking permissions is reported, and then
            ' the form closes.
            Me.HandleException("Error loading Drug Randomizer Profile Entry.", ex)
            Me.Close()
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to premanently delete the selected profile?", Nothing)
            ' Declining the prompt leaves the profile untouched.
            If YesNoPrompt.choice = False Then : Exit Sub : End If

            _profile.Delete()
            MessageSuccess.ShowDialog("Deleted", "The Drug Randomizer Profile has been deleted.")
            ' The dropdowns are rebuilt first so the deleted profile leaves the list, and then a
            ' blank profile is shown.
            _RefreshDropdowns()
            LoadNew()
        Catch ioEx As InvalidOperationException
            MessageError.ShowDialog("Cannot Delete Profile", ioEx.Message)
        Catch ex As Exception
            Me.HandleException("Error deleting profile.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        LoadNew()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            _GetUserEdits()
            _profile.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            ' The id is read after Save, so a new profile is reloaded under the id it was just
            ' given.
            Dim savedId = _profile.Id
            _RefreshDropdowns()
            LoadById(savedId)
        Catch ex As Exception
            Me.HandleException("Error saving profile.", ex)
        End Try
    End Sub

    Private Sub ddlProfile_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim id = ddlProfile.SelectedId
        ' An id of 0 starts a new profile instead of loading one.
        If id <> 0 Then : LoadById(id) : Else : LoadNew() : End If
    End Sub

#End Region

#Region " User Interface Methods "

    Private Sub _FillData()
        With _profile
            txtId.Text = .Id

            txtName.Text = .Name
            ddlOccurrence.Text = .Occurrence
            ' NextOccurrence is passed through Clip for display, and _GetUserEdits applies Unclip
            ' when reading it back.
            dtNextOccurrence.Value = .NextOccurrence.Clip
            txtAnnualDrugSelectionRate.Value = .DrugSelectionRate
            ddlDrugTestType.SelectId(.DrugTestTypeId, True)
            txtDrugSelectionAlternates.Value = .DrugAlternates

            txtAnnualAlcoholSelectionRate.Value = .AlcoholSelectionRate
            ddlAlcoholTestType.SelectId(.AlcoholTestTypeId, True)
            txtAlcoholSelectionAlternates.Value = .AlcoholAlternates

            chkInactive.Checked = .Inactive
        End With
    End Sub

    ''' <summary>
    ''' Only changes the in-memory profile. Nothing is stored until Save is called.
    ''' </summary>
    Private Sub _GetUserEdits()
        With _profile
            .Name = txtName.Text
            .Occurrence = ddlOccurrence.Text
            .NextOccurrence = dtNextOccurrence.Value.Unclip
            .DrugSelectionRate = txtAnnualDrugSelectionRate.Value
            .DrugTestTypeId = ddlDrugTestType.SelectedId
            .DrugAlternates = txtDrugSelectionAlternates.Value
            .AlcoholSelectionRate = txtAnnualAlcoholSelectionRate.Value
            .AlcoholTestTypeId = ddlAlcoholTestType.SelectedId
            .AlcoholAlternates = txtAlcoholSelectionAlternates.Value

            .Inactive = chkInactive.Checked
        End With
    End Sub

    ''' <summary>
    ''' Clearing the test-type lists drops their selections, so the current profile's types are
    ''' reselected. _profile is Nothing until LoadById or LoadNew has run, and then there is nothing
    ''' to reselect.
    ''' </summary>
    Private Sub _RefreshDropdowns()
        ddlAlcoholTestType.Items.Clear()
        ddlDrugTestType.Items.Clear()

        Dim dict = Logic.DrugAlcoholTestType.List
        ' Both lists are filled from the same dictionary, with the value as the display text and
        ' the key as the id.
        ddlAlcoholTestType.Items.AddRange((From type In dict Select New ListItem(type.Value, type.Key)).ToArray)
        ddlDrugTestType.Items.AddRange((From type In dict Select New ListItem(type.Value, type.Key)).ToArray)
        If _profile IsNot Nothing Then
            ddlDrugTestType.SelectId(_profile.DrugTestTypeId, True)
            ddlAlcoholTestType.SelectId(_profile.AlcoholTestTypeId, True)
        End If

        ddlProfile.Items.Clear()
        If chkActiveOnly.Checked Then
            Dim profiles = From profile In Logic.DrugRandomizerProfile.ListActive Select New ListItem(profile.Value, profile.Key)
            ' A blank entry comes before the listed profiles.
            ddlProfile.Items.AddRange(
                (New ListItem() {New ListItem()}).Concat(profiles).ToArray)
        Else
            Dim profiles = From profile In Logic.DrugRandomizerProfile.ListAll Select New ListItem(profile.Value, profile.Key)
            ddlProfile.Items.AddRange(
                (New ListItem() {New ListItem()}).Concat(profiles).ToArray)
        End If
    End Sub

    ''' <summary>
    ''' Toggling the filter rebuilds every dropdown, not only the profile list.
    ''' </summary>
    Private Sub chkActiveOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveOnly.CheckedChanged
        _RefreshDropdowns()
    End Sub

#End Region

End Class
