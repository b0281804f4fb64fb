' Builds a random drug and alcohol test selection for one profile and lets the user save it. Build
' loads the chosen profile into a new DrugSelection, sets the due date, builds the pool and then
' the selections. It shows the pool size and the four driver-id lists, each joined to client,
' contract and masked SSN, in the four tabs. Save needs a finished build: it stores the pool, then
' exports two reports for the returned selection id.
Imports Logic

'Random selection for one profile: builds the profile's pool and its drug/alcohol selections and alternates
'(Logic.DrugSelection), shows them in the four result tabs, and saves them as a random test with its reports.
Public Class DrugRandomizerSelection
    Inherits Form

    ''' <summary>
    ''' Nothing until a build succeeds; Save stays disabled until then, which is what btnSave_Click
    ''' relies on.
    ''' </summary>
    Private _selection As DrugSelection
    Private ReadOnly bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .Padding = New Padding(6, 4, 6, 0)}
    Friend ddlProfile As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 250}
    ''' <summary>
    ''' Defaults to 30 days from today; the value is read only when Build is clicked.
    ''' </summary>
    Friend dtDueDate As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today.AddDays(30)}
    Friend WithEvents btnBuild As New Button With {.Text = "Build Selection", .AutoSize = True}
    Friend WithEvents btnSave As New Button With {.Text = "Save", .AutoSize = True, .Enabled = False}
    Friend tabDrug As New DrugRandomizerSelection_DrugSelections With {.Dock = DockStyle.Fill}
    Friend tabDrugAlternates As New DrugRandomizerSelection_DrugAlternates With {.Dock = DockStyle.Fill}
    Friend tabAlcohol As New DrugRandomizerSelection_AlcoholSelections With {.Dock = DockStyle.Fill}
    Friend tabAlcoholAlternates As New DrugRandomizerSelection_AlcoholAlternates With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Drug Randomizer Selection"
        Size = New Size(900, 560)
        Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
        ' The first tab is cast to Control so all four pairs share the type (String, Control).
        For Each page In {("Drug Selections", CType(tabDrug, Control)), ("Drug Alternates", tabDrugAlternates), ("Alcohol Selections", tabAlcohol), ("Alcohol Alternates", tabAlcoholAlternates)}
            Dim tab As New TabPage(page.Item1)
            tab.Controls.Add(page.Item2)
            tabs.TabPages.Add(tab)
        Next
        Controls.Add(tabs)
        bar.Controls.Add(New Label With {.Text = "Profile:", .AutoSize = True, .Margin = New Padding(6, 6, 0, 0)})
        bar.Controls.Add(ddlProfile)
        bar.Controls.Add(New Label With {.Text = "Due Date:", .AutoSize = True, .Margin = New Padding(6, 6, 0, 0)})
        bar.Controls.AddRange({dtDueDate, btnBuild, btnSave})
        ' The bar is added after the Fill-docked tabs, so the tabs fill only the space below it.
        Controls.Add(bar)
        ' Each item shows the profile's Value and carries its Key as the id.
        ddlProfile.Items.AddRange(DrugRandomizerProfile.ListActive().Select(Function(p) New ListItem(p.Value, p.Key)).ToArray())
    End Sub

    Private Sub btnBuild_Click(sender As Object, e As EventArgs) Handles btnBuild.Click
        Try
            If ddlProfile.SelectedId() = 0 Then
                MessageError.ShowDialog("Profile Required", "Select the profile to build the selection for.")
                Return
            End If
            ' A fresh DrugSelection per build discards any earlier one. The calls run in this
            ' order: profile, due date, pool, then selection.
            _selection = New DrugSelection
            _selection.LoadProfile(ddlProfile.SelectedId())
            _selection.DueDate = dtDueDate.Value
            _selection.BuildPool()
            _selection.BuildSelection()

            tabDrug.txtPoolSize.Text = _selection.PoolSize
            tabAlcohol.txtPoolSize.Text = _selection.PoolSize
            _Show(tabDrug.gvSelections, tabDrug.txtSelected, _selection.SelectedDrugIds)
            _Show(tabDrugAlternates.gvAlternates, tabDrugAlternates.txtSelected, _selection.SelectedAlternateDrugIds)
            _Show(tabAlcohol.gvSelections, tabAlcohol.txtSelected, _selection.SelectedAlcoholIds)
            _Show(tabAlcoholAlternates.gvAlternates, tabAlcoholAlternates.txtSelected, _selection.SelectedAlternateAlcoholIds)
            btnSave.Enabled = True
        Catch ex As Exception
            Me.HandleException("Error building the selection.", ex)
        End Try
    End Sub

    'The selected drivers as the tab's columns have them: client, contract, driver, masked SSN, driver id.
    Private Sub _Show(grid As DataGridView, txtSelected As TextBox, driverIds As List(Of Integer))
        grid.Rows.Clear()
        txtSelected.Text = driverIds.Count
        ' Returning early avoids running the query with an empty IN list.
        If driverIds.Count = 0 Then Return
        ' One parameter per id, named d0, d1 and so on; for example, ids {17, 42} give "IN
        ' (@d0,@d1)".
        Dim parameters = driverIds.Select(Function(id, i) New SqlParameter("d" & i, id)).ToArray()
        Dim rows = GridScreen.Query("SELECT ISNULL(Customer.Name,'') AS Client, Driver.ContractID, ISNULL(Driver.LastName,'') + ', ' + ISNULL(Driver.FirstName,'') AS Driver," &
            " dbo.MaskSocial(Driver.SSN) AS SSN, Driver.ID FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID" &
            " LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE Driver.ID IN (" & String.Join(",", parameters.Select(Function(p) "@" & p.ParameterName)) & ")" &
            " ORDER BY Client, Driver", parameters)
        For Each row As DataRow In rows.Rows
            grid.Rows.Add(row("Client"), row("ContractID"), row("Driver"), row("SSN"), row("ID"))
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            _selection.Notes = "DRUG RANDOMIZER"
            ' The notes are set before SavePool so they are stored with the pool, and the returned
            ' id feeds both report exports.
            Dim selectionId As Integer = _selection.SavePool(User.current.username)
            ReportingClass.Reporting.DrugRandomizerSelectionDetailsReportExport(JR.CAMSReportingSetup, selectionId)
            ReportingClass.Reporting.DrugRandomizerSelectionNotificationReportExport(JR.CAMSReportingSetup, selectionId)
            ' Disabled only after both exports succeed; a failure leaves Save enabled.
            btnSave.Enabled = False
            MessageSuccess.ShowDialog("Selection Saved", "The random selection has been saved.")
        Catch ex As Exception
            Me.HandleException("Error saving the selection.", ex)
        End Try
    End Sub
End Class
