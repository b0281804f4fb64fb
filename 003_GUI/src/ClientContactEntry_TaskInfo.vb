' Edits the task list of one customer contact: a grid of task rows beside an editor panel that
' creates, updates or deletes one row at a time. SetValues takes the contact and fills the grid
' from CustomerContactTask, or clears it when the contact id is 0, then puts the editor in create
' mode. Choosing a category loads that contract's items into ddlItem and caches each item's dates,
' check and licence state in lists whose positions match the drop-down's items. Create/Update
' writes the editor back into a grid row and, for Vehicle and Driver items, writes changed fields
' straight to the database and logs them. Deletions, touched categories and hasChanged are
' collected for other code to read, and the grid's SelectionChanged handler is detached around
' programmatic grid changes.
Imports System.Data.SqlClient
Imports Logic

Public Class ClientContactEntry_TaskInfo

    ''' <summary>
    ''' Set to True by create, update, delete, New and AddTask, and reset to False only by
    ''' SetValues.
    ''' </summary>
    Public Property hasChanged As Boolean = False

    ''' <summary>
    ''' Supplies the id that filters the task query and the contractID that filters every item
    ''' query, so SetValues must run before a category is chosen.
    ''' </summary>
    Private _contact As CustomerContact

    ''' <summary>
    ''' Last selected grid cell. It is used to tell whether the selected row really changed and to
    ''' restore a selection when the grid ends up with none.
    ''' </summary>
    Private _gvTasks_CurrentCell_old As DataGridViewCell
    ''' <summary>
    ''' Set when rows change while the grid is hidden, because the resize is put off until
    ''' Me_VisibleChanged.
    ''' </summary>
    Private _gvTasks_NeedsResized As Boolean = False

    ''' <summary>
    ''' Category names whose items had a task created or updated. The HashSet keeps each name once,
    ''' so two updates under "Vehicle" leave a single entry.
    ''' </summary>
    Public Property taskUpdates As New HashSet(Of String)
    ''' <summary>
    ''' Ids of rows removed with Delete. Only this list is changed; nothing in this control deletes
    ''' database rows.
    ''' </summary>
    Public Property _taskDeletions As New List(Of Integer)

    'Item -> (values)
    Private _itemDates As List(Of Date)() = New List(Of Date)() {
        New List(Of Date), ' PAIDue OR MVRExpire
        New List(Of Date), ' MCExpire
        New List(Of Date) ' MCMVRExpire 
    }
    ''' <summary>
    ''' Filled only for Vehicle (DocPAI) and Driver (DocMedCard) items, in the same read loop as
    ''' ddlItem, so index i belongs to ddlItem item i.
    ''' </summary>
    Private _itemChecks As New List(Of Boolean) ' DocPAI OR DocMedCard
    ''' <summary>
    ''' Driver items only, kept in step with ddlItem in the same way.
    ''' </summary>
    Private _itemStates As New List(Of String) ' DLState

    ''' <summary>
    ''' Snapshot of the item's values taken when the item is selected. _UpdateTask compares the
    ''' editor against these and writes only the fields that differ.
    ''' </summary>
    Private _chkDocMedCard2 As Boolean
    Private _chkDocPAI2 As Boolean
    Private _dtMC2 As Date
    Private _dtMCMVR2 As Date
    Private _dtMVR2 As Date
    Private _dtPAI2 As Date

    ''' <summary>
    ''' The handler is kept in one field so every RemoveHandler and AddHandler pair works on the
    ''' same delegate.
    ''' </summary>
    Private _gvTasks_SelectionChanged As EventHandler

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Inside the designer there is no logged-in user or database, so the runtime setup below
        ' is skipped. The LicenseManager test also covers the constructor, where DesignMode is not
        ' yet True.
        If Me.DesignMode Or ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Designtime Then Return

        reminder.SetReminder(txtPriceOverride, "Leave this field blank unless you need to override the price.")

        _gvTasks_SelectionChanged = AddressOf gvTasks_SelectionChanged

        UpdatePerPermissions(User.current.GeneratePermissionFunc())

        '' States
        ddlState.Items.AddRange({""}.Concat(State.List()).ToArray())

        '' Task Types
        ddlTasks.Items.AddRange({New ListItem()}.Concat(ContactTaskType.List() _
            .Select(Function(task) New ListItem(task.Value, task.Key))).ToArray())
    End Sub

    ''' <summary>
    ''' Finishes an AutoResizeCells that _FillTasks or SetValues put off while the grid was hidden.
    ''' </summary>
    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If _gvTasks_NeedsResized Then
            gvTasks.AutoResizeCells(True)
            _gvTasks_NeedsResized = False
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Works on the row that owns the current cell, the same row the editor is showing.
        Dim row = gvTasks.CurrentCell.OwningRow
        Dim invoiceId As String = Logic.Conversion.ToString(row.Cells("colInvoice").Value)
        Dim id = CInt(row.Cells("colId").Value)

        ' A row with any invoice text has been billed and is never removed.
        If Not String.IsNullOrEmpty(invoiceId) Then
            FormRegistry.Get("MessageInformation").ShowDialog("Unable to Delete", "This task has been billed and so cannot be deleted.")
        Else
            FormRegistry.Get("YesNoPrompt").ShowDialog("Confirm Deletion", "Are you sure you want to delete the selected Task?", Nothing)

            ' The answer is read from the same registry form after the dialog closes. A "No"
            ' leaves the grid and the deletion list untouched.
            If Not FormRegistry.Get("YesNoPrompt").choice Then Return

            ' A row created in this session still has id 0, so deleting it adds 0 to the list.
            _taskDeletions.Add(id)

            gvTasks.Rows.Remove(row)
            hasChanged = True

            ' Returns the editor to create mode, since the row it showed is gone.
            _LoadNewTask()

        End If

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        _LoadNewTask()
        hasChanged = True

    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        _UpdateTask()
        hasChanged = True

    End Sub

    ''' <summary>
    ''' Resets the Vehicle and Driver fields and the item caches before refilling, so values from
    ''' the previous category can never stay paired with the wrong items.
    ''' </summary>
    Private Sub ddlCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlCategory.SelectedIndexChanged
        '' Update GUI for selected category
        chkMedicalCard.Enabled = False
        chkMedicalCard.Checked = False
        chkPai.Enabled = False
        chkPai.Checked = False
        dtMvrExpire.Enabled = False
        dtMvrExpire.Value = NullDate
        dtPaiDue.Enabled = False
        dtPaiDue.Value = NullDate
        ddlState.Enabled = False
        dtMcExpire.Enabled = False
        dtMcExpire.Value = NullDate
        dtMcMvrExpire.Enabled = False
        dtMcMvrExpire.Value = NullDate

        ' The item list and all cached lists are cleared together to keep their indexes aligned.
        ddlItem.Items.Clear()
        ddlItem.Text = ""

        _itemDates(0).Clear()
        _itemDates(1).Clear()
        _itemDates(2).Clear()
        _itemChecks.Clear()
        _itemStates.Clear()

        '' Fill item drop down box
        Select Case ddlCategory.Text

            ' Items read as description and id, for example "Brakes - 42", with the issue id as
            ' the value.
            Case "Issue"

                ' Each query is filtered by @contractId, which _LoadItems binds from the current
                ' contact.
                Me._LoadItems("
                    SELECT Issues.ID As IssueId, ItemDesc + ' - ' + CONVERT(VARCHAR, Issues.ID)
                    FROM Issues
                    LEFT JOIN ServiceContract ON Issues.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE Issues.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, Issues.ItemDesc",
                    Sub(dReader)
                        Me.ddlItem.Items.Add(New ListItem(dReader.Item(1), dReader.Item(0)))
                    End Sub
                )

            ' Besides the unit, each vehicle caches its PAI due date (through Clip) and DocPAI
            ' flag for ddlItem_SelectedIndexChanged.
            Case "Vehicle"

                _LoadItems("
                    SELECT Vehicle.ID AS VehicleID, ServiceContract.ID, Vehicle.Unit,
                        Customer.Name, Vehicle.PAIDue AS PAIDue, Vehicle.DocPAI
                    FROM Vehicle
                    LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE Vehicle.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, Vehicle.Unit, Vehicle.ID",
                    Sub(dReader)
                        ddlItem.Items.Add(New ListItem(dReader.Item("Unit"), dReader.Item("VehicleID")))
                        _itemDates(0).Add(Logic.Conversion.ToDate(dReader.Item("PAIDue")).Clip())
                        _itemChecks.Add(Logic.Conversion.ToBoolean(dReader.Item("DocPAI")))
                    End Sub
                )

            ' Driver rows cache three dates, the DocMedCard flag and the licence state, each in
            ' the list slot matching the drop-down entry.
            Case "Driver"

                Me._LoadItems("
                    SELECT Driver.ID AS DriverID, ServiceContract.ID, 
                        Driver.FirstName, Driver.LastName, Driver.MiddleName, ISNULL(Driver.Suffix, '') AS Suffix,
                        Customer.Name, Driver.MVRExpire, Driver.MCExpire, Driver.MCMVRExpire,
                        ISNULL(Driver.DocMedCard, 0) AS DocMedCard,
                        ISNULL(DLState, '') AS DLState
                    FROM Driver
                    LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE Driver.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, Driver.LastName, Driver.FirstName, Driver.ID",
                    Sub(dReader)
                        ' Add Driver
                        Dim name = dReader.Item("LastName") & ", " & dReader.Item("FirstName") & " " & dReader.Item("MiddleName") &
                        If(dReader.Item("Suffix") = "", "", " (" & dReader.Item("Suffix") & ")")
                        ' Display text is "Last, First Middle", followed by " (Suffix)" only when
                        ' the suffix is not empty. ISNULL in the query turns a missing suffix into
                        ' ''.
                        Me.ddlItem.Items.Add(New ListItem(name, dReader.Item("DriverID")))

                        ' Add Dates
                        Me._itemDates(0).Add(Logic.Conversion.ToDate(dReader.Item("MVRExpire")).Clip())
                        ' Slot 0 holds MVRExpire for drivers but PAIDue for vehicles, so its
                        ' meaning depends on the category.
                        Me._itemDates(1).Add(Logic.Conversion.ToDate(dReader.Item("MCExpire")).Clip())
                        Me._itemDates(2).Add(Logic.Conversion.ToDate(dReader.Item("MCMVRExpire")).Clip())

                        ' Add Bool
                        Me._itemChecks.Add(dReader.Item("DocMedCard"))

                        ' Add DL State
                        Me._itemStates.Add(dReader.Item("DLState"))
                    End Sub
                )

            ' Accidents, roadside inspections and drug tests are shown as "DriverName - date" and
            ' cache nothing else.
            Case "Accident"

                Me._LoadItems("
                    SELECT Accident.ID AS AccidentID, ServiceContract.ID,
                        Accident.DriverName, Accident.AccidentDate, Customer.Name
                    FROM Accident
                    LEFT JOIN ServiceContract ON Accident.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
                    WHERE Accident.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, Accident.DriverName, 
                        Accident.AccidentDate, Accident.ID", Sub(dReader)
                                                                 Me.ddlItem.Items.Add(
                                                                    New ListItem(
                                                                        dReader.Item("DriverName") & " - " &
                                                                        dReader.Item("AccidentDate"),
                                                                        dReader("AccidentID")
                                                                    )
                                                                 )
                                                             End Sub)

            Case "Roadside Inspection"

                Me._LoadItems("
                    SELECT RoadsideInspection.ID AS InspectionID, ServiceContract.ID,
                        RoadsideInspection.DriverName, RoadsideInspection.InspectionDate,
                        Customer.Name
                    FROM RoadsideInspection
                    LEFT JOIN ServiceContract ON RoadsideInspection.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE RoadsideInspection.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, RoadsideInspection.DriverName,
                        RoadsideInspection.InspectionDate, RoadsideInspection.ID", Sub(dReader)
                        Me.ddlItem.Items.Add(New ListItem(
                            dReader.Item("DriverName") & " - " & dReader.Item("InspectionDate"),
                            dReader("InspectionID")
                            )
                        )
                    End Sub)

            Case "Drug & Alcohol Test"

                Me._LoadItems("
                    SELECT DrugAlcoholTest.ID AS TestID, ServiceContract.ID,
                        DrugAlcoholTest.DriverName, DrugAlcoholTest.TestDate, Customer.Name
                    FROM DrugAlcoholTest
                    LEFT JOIN ServiceContract ON DrugAlcoholTest.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE DrugAlcoholTest.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, DrugAlcoholTest.DriverName, 
                        DrugAlcoholTest.TestDate, DrugAlcoholTest.ID", Sub(dReader)
                        Me.ddlItem.Items.Add(New ListItem(
                            dReader.Item("DriverName") & " - " & dReader.Item("TestDate"),
                            dReader("TestID")
                            )
                        )
                    End Sub)

            ' Registration documents show their type name and id, so two documents of the same
            ' type stay distinct.
            Case "Registration Document"

                Me._LoadItems("
                    SELECT RegistrationDoc.ID AS DocID, ServiceContract.ID,
                        RegistrationDocType.Name AS DocType, Customer.Name
                    FROM RegistrationDoc
                    LEFT JOIN ServiceContract ON RegistrationDoc.ContractID=ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    LEFT JOIN RegistrationDocType ON RegistrationDoc.TypeID=RegistrationDocType.ID
                    WHERE RegistrationDoc.ContractID=@contractId
                    ORDER BY Customer.Name, ServiceContract.ID, 
                        RegistrationDocType.Name, RegistrationDoc.ID", Sub(dReader)
                        Me.ddlItem.Items.Add(New ListItem(
                            dReader.Item("DocType") & " - " & dReader.Item("DocID"),
                            dReader("DocID")
                            )
                        )
                    End Sub)

            ' Newest scores come first, and the text is only the score date.
            Case "Safety Score"

                Me._LoadItems("
                    SELECT SafetyScore.ID AS ScoreID, ServiceContract.ID,
                        SafetyScore.ScoreDate, Customer.Name
                    FROM SafetyScore
                    LEFT JOIN ServiceContract ON SafetyScore.ContractID = ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE SafetyScore.ContractID = @contractId
                    ORDER BY Customer.Name, ServiceContract.ID,
                        SafetyScore.ScoreDate DESC, SafetyScore.ID", Sub(dReader)
                        ddlItem.Items.Add(New ListItem(
                            dReader("ScoreDate"),
                            dReader("ScoreID")
                            )
                        )
                    End Sub)

            ' Any other category, including the blank first entry, leaves the item list empty.
            Case Else
                ' Do nothing
        End Select

    End Sub

    ''' <summary>
    ''' Loads the cached values for the chosen item into the enabled fields and copies them into the
    ''' snapshot fields. Because the caches were filled in step with ddlItem, the selected index
    ''' finds the right entry. Text.Length is used as a Boolean, so an empty item text skips both
    ''' branches.
    ''' </summary>
    Private Sub ddlItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlItem.SelectedIndexChanged
        Dim index = ddlItem.SelectedIndex

        If ddlCategory.Text = "Vehicle" And ddlItem.Text.Length Then
            chkPai.Enabled = True
            dtPaiDue.Enabled = True

            chkPai.Checked = _itemChecks.Item(index)
            dtPaiDue.Value = _itemDates(0).Item(index)

            _chkDocPAI2 = chkPai.Checked
            _dtPAI2 = dtPaiDue.Value

        ElseIf ddlCategory.Text = "Driver" And ddlItem.Text.Length Then
            chkMedicalCard.Enabled = True
            ddlState.Enabled = True
            txtMVRType.Enabled = True
            dtMcExpire.Enabled = True
            dtMcMvrExpire.Enabled = True
            dtMvrExpire.Enabled = True

            chkMedicalCard.Checked = _itemChecks.Item(index)
            ddlState.Text = _itemStates.Item(index)
            dtMcExpire.Value = _itemDates(1).Item(index)
            dtMcMvrExpire.Value = _itemDates(2).Item(index)
            dtMvrExpire.Value = _itemDates(0).Item(index)

            _chkDocMedCard2 = chkMedicalCard.Checked
            _dtMC2 = dtMcExpire.Value
            _dtMCMVR2 = dtMcMvrExpire.Value
            _dtMVR2 = dtMvrExpire.Value
        End If
    End Sub

    ''' <summary>
    ''' Choosing the MVR task enables the state and MVR type fields even when the category is not
    ''' Driver. Nothing here disables them again, but _LoadNewTask does disable ddlState.
    ''' </summary>
    Private Sub ddlTasks_SelectedIndexChanged() Handles ddlTasks.SelectedIndexChanged
        If ddlTasks.Text = "Driver Qualification Services: Motor Vehicle Report (MVR)" Then
            ddlState.Enabled = True
            txtMVRType.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When the selection becomes empty, the previous cell is reselected, so the editor always has
    ''' a row to act on.
    ''' </summary>
    Private Sub gvTasks_SelectionChanged(sender As Object, e As EventArgs) Handles gvTasks.SelectionChanged
        If gvTasks.SelectedCells.Count = 0 Then
            gvTasks.SelectCell(_gvTasks_CurrentCell_old)
            Return
        End If

        Dim cell = gvTasks.SelectedCells(0)

        ' The task is reloaded only when the row changes. Moving between cells of the same row
        ' keeps unsaved editor input.
        If _gvTasks_CurrentCell_old Is Nothing OrElse cell.RowIndex <> _gvTasks_CurrentCell_old.RowIndex Then
            _LoadExistingTask(cell.OwningRow)
        End If

        _gvTasks_CurrentCell_old = cell
    End Sub

    ''' <summary>
    ''' Re-runs validation whenever any field that the rules depend on changes.
    ''' </summary>
    Private Sub validator_RequiredChanged(sender As Control, e As EventArgs) Handles _
        ddlState.SelectedIndexChanged, ddlCategory.SelectedIndexChanged, ddlItem.SelectedIndexChanged, ddlTasks.SelectedIndexChanged,
        txtQty.TextChanged
        _Validate()
    End Sub

    Public Sub AddTask(task As CustomerContactTask)
        ' Finds the display name by matching each ListItem's Value to task.TaskID. When no item
        ' matches, the name is Nothing.
        Dim taskName = ddlTasks.Items.Cast(Of Object) _
            .Select(Function(item) CType(item, ListItem)) _
            .Select(Function(item) item) _
            .FirstOrDefault(Function(item) item.Value = task.TaskID)?.Text

        ' The values follow the grid's column order, which _FillTasks and the cell indexes in
        ' _UpdateTask also assume: 0 id, 1 complete, 2 task name, 3 task id, 4 qty, 5 category, 6
        ' item, 7 item id, 8 notes, 9 invoice, 10 price, 11 MVR state, 12 MVR state type. The id 0
        ' marks the row as not yet stored.
        gvTasks.Rows.Add(
            0,
            task.Complete,
            taskName,
            task.TaskID,
            task.Qty,
            task.Category,
            task.ItemDesc,
            task.ItemId,
            task.Notes,
            task.InvoiceId,
            task.Price,
            task.MVRState,
            task.MVRStateType
        )

        hasChanged = True

    End Sub

    Public Sub SetValues(contact As CustomerContact)
        _contact = contact

        ' A contact with id 0 has no stored tasks, so the grid is only cleared and its resize is
        ' put off.
        If _contact.id = 0 Then
            gvTasks.Rows.Clear()
            _gvTasks_NeedsResized = True
        Else
            _FillTasks()
        End If

        ' Reset after loading, so filling the grid does not count as an edit.
        hasChanged = False

        _LoadNewTask()

    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

    End Sub

    Private Sub _FillTasks()
        ' Detached so that clearing and adding rows does not call _LoadExistingTask once for each
        ' row.
        RemoveHandler gvTasks.SelectionChanged, _gvTasks_SelectionChanged
        gvTasks.Rows.Clear()

        ' The XML literal holds a multi-line query, and .Value gives its plain text.
        Dim query = <![CDATA[
            SELECT Task.*, TaskType.Name aS TaskName
            FROM CustomerContactTask Task
            LEFT JOIN ContactTaskType TaskType ON Task.TaskID=TaskType.ID
            WHERE Task.ContactID=@contactId
            ORDER BY TaskType.Name, Category, ItemDesc
            ]]>.Value

        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlCommand(query, conn)
            cmd.Parameters.AddWithValue("contactId", _contact.id)
            Dim dReader = cmd.ExecuteReader()

            While dReader.Read()
                ' ItemId goes through Conversion.ToInteger so that a NULL item id still reaches
                ' the later CInt as an integer.
                gvTasks.Rows.Add(dReader.Item("ID"), dReader.Item("Complete"), dReader.Item("TaskName"),
                                    dReader("TaskID"), dReader.Item("Qty"),
                                    dReader.Item("Category"), dReader.Item("ItemDesc"), Logic.Conversion.ToInteger(dReader.Item("ItemId")),
                                    dReader.Item("Notes"), dReader.Item("InvoiceID"), dReader.Item("Price"), dReader.Item("MVRState"), dReader.Item("MVRStateType"))
            End While
        End Using

        ' AutoResizeCells is postponed when the grid is hidden, and Me_VisibleChanged finishes it
        ' later.
        If gvTasks.Visible Then
            gvTasks.AutoResizeCells(True)

        Else
            _gvTasks_NeedsResized = True

        End If

        AddHandler gvTasks.SelectionChanged, _gvTasks_SelectionChanged

    End Sub

    ''' <summary>
    ''' Copies one grid row into the editor. Setting ddlCategory.Text fires its
    ''' SelectedIndexChanged, which reloads that category's items before SelectId looks for the
    ''' item. Choosing the item then fills the cached Vehicle or Driver fields and their snapshots.
    ''' </summary>
    Private Sub _LoadExistingTask(row As DataGridViewRow)
        Dim id = CInt(row.Cells("colId").Value)
        Dim complete As Boolean = row.Cells("colComplete").Value
        Dim taskId As Integer = row.Cells("colTaskId").Value
        Dim qty As Double = row.Cells("colQty").Value
        Dim category As String = row.Cells("colCategory").Value
        Dim item As String = row.Cells("colItem").Value
        Dim itemId = CInt(row.Cells("colItemId").Value)
        Dim notes As String = row.Cells("colNotes").Value
        Dim invoice = CStr(Logic.Conversion.ToInteger(row.Cells("colInvoice").Value))
        ' A blank price cell becomes NaN instead of 0, so "no override" stays distinct from a zero
        ' price.
        Dim price As Double = If(Logic.Conversion.ToString(row.Cells("colPrice").Value) = "", Double.NaN, Logic.Conversion.ToDouble(row.Cells("colPrice").Value))
        Dim mvrState As String = Logic.Conversion.ToString(row.Cells("colMvrState").Value)
        Dim mvrStateType As String = Logic.Conversion.ToString(row.Cells("colMvrStateType").Value)

        ddlCategory.Text = category
        ddlItem.SelectId(itemId, True)

        ' The stored item is no longer in the reloaded list, so its saved description is shown as
        ' text.
        If ddlItem.SelectedId = 0 Then
            ddlItem.Text = item
        End If

        ddlTasks.SelectId(taskId, True)
        txtQty.Value = qty
        chkComplete.Checked = complete
        ddlState.Text = mvrState
        txtMVRType.Text = mvrStateType
        txtNotes.Text = notes
        txtPriceOverride.Value = price

        btnUpdate.Text = "Update"
        btnUpdate.Enabled = True
        btnDelete.Enabled = True
        btnNew.Enabled = True
        ' Hiding the new-row placeholder while an existing row is edited keeps Create from
        ' targeting it.
        gvTasks.AllowUserToAddRows = False
    End Sub

    Private Sub _LoadItems(query As String, onRead As _LoadItemsDelegate)
        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlCommand(query, conn)
            cmd.Parameters.AddWithValue("contractId", _contact.contractID)
            Dim dReader = cmd.ExecuteReader()

            While dReader.Read()
                onRead(dReader)
            End While

        End Using

    End Sub

    ''' <summary>
    ''' Clears the editor for a new task. The grid handler is detached so that selecting the
    ''' placeholder row does not load it as an existing task.
    ''' </summary>
    Private Sub _LoadNewTask()
        RemoveHandler gvTasks.SelectionChanged, _gvTasks_SelectionChanged
        gvTasks.ClearSelection()
        gvTasks.AllowUserToAddRows = True

        ' With AllowUserToAddRows on, NewRowIndex is the placeholder row, which _UpdateTask then
        ' treats as a new task.
        gvTasks.SelectRow(gvTasks.NewRowIndex)
        ' Recorded so that the next user selection is compared against the placeholder row.
        _gvTasks_CurrentCell_old = gvTasks.CurrentCell

        ' Index 0 is the blank category, and its change handler clears the items and all Vehicle
        ' and Driver fields.
        ddlCategory.SelectedIndex = 0
        chkComplete.Checked = True
        ddlItem.SelectId(0, True)
        ddlTasks.SelectId(0, True)
        txtNotes.Text = ""
        txtPriceOverride.Text = ""
        txtQty.Value = 1
        ddlState.Enabled = False

        btnUpdate.Text = "Create"
        btnUpdate.Enabled = True
        btnDelete.Enabled = False
        btnNew.Enabled = False

        AddHandler gvTasks.SelectionChanged, _gvTasks_SelectionChanged
    End Sub

    ''' <summary>
    ''' Records one field change against the current user, the category and the selected item id.
    ''' </summary>
    Private Sub _QuickLog(ByVal what As String, ByVal oldValue As Object, ByVal newValue As Object)

        Dim username = User.current.username
        Dim category = ddlCategory.Text
        Dim itemId = ddlItem.SelectedId

        Using logger As New EditLogger(username, category, itemId)
            logger.LogChange(what, oldValue, newValue)
        End Using

    End Sub

    ''' <summary>
    ''' Writes one column of the selected item's record at once, separate from saving the task list.
    ''' The table name is the category text in brackets with any "]" doubled, and EditedDate and
    ''' EditedBy are stamped at the same time.
    ''' </summary>
    Private Sub _QuickQuery(ByVal updating As String, ByVal value As Object)

        Dim strQry As String = "UPDATE [" & ddlCategory.Text.Replace("]", "]]") & "] SET " & updating & "=@value,EditedDate=GETDATE(),EditedBy=@username WHERE ID=@itemId"

        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlCommand(strQry, conn)
            cmd.Parameters.AddWithValue("value", value)
            cmd.Parameters.AddWithValue("username", User.current.username)
            cmd.Parameters.AddWithValue("itemId", ddlItem.SelectedId)
            cmd.ExecuteNonQuery()
        End Using

    End Sub

    ''' <summary>
    ''' Writes the editor into the current grid row, or into a new row when the placeholder is
    ''' current. Vehicle and Driver fields that changed are saved to their records and logged. A
    ''' task type must be chosen, since index 0 is the blank entry.
    ''' </summary>
    Private Sub _UpdateTask()

        If ddlTasks.SelectedIndex > 0 Then
            ' The $0 warnings below only inform the user; the update still goes ahead.
            If txtPriceOverride.Text.Length Then
                If JR.GetValue(txtPriceOverride.Text) = 0 Then
                    FormRegistry.Get("MessageInformation").ShowDialog("You have entered a $0 Price Override.", "You have entered a $0 Price Override.")
                End If
            End If

            Dim task As ContactTaskType = New ContactTaskType(ddlTasks.SelectedId)

            ' And evaluates both sides, so the override text is parsed even when the default
            ' amount is positive.
            If JR.GetValue(CStr(task.billableAmount)) <= 0 And JR.GetValue(txtPriceOverride.Text) = 0 Then
                FormRegistry.Get("MessageInformation").ShowDialog("$0 Default Item", "You have selected an item with a $0 Default Price.")
            End If

            task = Nothing

            Dim row = gvTasks.CurrentCell.OwningRow

            ' The placeholder row cannot be added to the grid itself, so a copy is filled and
            ' added instead.
            Dim selectedRow As DataGridViewRow = If(row.IsNewRow, row.Clone(), row)

            If row.IsNewRow Then
                ' Id 0 marks the copy as a task that is not stored yet.
                selectedRow.Cells(0).Value = 0 ' clear id
            End If

            selectedRow.Cells(1).Value = chkComplete.Checked
            selectedRow.Cells(2).Value = ddlTasks.Text
            selectedRow.Cells(3).Value = ddlTasks.SelectedId
            ' Cell 9 (invoice) is never written here, so an existing row keeps its billing
            ' reference.
            selectedRow.Cells(4).Value = txtQty.Text
            selectedRow.Cells(5).Value = ddlCategory.Text
            selectedRow.Cells(6).Value = ddlItem.Text
            selectedRow.Cells(7).Value = ddlItem.SelectedId
            selectedRow.Cells(8).Value = txtNotes.Text
            ' An empty override is stored as Nothing, which _LoadExistingTask later reads back as
            ' NaN.
            selectedRow.Cells(10).Value = If(txtPriceOverride.Text.Length, txtPriceOverride.Text, Nothing)
            selectedRow.Cells(11).Value = ddlState.Text
            selectedRow.Cells(12).Value = txtMVRType.Text

            ' The category text is recorded even when it is empty, because no category was chosen.
            taskUpdates.Add(ddlCategory.Text)

            ' Runs only for a selected item. Each changed field is saved, logged and copied into
            ' the date cache, so choosing the item again shows the new value.
            If ddlCategory.Text = "Vehicle" And ddlItem.SelectedIndex >= 0 Then

                If Not dtPaiDue.Value = _dtPAI2 Then
                    _QuickQuery("PAIDue", dtPaiDue.Value)
                    _QuickLog("PAI Due", _dtPAI2, dtPaiDue.Value)

                    _itemDates(0).Item(ddlItem.SelectedIndex) = dtPaiDue.Value

                End If

                If Not chkPai.Checked = _chkDocPAI2 Then
                    _QuickQuery("DocPAI", chkPai.Checked)
                    _QuickLog("Doc PAI", _chkDocPAI2, chkPai.Checked)
                End If

            ElseIf ddlCategory.Text = "Driver" And ddlItem.SelectedIndex >= 0 Then

                If Not dtMvrExpire.Value = _dtMVR2 Then
                    _QuickQuery("MVRExpire", dtMvrExpire.Value)
                    _QuickLog("MVR Expire", _dtMVR2, dtMvrExpire.Value)

                    _itemDates(0).Item(ddlItem.SelectedIndex) = dtMvrExpire.Value
                End If

                If Not dtMcExpire.Value = _dtMC2 Then
                    _QuickQuery("MCExpire", dtMcExpire.Value)
                    _QuickLog("MC Expire", _dtMC2, dtMcExpire.Value)

                    _itemDates(1).Item(ddlItem.SelectedIndex) = dtMcExpire.Value
                End If

                If Not dtMcMvrExpire.Value = _dtMCMVR2 Then
                    _QuickQuery("MCMVRExpire", dtMcMvrExpire.Value)
                    _QuickLog("MCMVR Expire", _dtMCMVR2, dtMcMvrExpire.Value)

                    _itemDates(2).Item(ddlItem.SelectedIndex) = dtMcMvrExpire.Value
                End If

                If Not chkMedicalCard.Checked = _chkDocMedCard2 Then
                    _QuickQuery("DocMedCard", chkMedicalCard.Checked)
                    _QuickLog("Doc Med Card", _chkDocMedCard2, chkMedicalCard.Checked)
                End If

            End If

            If row.IsNewRow Then
                ' Removing the placeholder before the add makes the copied row the last row of the
                ' grid.
                gvTasks.AllowUserToAddRows = False
                gvTasks.Rows.Add(selectedRow)

                '' Why BeginInvoke?
                '' Simply put, the gridView's values are Not updated by the time the below code is run
                ''      So, the current can't be selected.
                ''      BUT, the message queue is being processed When it's time to run this task, meaning the code Is
                ''          technically run after the gridview's values have changed
                Me.BeginInvoke(Sub() gvTasks.CurrentCell = selectedRow.Cells(1))
            End If

            ' Marks the control changed so the edit is seen as unsaved.
            hasChanged = True

        Else
            FormRegistry.Get("MessageInformation").ShowDialog("Unable to Update", "You must select an Invoice Task.")
        End If

    End Sub

    ''' <summary>
    ''' Sets or clears an error message for each required field.
    ''' </summary>
    Private Sub _Validate()

        ' The state is required only for the Driver category, and index 0 is the blank state.
        Dim error_state As String = If(((ddlState.SelectedIndex > 0) Or (Not ddlCategory.Text = "Driver")), Nothing, "required")
        validator.SetError(ddlState, error_state)

        ' SelectedIndex 0, the blank task entry, counts as missing.
        Dim error_task As String = If(ddlTasks.SelectedIndex, Nothing, "required")
        validator.SetError(ddlTasks, error_task)

        Dim error_qty As String = If(txtQty.Text.Length, Nothing, "required")
        validator.SetError(txtQty, error_qty)

        ' The item and category have to be filled in pairs or the user can skip along, not doing
        '   a thing.
        Dim error_itemAndCategory As String
        ' A category other than the blank first entry needs an item with a non-zero id. Both
        ' fields show the same message so the user sees they belong together.
        If (ddlCategory.SelectedIndex > 0 And ddlItem.SelectedId = 0) Then
            error_itemAndCategory = "If Category is selected, then Item is required."
        Else
            error_itemAndCategory = Nothing
        End If

        validator.SetError(ddlCategory, error_itemAndCategory)
        validator.SetError(ddlItem, error_itemAndCategory)
    End Sub

    Private Sub validator_RequiredChanged(sender As Object, e As EventArgs) Handles ddlState.SelectedIndexChanged, txtQty.TextChanged
        ' Do nothing
    End Sub

    Private Sub ddlTasks_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlTasks.SelectedIndexChanged
        ' Do nothing
    End Sub

    Private Sub ClientContactEntry_TaskInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Do nothing
    End Sub

    ''' <summary>
    ''' Callback used by _LoadItems. It receives the reader already positioned on the current row.
    ''' </summary>
    Private Delegate Sub _LoadItemsDelegate(dReader As SqlDataReader)

End Class
