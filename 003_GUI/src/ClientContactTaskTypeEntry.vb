' A form for viewing, creating, editing and deleting contact task types. Picking an entry in the
' type dropdown loads that type into the General and Pricing-by-State tab controls, and saving
' pulls the edits back out before persisting them. The task type with id 1 also gets a per-state,
' per-MVR-type price grid that is read and written with direct SQL against
' CustomerContactTaskPricingByState. A SaveMonitor tracks unsaved edits so the form can prompt
' before closing. Creation, deletion and update events are mirrored into the dropdown.
Imports Logic

Public Class ClientContactTaskTypeEntry

    Private _taskType As ContactTaskType
    ''' <summary>
    ''' Name of the tab that was selected before the current tab change, so
    ''' tabs_SelectedIndexChanged knows which tab's contents to read when leaving it.
    ''' </summary>
    Private _tabName As Object = "tabGeneral"
    Private _monitor As SaveMonitor

    Private WithEvents _eventsCTT As New ContactTaskType.DataEventing
    ''' <summary>
    ''' Kept as one delegate instance so _FillData can remove and re-add the same handler around its
    ''' programmatic changes.
    ''' </summary>
    Private _ddlType_SelectedIndexChanged As EventHandler

    Public Sub New()
        InitializeComponent()

        Me._ddlType_SelectedIndexChanged = AddressOf ddlType_SelectedIndexChanged

        ' The General tab reports its validity here. An invalid tab is flagged "required", and
        ' Save stays enabled only while the validator holds no errors at all.
        Me.tabGeneral_Contents.onValidation = Sub(isValid As Boolean)
                                                  Dim message = If(isValid, Nothing, "required")
                                                  Me.validator.SetError(Me.tabGeneral, message)
                                                  Me.btnSave.Enabled = Not Me.validator.HasErrors
                                              End Sub

        ' This runs before the window handle exists, so a missing permission defers the close to
        ' the Shown event.
        Me.UpdatePerPermissions(User.current.GeneratePermissionFunc)

        ' The blank item has id 0, which ddlType_SelectedIndexChanged treats as a request for a
        ' new task type.
        Me.ddlType.Items.AddRange(New ListItem() {New ListItem("", 0)}.Union(ContactTaskType.List().Select(Function(taskType) New ListItem(taskType.Value, taskType.Key))).ToArray)

        Me._monitor = New SaveMonitor(Me, Me.tabs)
    End Sub
    ''' <summary>
    ''' Keeps the dropdown's items matching task types created, deleted or renamed through
    ''' ContactTaskType.
    ''' </summary>
    Private Sub _eventsCTT_Creation(id As Integer, name As String) Handles _eventsCTT.Creation
        Me.ddlType.AddItem(id, name)
    End Sub
    Private Sub _eventsCTT_Deletion(id As Integer) Handles _eventsCTT.Deletion
        Me.ddlType.RemoveId(id)
    End Sub
    Private Sub _eventsCTT_Update(id As Integer, name As String) Handles _eventsCTT.Update
        Me.ddlType.UpdateItem(id, name)
    End Sub
    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With unsaved edits, declining the prompt cancels the close and leaves the event handlers
        ' attached.
        If Me._monitor.Edited Then
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the task type.  Do you want to close without saving?", Nothing)
            If YesNoPrompt.choice = False Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        RemoveHandler ContactTaskType.DataEventing.Creation, AddressOf _eventsCTT_Creation
        RemoveHandler ContactTaskType.DataEventing.Deletion, AddressOf _eventsCTT_Deletion
        RemoveHandler ContactTaskType.DataEventing.Update, AddressOf _eventsCTT_Update
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Using prompt As New YesNoPrompt
            prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this client contact task type?", Nothing)

            If prompt.choice Then
                Try
                    ' An InvalidOperationException is shown as a plain message. Any other
                    ' exception goes to HandleException.
                    Me._taskType.Delete()
                Catch ex As InvalidOperationException
                    MessageError.ShowDialog("Cannot Delete", ex.Message)
                Catch ex As Exception
                    Me.HandleException("Error deleting client contact task type.", ex)
                End Try

            End If

        End Using
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Me.LoadNew()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Save is refused while the validator holds any error.
        If Not Me._Validate() Then Exit Sub

        Try
            Me._GetUserEdits()
            ' Edits are copied into _taskType first. For id 1 the MVR grid is written and
            ' committed in its own transaction before Save is called.
            If Me._taskType.id = 1 Then Me.SaveMVRData()
            Me._taskType.Save(User.current.username)
            Me._monitor.SignalSave(Me.btnSave)
            ' Reloading after SignalSave refreshes the tabs from storage and resets the edit
            ' tracking.
            Me.LoadById(Me._taskType.id)
        Catch ex As Exception
            Me.HandleException("Error saving client contact task type.", ex)
        End Try

    End Sub
    ''' <summary>
    ''' Replaces every pricing row for this task: deletes them all, then inserts one row per grid
    ''' line, all in one transaction. On failure it rolls back and rethrows, so btnSave_Click
    ''' reports the error.
    ''' </summary>
    Private Sub SaveMVRData()
        Dim deleteSql = <![CDATA[
            DELETE FROM CustomerContactTaskPricingByState
            WHERE taskID=@TaskId 
            ]]>.Value

        Dim insertSql = <![CDATA[
            INSERT INTO CustomerContactTaskPricingByState (
                TaskID, State, Price, stateType,isDefault)
            VALUES (
               @taskId, @state, @price,@MVRType,@isDefault)
            ]]>.Value

        Dim cn As New SqlClient.SqlConnection(Database.ConnectionString)
        Dim tx As SqlClient.SqlTransaction = Nothing

        Try
            Dim cmd As SqlClient.SqlCommand
            cn.Open()
            tx = cn.BeginTransaction()
            cmd = New SqlClient.SqlCommand(deleteSql, cn, tx)
            cmd.Parameters.AddWithValue("taskId", Me._taskType.id)
            cmd.ExecuteNonQuery()

            ' The same command is reused, so taskId keeps its value from the delete. The other
            ' parameters are created once and reassigned for each row.
            cmd.CommandText = insertSql
            cmd.Parameters.AddWithValue("state", "")
            cmd.Parameters.AddWithValue("price", 0.0)
            cmd.Parameters.AddWithValue("MVRType", "")
            cmd.Parameters.AddWithValue("isDefault", 0)

            For Each row As DataGridViewRow In Me.gvMVRPrices.Rows
                Dim price As String = Logic.Conversion.ToString(row.Cells("colPrice").Value)
                Dim mvrType As String = Logic.Conversion.ToString(row.Cells("colType").Value)
                Dim isDefault As String = Logic.Conversion.ToString(row.Cells("colisDefault").Value)

                ' Example: price "12.50" with an empty type inserts price 12.5. An empty price
                ' with type "A" inserts a NULL price. A row with both empty is skipped.
                If IsNumeric(price) Or mvrType <> "" Then
                    cmd.Parameters("state").Value = row.Cells("colState").Value
                    If IsNumeric(price) Then
                        cmd.Parameters("price").Value = CDbl(price)
                    Else
                        cmd.Parameters("price").Value = DBNull.Value
                    End If

                    cmd.Parameters("MVRType").Value = mvrType
                    cmd.Parameters("isDefault").Value = isDefault

                    cmd.ExecuteNonQuery()
                End If
            Next
            tx.Commit()

        Catch ex As Exception
            ' tx is still Nothing if opening the connection or starting the transaction failed.
            If tx IsNot Nothing Then tx.Rollback()
            Throw
        Finally
            cn.Close()

        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub ddlType_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim taskTypeId As Integer = Me.ddlType.SelectedId()

        ' Id 0 is the blank first entry in the dropdown.
        If taskTypeId = 0 Then
            Me.LoadNew()
        Else
            Me.LoadById(taskTypeId)
        End If

    End Sub
    Private Sub tabs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabs.SelectedIndexChanged

        Dim newTabname = Me.tabs.SelectedTab.Name
        Select Case Me._tabName
            Case Is = "tabGeneral"

                Dim amount As String = Me.tabGeneral_Contents.txtBillableAmount.Text
                ' Leaving the General tab copies the billable amount into the task type. Text "25"
                ' is stored as 25, while "abc" becomes NaN.
                Me._taskType.billableAmount = If(IsNumeric(amount), amount, Double.NaN)

        End Select
        Me._tabName = newTabname
    End Sub

    Public Sub LoadById(typeId As Integer)
        Me.btnNew.Enabled = True
        Me.btnDelete.Enabled = True
        Me._taskType = New ContactTaskType(typeId)
        Me._FillData()
        ' The monitor is reset after filling, so the loaded values do not count as edits.
        Me._monitor.Reset()
    End Sub
    Public Sub LoadNew()
        ' New and Delete are disabled because the type has not been saved yet.
        Me.btnNew.Enabled = False
        Me.btnDelete.Enabled = False
        Me._taskType = New ContactTaskType()
        Me._FillData()
        Me._monitor.Reset()
    End Sub
    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

        ' Without this permission the form closes. If the handle is not created yet, the close
        ' waits until the form is shown.
        If permFunc.Invoke("Administrative Item Entry/Edit") = False Then
            If Me.IsHandleCreated Then
                Me.Close()
            Else
                AddHandler Me.Shown, Sub(s As Object, ev As EventArgs) Me.Close()
            End If
            Exit Sub
        End If

        Me.tabGeneral_Contents.UpdatePerPermissions(permFunc)
        Me.tabPricingByState_Contents.UpdatePerPermissions(permFunc)
    End Sub
    Private Sub _FillData()
        ' Detached so the dropdown changes made while filling do not re-enter LoadById or LoadNew.
        RemoveHandler Me.ddlType.SelectedIndexChanged, Me._ddlType_SelectedIndexChanged

        Me.tabGeneral_Contents.SetValues(Me._taskType)

        Me.gvMVRPrices.Rows.Clear()
        ' Only task type 1 uses the MVR grid. The query lists every state paired with each of its
        ' MVR types, plus any saved price and default flag for task 1.
        If Me._taskType.id = 1 Then

            Dim sql = "SELECT State.State,CustomerContactTaskPricingByState.ID,CustomerContactTaskPricingByState.Price,SuperVision_StateMvrTypes.mvrType,ISNULL(SuperVision_StateMvrTypes.mvrDesc,'') AS mvrDesc,ISNULL(CustomerContactTaskPricingByState.isDefault,0) AS isDefault
            FROM State LEFT JOIN SuperVision_StateMvrTypes ON State.State=SuperVision_StateMvrTypes.state
            LEFT JOIN CustomerContactTaskPricingByState ON State.State=CustomerContactTaskPricingByState.State AND SuperVision_StateMvrTypes.mvrType=CustomerContactTaskPricingByState.stateType
                AND CustomerContactTaskPricingByState.TaskID=@taskId
				where not SuperVision_StateMvrTypes.mvrType is null
            ORDER BY State.State,SuperVision_StateMvrTypes.mvrType"

            Using cn As New SqlClient.SqlConnection(Database.ConnectionString)

                cn.Open()
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("taskId", 1)
                Dim rs = cmd.ExecuteReader
                While rs.Read
                    ' The values must stay in the grid's column order, because Rows.Add assigns
                    ' them by column position.
                    Me.gvMVRPrices.Rows.Add(New Object() {rs("ID"), rs("State"), rs("MVRType"), rs("isDefault"), rs("Price"), rs("MVRDesc")})
                End While

            End Using

            ' For task type 1 the normal per-state price grid is emptied in favour of the MVR
            ' grid.
            Me.tabPricingByState_Contents.gvPrices.Rows.Clear()
            Me.gvMVRPrices.AutoResizeCells(True)
        Else
            Me.tabPricingByState_Contents.SetValues(Me._taskType)
        End If

        AddHandler Me.ddlType.SelectedIndexChanged, Me._ddlType_SelectedIndexChanged
    End Sub
    Private Sub _GetUserEdits()
        Me.tabGeneral_Contents.GetUserEdits()
        Me.tabPricingByState_Contents.GetUserEdits()
    End Sub
    Private Function _Validate() As Boolean

        ' The validator is only read here, not re-run. Its errors come from the earlier
        ' onValidation callbacks.
        Me.btnSave.Enabled = Not Me.validator.HasErrors()

        Return Not Me.validator.HasErrors
    End Function
End Class
