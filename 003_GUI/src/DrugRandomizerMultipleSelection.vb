' A form for checking several drug randomizer profiles, previewing one profile's settings and
' processing every checked profile in one batch. Loading fills the checked list with active
' profiles, and the handlers below read each item's Value as an integer profile id. Selecting an
' entry loads that profile into the settings group, or clears the group when nothing is selected.
' Processing asks for confirmation, then builds a pool and selection for each checked profile
' before saving any. It saves each one and exports two reports by the returned selection id.
Imports Logic

Partial Public Class DrugRandomizerMultipleSelection

    Private Sub DrugRandomizerMultipleSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Skips the profile query and permission work when the form is opened in the designer.
            If (Me.DesignMode Or System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime) Then Exit Sub
            'load the available profiles and add them to the listbox
            Dim profiles = DrugRandomizerProfile.ListActive
            Dim listItems As IEnumerable(Of ListItem) = profiles.Select(Function(profile) New ListItem(profile.Value, profile.Key))
            lstProfiles.Items.AddRange(listItems.ToArray)
            'update form per permissions
            Me.UpdatePerPermissions(User.current.GeneratePermissionFunc)
        Catch ex As Exception
            ' The form is closed after an error so it is never left half-loaded with a partial
            ' profile list.
            Me.HandleException("Error loading Drug Randomizer Multiple Selection", ex)
            Me.Close()
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Try
            YesNoPrompt.ShowDialog("Confirm Processing", "Are you sure you want to process all of the selected profiles?  If you click yes, a pool will be built and saved for each profile selected.", Nothing)
            ' The answer is read from YesNoPrompt's shared choice after the dialog closes, so
            ' ShowDialog must come first.
            If YesNoPrompt.choice Then
                'process selected profiles
                Me._ProcessProfiles()
                'report success
                MessageSuccess.ShowDialog("Processed", "The selected profiles have been processed.")
            End If
        Catch ex As Exception
            Me.HandleException("Error processing profiles.", ex)
        End Try
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        'set all items to checked
        For i As Integer = 0 To (lstProfiles.Items.Count - 1)
            lstProfiles.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        'set all items to unchecked
        For i As Integer = 0 To (lstProfiles.Items.Count - 1)
            lstProfiles.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub lstProfiles_SelectedIndexChanged() Handles lstProfiles.SelectedIndexChanged
        Try
            ' SelectedIndex is -1 when no entry is selected, which blanks the settings group
            ' instead of indexing the list.
            If (lstProfiles.SelectedIndex < 0) Then
                Me._ClearData()
            Else
                ' DirectCast throws if an item is not a ListItem; the Catch below then reports the
                ' error and closes the form.
                Dim profileId As Integer = DirectCast(lstProfiles.Items(lstProfiles.SelectedIndex), ListItem).Value
                Me._FillData(New DrugRandomizerProfile(profileId))
            End If
        Catch ex As Exception
            Me.HandleException("Error loading profile.", ex)
            Me.Close()
        End Try
    End Sub

    Private Sub _ClearData()
        grpSettings.Text = "Profile Settings:"
        txtOccurrence.Text = ""
        txtNextOccurrence.Text = ""
        dtTestDate.Text = ""
        txtDrugRatePercent.Text = ""
        txtDrugAlternates.Text = ""
        txtAlcoholRatePercent.Text = ""
        txtAlcoholAlternates.Text = ""
        txtDrugTest.Text = ""
        txtAlcoholTest.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing first means a field the profile does not set never keeps a value from the
    ''' previously selected profile.
    ''' </summary>
    Private Sub _FillData(profile As DrugRandomizerProfile)
        'reset data
        Me._ClearData()
        'fill in data
        With profile
            grpSettings.Text = "Profile Settings: " & profile.Name
            txtOccurrence.Text = .Occurrence
            txtNextOccurrence.Text = .NextOccurrence
            dtTestDate.Value = .NextOccurrence.Clip
            txtDrugRatePercent.Value = .DrugSelectionRate
            txtDrugAlternates.Value = .DrugAlternates
            txtAlcoholRatePercent.Value = .AlcoholSelectionRate
            txtAlcoholAlternates.Value = .AlcoholAlternates
            txtDrugTest.Text = .DrugTestTypeName
            txtAlcoholTest.Text = .AlcoholTestTypeName
        End With
    End Sub

    ''' <summary>
    ''' Works in two passes: every checked profile is built before any is saved, so an exception
    ''' while building stops the run with nothing saved. An exception in the save loop leaves the
    ''' earlier selections saved and their reports exported.
    ''' </summary>
    Private Sub _ProcessProfiles()
        'create a list of drug selections to keep track of what is going on
        Dim selections As New List(Of DrugSelection)
        'iterate thru checked profiles
        For i As Integer = 0 To (lstProfiles.Items.Count - 1)
            ' Only checked items count, not the highlighted entry shown in the settings group.
            If lstProfiles.GetItemChecked(i) Then
                'get profile data
                Dim profileId As Integer = DirectCast(lstProfiles.Items(i), ListItem).Value
                'process profile data
                Dim selection As New DrugSelection
                ' The same dtDueDate value is applied to every selection in the batch.
                selection.LoadProfile(profileId)
                'set the new due date
                selection.DueDate = Me.dtDueDate.Value
                'build pool
                selection.BuildPool()
                'build selection
                selection.BuildSelection()
                'save in the selection list
                selections.Add(selection)
            End If
        Next
        'save all drug selections and export reporting
        For Each selection As DrugSelection In selections
            selection.Notes = "DRUG RANDOMIZER"
            ' The id returned by SavePool is what both report exports are keyed on, so saving must
            ' come before exporting.
            Dim selectionId As Integer = selection.SavePool(User.current.username)
            'export reports
            ReportingClass.Reporting.DrugRandomizerSelectionDetailsReportExport(JR.CAMSReportingSetup, selectionId)
            ReportingClass.Reporting.DrugRandomizerSelectionNotificationReportExport(JR.CAMSReportingSetup, selectionId)
        Next
    End Sub

End Class
