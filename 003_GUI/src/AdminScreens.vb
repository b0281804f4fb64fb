' Setup and lookup screens that read and write the database directly through SQL. The
' GridScreen-based screens fill their grid with Fill, read the current row with Selected, and run
' their query again from their own buttons. The standalone forms lay out their own controls and
' use GridScreen.Query for the same SQL access. Drop-downs and checked lists hold ListItem values
' that carry record ids; the code treats a SelectedId of 0 as nothing chosen. The screens that
' save sets of rows replace the set whole: they delete what the table holds for the chosen key (or
' everything) and insert what the grid or list shows, three of the four inside one transaction.
Imports Logic

'The viewers and grid-edited setup screens that the Administrative and Help menus open.
Public Class ErrorLookup
    Inherits GridScreen
    Private ReadOnly txtRef As TextBox = AddToBar("Ref #:", New TextBox With {.Width = 80})

    Public Sub New()
        Text = "Error Code Lookup"
        AddButton("Lookup", Sub() _Lookup())
        ' Runs once at construction, so the screen opens already listing errors.
        _Lookup()
    End Sub

    'The error a dialog's "ref #" names, or the latest errors when none is given.
    Private Sub _Lookup()
        ' The SQL clause @id=0 OR ID=@id lets a zero parameter match every row, capped at the 500
        ' highest IDs. Any other value returns at most the one row with that ID; for example 1234
        ' shows only error 1234.
        Fill("SELECT TOP 500 ID AS [Ref #], dateLogged AS [Date], username AS [User], source AS [Source], message AS [Message] FROM ErrorLog" &
             " WHERE @id=0 OR ID=@id ORDER BY ID DESC", New SqlParameter("id", CInt(JR.GetValue(txtRef.Text))))
    End Sub
End Class

Public Class AutoServerEmailsSent
    Inherits GridScreen
    ''' <summary>
    ''' The range defaults to the last seven days up to today.
    ''' </summary>
    Private ReadOnly dtStart As DateTimePicker = AddToBar("From:", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today.AddDays(-7)})
    Private ReadOnly dtEnd As DateTimePicker = AddToBar("To:", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today})
    Private ReadOnly txtBody As New TextBox With {.Dock = DockStyle.Bottom, .Height = 150, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}

    Public Sub New()
        Text = "Emails Sent - Automation Server"
        Controls.Add(txtBody)
        AddButton("Refresh", Sub() _Refresh())
        _Refresh()
    End Sub

    Private Sub _Refresh()
        ' The end bound is the To day plus one, compared with <, so all of the To day counts; for
        ' example To = the 10th gives DateSent before the 11th at midnight. AND binds tighter than
        ' OR, so rows with a null DateSent appear whatever the range.
        Fill("SELECT ID, DateSent, EmailTo, EmailFromName, EmailSubject, EmailSent, ErrorMessage, ContractID, EmailBody FROM AutomationServer_EmailsSent" &
             " WHERE DateSent>=@start AND DateSent<@end OR DateSent IS NULL ORDER BY ID DESC",
             New SqlParameter("start", dtStart.Value.Date), New SqlParameter("end", dtEnd.Value.Date.AddDays(1)))
        ' The body stays in the data but not in the grid; the selection handler shows it in the
        ' box below. The Contains check keeps this line from throwing when the query returns no
        ' such column.
        If grid.Columns.Contains("EmailBody") Then grid.Columns("EmailBody").Visible = False
    End Sub

    Private Sub grid_SelectionChanged(sender As Object, e As EventArgs) Handles grid.SelectionChanged
        txtBody.Text = Conversion.ToString(Selected("EmailBody"))
    End Sub
End Class

Public Class ChangeLogView
    Inherits GridScreen

    Public Sub New()
        Text = "Change Log"
        ' Entries on the same date come newest ID first.
        Fill("SELECT ChangeDate AS [Date], Version, Description FROM ChangeLog ORDER BY ChangeDate DESC, ID DESC")
    End Sub
End Class

Public Class ChangeLogEntry
    Inherits LookupEntry
    Public Sub New()
        ' A LookupEntry over the ChangeLog table; the rows it edits are the ones ChangeLogView
        ' lists.
        MyBase.New("ChangeLog", "change log entry", {New Field("Version", "Version:"), New Field("ChangeDate", "Date:"), New Field("Description", "Description:")})
    End Sub
End Class

Public Class UnmatchedMVRList
    Inherits GridScreen
    Private ReadOnly ddlDriver As ComboBox = AddToBar("Driver:", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 250})

    Public Sub New()
        Text = "Unmatched MVRs"
        AddButton("Match To Driver", Sub() _Match())
        AddButton("Refresh", Sub() _Refresh())
        _Refresh()
    End Sub

    'The MVRs from SuperVision that no driver was found for.
    Private Sub _Refresh()
        ' ISNULL treats a null and a zero driverId alike as unmatched. Once _Match stores a
        ' driver, the row drops out on the next refresh.
        Fill("SELECT id, contractId, ClientName, LastName, FirstName, LicenseNumber, LicenseState, AbstractDate FROM SuperVision_MVRReport" &
             " WHERE ISNULL(driverId,0)=0 ORDER BY id DESC")
    End Sub

    Private Sub grid_SelectionChanged(sender As Object, e As EventArgs) Handles grid.SelectionChanged
        ' Rebuilt on every selection change, so the list only offers drivers of the selected MVR's
        ' contract.
        ddlDriver.Items.Clear()
        For Each row As DataRow In Query("SELECT ID, LastName + ', ' + FirstName + ' - ' + ISNULL(DLNumber,'') AS Name FROM Driver WHERE ContractID=@contract ORDER BY LastName, FirstName",
                                         New SqlParameter("contract", Conversion.ToInteger(Selected("contractId")))).Rows
            ddlDriver.Items.Add(New ListItem(Conversion.ToString(row("Name")), Conversion.ToInteger(row("ID"))))
        Next
    End Sub

    Private Sub _Match()
        ' Both a current grid row and a chosen driver are needed; otherwise nothing is written.
        If grid.CurrentRow Is Nothing OrElse ddlDriver.SelectedId() = 0 Then
            MessageError.ShowDialog("Driver Required", "Select an MVR and the driver it belongs to.")
            Return
        End If
        Query("UPDATE SuperVision_MVRReport SET driverId=@driver WHERE id=@id", New SqlParameter("driver", ddlDriver.SelectedId()), New SqlParameter("id", Selected("id")))
        ' Refreshing removes the row just matched from the list.
        _Refresh()
    End Sub
End Class

Public Class SuperVisionStateMVRTypes
    Inherits GridScreen

    Public Sub New()
        Text = "SuperVision MVR Types By State"
        ' The grid is made editable, and rows can be added and deleted, before Fill loads it.
        grid.ReadOnly = False
        grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        grid.AllowUserToAddRows = True
        grid.AllowUserToDeleteRows = True
        AddButton("Save", Sub() _Save())
        Fill("SELECT state, mvrType, mvrDesc, priority FROM SuperVision_StateMvrTypes ORDER BY state, priority")
    End Sub

    'The table holds what the grid shows.
    Private Sub _Save()
        ' Commits the cell being edited, so its value is in the DataTable before the rows are
        ' read.
        grid.EndEdit()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using tr = cn.BeginTransaction()
                ' The whole table is rewritten from the grid. If any statement throws before
                ' Commit, disposing the transaction rolls it back, and the table keeps its old
                ' rows.
                Call New SqlCommand("DELETE FROM SuperVision_StateMvrTypes", cn, tr).ExecuteNonQuery()
                For Each row As DataRow In CType(grid.DataSource, DataTable).Rows
                    ' Deleted rows are skipped, because reading a field of a deleted DataRow
                    ' throws.
                    If row.RowState = DataRowState.Deleted Then Continue For
                    Using cmd As New SqlCommand("INSERT INTO SuperVision_StateMvrTypes (state, mvrType, mvrDesc, priority) VALUES (@state, @type, @desc, @priority)", cn, tr)
                        cmd.Parameters.AddWithValue("state", row("state"))
                        cmd.Parameters.AddWithValue("type", row("mvrType"))
                        cmd.Parameters.AddWithValue("desc", row("mvrDesc"))
                        cmd.Parameters.AddWithValue("priority", row("priority"))
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tr.Commit()
            End Using
        End Using
        ' After the commit, accepting changes drops the deleted rows from the grid's table and
        ' marks the rest unchanged.
        CType(grid.DataSource, DataTable).AcceptChanges()
        MessageSuccess.ShowDialog("Saved", "The MVR types have been saved.")
    End Sub
End Class

Public Class IncidentCodePointByClient
    Inherits GridScreen
    ''' <summary>
    ''' Shared with ServiceContractChildEntryEdit. Column 0 is the contract id and column 1 the
    ''' label, sorted by label. The LEFT JOIN keeps contracts without a customer: contract 42 for
    ''' customer X shows as "X (42)", and without a customer as " (42)".
    ''' </summary>
    Friend Const ContractsSql = "SELECT ServiceContract.ID, ISNULL(Customer.Name,'') + ' (' + CAST(ServiceContract.ID AS VARCHAR) + ')' FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID ORDER BY 2"
    Friend WithEvents ddlContract As ComboBox = AddToBar("Contract:", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300})

    Public Sub New()
        Text = "Incident Code Points By Contract"
        For Each row As DataRow In Query(ContractsSql).Rows
            ddlContract.Items.Add(New ListItem(Conversion.ToString(row(1)), Conversion.ToInteger(row(0))))
        Next
        grid.ReadOnly = False
        ' Kept in the btnSave field declared below the constructor.
        btnSave = AddButton("Save", Sub() _Save())
    End Sub

    Friend btnSave As Button

    'Each incident code with its default points and the points the contract assigns (empty: the default counts).
    Private Sub ddlContract_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlContract.SelectedIndexChanged
        ' The correlated subquery gives each code the contract's first assigned points, or NULL
        ' when the contract has none for it.
        Fill("SELECT IncidentCodePoint.ID, CodeName, DefaultPoints, (SELECT TOP 1 AssignedPoints FROM IncidentCodePointByContract" &
             " WHERE IncidentID=IncidentCodePoint.ID AND ContractID=@contract) AS AssignedPoints FROM IncidentCodePoint ORDER BY CodeName",
             New SqlParameter("contract", ddlContract.SelectedId()))
        ' Runs after each fill, so only the AssignedPoints column of the newly loaded data is
        ' editable.
        For Each column As DataGridViewColumn In grid.Columns
            column.ReadOnly = column.Name <> "AssignedPoints"
        Next
    End Sub

    Private Sub _Save()
        ' Without a contract there is no key to save under, so nothing happens.
        If ddlContract.SelectedId() = 0 Then Return
        grid.EndEdit()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using tr = cn.BeginTransaction()
                ' All of the contract's assignments are deleted and only the non-empty ones are
                ' inserted again, in one transaction. Clearing a cell therefore removes that
                ' code's assignment.
                Using cmd As New SqlCommand("DELETE FROM IncidentCodePointByContract WHERE ContractID=@contract", cn, tr)
                    cmd.Parameters.AddWithValue("contract", ddlContract.SelectedId())
                    cmd.ExecuteNonQuery()
                End Using
                For Each row As DataRow In CType(grid.DataSource, DataTable).Rows
                    If row("AssignedPoints") Is DBNull.Value Then Continue For
                    Using cmd As New SqlCommand("INSERT INTO IncidentCodePointByContract (ContractID, IncidentID, AssignedPoints) VALUES (@contract, @incident, @points)", cn, tr)
                        cmd.Parameters.AddWithValue("contract", ddlContract.SelectedId())
                        cmd.Parameters.AddWithValue("incident", row("ID"))
                        cmd.Parameters.AddWithValue("points", row("AssignedPoints"))
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tr.Commit()
            End Using
        End Using
        MessageSuccess.ShowDialog("Saved", "The contract's incident code points have been saved.")
    End Sub
End Class

Public Class ServiceContractChildEntryEdit
    Inherits Form
    Private WithEvents ddlParent As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 12), .Width = 300}
    Private ReadOnly lstChildren As New CheckedListBox With {.Location = New Point(110, 42), .Size = New Size(300, 300), .CheckOnClick = True}
    Private WithEvents btnSave As New Button With {.Text = "Save", .Location = New Point(254, 352)}
    Private WithEvents btnExit As New Button With {.Text = "Exit", .Location = New Point(335, 352)}

    Public Sub New()
        Text = "Service Contract Parent/Child Setup"
        FormBorderStyle = FormBorderStyle.FixedSingle
        ClientSize = New Size(424, 387)
        Controls.Add(New Label With {.Text = "Parent Contract:", .AutoSize = True, .Location = New Point(12, 15)})
        Controls.Add(New Label With {.Text = "Child Contracts:", .AutoSize = True, .Location = New Point(12, 45)})
        Controls.AddRange({ddlParent, lstChildren, btnSave, btnExit})
        ' Both lists are filled from the same contract rows, so every contract can be a parent or
        ' a child.
        For Each row As DataRow In GridScreen.Query(IncidentCodePointByClient.ContractsSql).Rows
            ddlParent.Items.Add(New ListItem(Conversion.ToString(row(1)), Conversion.ToInteger(row(0))))
            lstChildren.Items.Add(New ListItem(Conversion.ToString(row(1)), Conversion.ToInteger(row(0))))
        Next
    End Sub

    Private Sub ddlParent_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlParent.SelectedIndexChanged
        ' Every item's check is set again, so ticks left from the previously selected parent are
        ' cleared.
        Dim children = GridScreen.Query("SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@parent", New SqlParameter("parent", ddlParent.SelectedId())).
            Rows.Cast(Of DataRow).Select(Function(r) Conversion.ToInteger(r(0))).ToList()
        For i = 0 To lstChildren.Items.Count - 1
            lstChildren.SetItemChecked(i, children.Contains(CType(lstChildren.Items(i), ListItem).Value))
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Return inside Try skips the save when no parent is chosen.
            If ddlParent.SelectedId() = 0 Then Return
            ' Each delete and insert runs as its own Query call, with no transaction around them.
            GridScreen.Query("DELETE FROM ServiceContractParentChildMap WHERE ParentID=@parent", New SqlParameter("parent", ddlParent.SelectedId()))
            For Each item As ListItem In lstChildren.CheckedItems
                ' A contract ticked as its own child is skipped: parent 42 with 42 and 57 ticked
                ' saves only 57.
                If item.Value = ddlParent.SelectedId() Then Continue For
                GridScreen.Query("INSERT INTO ServiceContractParentChildMap (ParentID, ChildID) VALUES (@parent, @child)",
                                 New SqlParameter("parent", ddlParent.SelectedId()), New SqlParameter("child", item.Value))
            Next
            MessageSuccess.ShowDialog("Saved", "The child contracts have been saved.")
        Catch ex As Exception
            Me.HandleException("Error saving the child contracts.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class

Public Class EmployeeTimeNavigator
    Inherits GridScreen
    Private ReadOnly ddlEmployee As ComboBox = AddToBar("Employee:", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200})
    Private ReadOnly dtStart As DateTimePicker = AddToBar("From:", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today.AddDays(-14)})
    Private ReadOnly dtEnd As DateTimePicker = AddToBar("To:", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today})

    Public Sub New()
        Text = "Employee Time Navigator"
        ' "(all)" carries 0, which the query's @employee=0 test reads as every employee.
        ddlEmployee.Items.Add(New ListItem("(all)", 0))
        ddlEmployee.Items.AddRange(Employee.ListActive().Select(Function(e) New ListItem(e.Value, e.Key)).ToArray())
        ' Selected before the first refresh, so the screen opens showing all employees.
        ddlEmployee.SelectedIndex = 0
        AddButton("Refresh", Sub() _Refresh())
        AddButton("New", Sub() _Open(0))
        _Refresh()
    End Sub

    'The time entered in the range, per employee and day.
    Private Sub _Refresh()
        ' Same exclusive end bound as the emails screen, one day past To. The LEFT JOINs keep time
        ' rows whose employee or type is missing.
        Fill("SELECT EmployeeTime.ID, EmployeeTime.TranDate AS [Date], ISNULL(Employee.LastName,'') + ', ' + ISNULL(Employee.FirstName,'') AS Employee," &
             " EmployeeTimeType.Name AS [Type], EmployeeTime.Hours, EmployeeTime.Description FROM EmployeeTime" &
             " LEFT JOIN Employee ON EmployeeTime.EmployeeID=Employee.ID LEFT JOIN EmployeeTimeType ON EmployeeTime.TypeID=EmployeeTimeType.ID" &
             " WHERE EmployeeTime.TranDate>=@start AND EmployeeTime.TranDate<@end AND (@employee=0 OR EmployeeTime.EmployeeID=@employee)" &
             " ORDER BY EmployeeTime.TranDate, Employee", New SqlParameter("start", dtStart.Value.Date), New SqlParameter("end", dtEnd.Value.Date.AddDays(1)),
             New SqlParameter("employee", ddlEmployee.SelectedId()))
    End Sub

    Private Sub grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellDoubleClick
        ' A double-click on the header row has RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then _Open(Conversion.ToInteger(Selected("ID")))
    End Sub

    ''' <summary>
    ''' Uses the form's VB default instance. Storing it as Object makes LoadNew and LoadById
    ''' late-bound, resolved at run time; an id of 0 opens a blank entry.
    ''' </summary>
    Private Sub _Open(id As Integer)
        EmployeeTimeEntry.ShowNormal()
        Dim entry As Object = EmployeeTimeEntry
        If id = 0 Then entry.LoadNew() Else entry.LoadById(id)
    End Sub
End Class

Public Class DPQNavigator
    Inherits GridScreen
    ''' <summary>
    ''' No handler is attached, so toggling the box only takes effect on the next Refresh.
    ''' </summary>
    Private ReadOnly chkAll As CheckBox = AddToBar("", New CheckBox With {.Text = "Show completed", .AutoSize = True})

    Public Sub New()
        Text = "DPQ Navigator"
        AddButton("Refresh", Sub() _Refresh())
        _Refresh()
    End Sub

    'The drivers in pre-qualification with the state of each DPQ step; open ones only unless completed are asked for.
    Private Sub _Refresh()
        ' PreQual=1 and not terminated always apply, with nulls read as 0. @all=1 lifts only the
        ' DPQComplete filter.
        Fill("SELECT Driver.ID, ISNULL(Customer.Name,'') AS Client, Driver.ContractID, ISNULL(Driver.LastName,'') + ', ' + ISNULL(Driver.FirstName,'') AS Driver," &
             " Driver.DPQRequestMade AS Requested, Driver.DPQInitialReviewStatus AS [Initial Review], Driver.DPQMVRStatus AS MVR, Driver.DPQPSPStatus AS PSP," &
             " Driver.DPQDACHStatus AS DACH, Driver.DPQDrugTestStatus AS [Drug Test], Driver.DPQCBCStatus AS CBC, Driver.DPQSPHStatus3 AS SPH," &
             " Driver.DPQCompleteStatus AS Complete, Driver.DPQCompleteDate AS [Completed On] FROM Driver" &
             " LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID" &
             " WHERE ISNULL(Driver.PreQual,0)=1 AND ISNULL(Driver.Terminated,0)=0 AND (@all=1 OR ISNULL(Driver.DPQComplete,0)=0)" &
             " ORDER BY Driver.DPQRequestMade, Client, Driver", New SqlParameter("all", If(chkAll.Checked, 1, 0)))
    End Sub

    Private Sub grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellDoubleClick
        If e.RowIndex < 0 Then Return
        ' The entry form is fetched by name and called late-bound, so LoadById is resolved at run
        ' time.
        Dim entry As Object = FormRegistry.Get("DriverEntry")
        CType(entry, Form).ShowNormal()
        entry.LoadById(Conversion.ToInteger(Selected("ID")))
    End Sub
End Class

Public Class UserPermissionTemplateEntry
    Inherits Form
    Friend WithEvents ddlUser As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 12), .Width = 300}
    Friend ddlTemplate As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 42), .Width = 219}
    Friend WithEvents btnCopy As New Button With {.Text = "Copy", .Location = New Point(335, 41)}
    Friend lstPermissions As New CheckedListBox With {.Location = New Point(110, 72), .Size = New Size(300, 320), .CheckOnClick = True}
    Friend WithEvents btnSave As New Button With {.Text = "Save", .Location = New Point(254, 402)}
    Friend WithEvents btnExit As New Button With {.Text = "Exit", .Location = New Point(335, 402)}

    Public Sub New()
        Text = "User Permission Template"
        FormBorderStyle = FormBorderStyle.FixedSingle
        ClientSize = New Size(424, 437)
        Controls.Add(New Label With {.Text = "User:", .AutoSize = True, .Location = New Point(12, 15)})
        Controls.Add(New Label With {.Text = "Template user:", .AutoSize = True, .Location = New Point(12, 45)})
        Controls.Add(New Label With {.Text = "Permissions:", .AutoSize = True, .Location = New Point(12, 75)})
        Controls.AddRange({ddlUser, ddlTemplate, btnCopy, lstPermissions, btnSave, btnExit})
        ' Both drop-downs hold the same active employees, so any of them can be the template.
        For Each user In Employee.ListActive()
            ddlUser.Items.Add(New ListItem(user.Value, user.Key))
            ddlTemplate.Items.Add(New ListItem(user.Value, user.Key))
        Next
        For Each row As DataRow In GridScreen.Query("SELECT ID, Name FROM Permission ORDER BY Name").Rows
            lstPermissions.Items.Add(New ListItem(Conversion.ToString(row("Name")), Conversion.ToInteger(row("ID"))))
        Next
    End Sub

    ''' <summary>
    ''' Ticks exactly the permissions held by userId and unticks the rest. The user drop-down and
    ''' the template copy both use it.
    ''' </summary>
    Private Sub _Check(userId As Integer)
        Dim granted = GridScreen.Query("SELECT PermissionID FROM UserPermission WHERE UserID=@user", New SqlParameter("user", userId)).
            Rows.Cast(Of DataRow).Select(Function(r) Conversion.ToInteger(r(0))).ToList()
        For i = 0 To lstPermissions.Items.Count - 1
            lstPermissions.SetItemChecked(i, granted.Contains(CType(lstPermissions.Items(i), ListItem).Value))
        Next
    End Sub

    Private Sub ddlUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlUser.SelectedIndexChanged
        _Check(ddlUser.SelectedId())
    End Sub

    'Takes the template user's permissions as the user's (saved with Save).
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' With no template chosen, the ticks stay as they are.
        If ddlTemplate.SelectedId() <> 0 Then _Check(ddlTemplate.SelectedId())
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' No user chosen means nothing is deleted or written.
            If ddlUser.SelectedId() = 0 Then Return
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Using tr = cn.BeginTransaction()
                    ' The user's permissions are replaced in one transaction. Saving with nothing
                    ' ticked leaves the user with none; an error rolls back to the old set.
                    Using cmd As New SqlCommand("DELETE FROM UserPermission WHERE UserID=@user", cn, tr)
                        cmd.Parameters.AddWithValue("user", ddlUser.SelectedId())
                        cmd.ExecuteNonQuery()
                    End Using
                    For Each item As ListItem In lstPermissions.CheckedItems
                        Using cmd As New SqlCommand("INSERT INTO UserPermission (UserID, PermissionID) VALUES (@user, @permission)", cn, tr)
                            cmd.Parameters.AddWithValue("user", ddlUser.SelectedId())
                            cmd.Parameters.AddWithValue("permission", item.Value)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    tr.Commit()
                End Using
            End Using
            MessageSuccess.ShowDialog("Saved", "The user's permissions have been saved.")
        Catch ex As Exception
            Me.HandleException("Error saving the permissions.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class

Public Class GoogleAPIConnectionSetup
    Inherits Form
    Friend WithEvents ddlUser As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 12), .Width = 300}
    Friend txtCredentials As New TextBox With {.Location = New Point(110, 42), .Size = New Size(460, 260), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend WithEvents btnLoad As New Button With {.Text = "Load File...", .Location = New Point(110, 312), .AutoSize = True}
    Friend WithEvents btnSave As New Button With {.Text = "Save", .Location = New Point(414, 312)}
    Friend WithEvents btnExit As New Button With {.Text = "Exit", .Location = New Point(495, 312)}

    Public Sub New()
        Text = "Google API Setup"
        FormBorderStyle = FormBorderStyle.FixedSingle
        ClientSize = New Size(584, 347)
        Controls.Add(New Label With {.Text = "Employee:", .AutoSize = True, .Location = New Point(12, 15)})
        Controls.Add(New Label With {.Text = "Credentials" & vbCrLf & "(client secret" & vbCrLf & "JSON):", .AutoSize = True, .Location = New Point(12, 45)})
        Controls.AddRange({ddlUser, txtCredentials, btnLoad, btnSave, btnExit})
        ' Only the employees that ListOBDAVIOEmployees returns are offered, and there is no blank
        ' entry.
        ddlUser.Items.AddRange(Employee.ListOBDAVIOEmployees().Select(Function(e) New ListItem(e.Value, e.Key)).ToArray())
    End Sub

    'The employee's Google API credentials, which the Google API sync signs in with.
    Private Sub ddlUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlUser.SelectedIndexChanged
        ' ISNULL turns a missing value into an empty string. Rows(0) expects the selected id to
        ' exist in Employee.
        txtCredentials.Text = Conversion.ToString(GridScreen.Query("SELECT ISNULL(GoogleAPICredentials,'') FROM Employee WHERE ID=@id", New SqlParameter("id", ddlUser.SelectedId())).Rows(0)(0))
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Using dlg As New OpenFileDialog With {.Filter = "JSON files (*.json)|*.json|All files (*.*)|*.*"}
            ' Only replaces the text box; the database changes on Save.
            If dlg.ShowDialog() = DialogResult.OK Then txtCredentials.Text = IO.File.ReadAllText(dlg.FileName)
        End Using
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If ddlUser.SelectedId() = 0 Then Return
            ' The text is trimmed before it is stored, so an all-blank box stores an empty string.
            GridScreen.Query("UPDATE Employee SET GoogleAPICredentials=@credentials WHERE ID=@id",
                             New SqlParameter("credentials", txtCredentials.Text.Trim()), New SqlParameter("id", ddlUser.SelectedId()))
            MessageSuccess.ShowDialog("Saved", "The Google API credentials have been saved.")
        Catch ex As Exception
            Me.HandleException("Error saving the credentials.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class

Public Class ServiceAgreementTemplateEntryNew
    Inherits Form
    Friend doc As New RichTextBox With {.Dock = DockStyle.Fill}
    Private ReadOnly bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
    Friend WithEvents btnClose As New Button With {.Text = "Close"}
    Friend WithEvents btnSave As New Button With {.Text = "Save"}

    'The company's service agreement template (Company.ServiceAgreementTemplate, rich text), as the older screen keeps it.
    Public Sub New()
        Text = "Service Agreement Template Entry/Edit"
        Size = New Size(800, 600)
        ' With right-to-left flow the first control added, Close, sits at the right edge, and Save
        ' sits to its left.
        bar.Controls.AddRange({btnClose, btnSave})
        Controls.Add(doc)
        Controls.Add(bar)
        ' Reads the first Company row; the UPDATE in Save has no WHERE and writes every Company
        ' row.
        Dim template = Conversion.ToString(GridScreen.Query("SELECT ServiceAgreementTemplate FROM Company").Rows(0)(0))
        ' Text that starts with an RTF header is loaded as rich text, anything else as plain text.
        ' Save always writes doc.Rtf, so a plain template comes back as RTF after its first save.
        If template.StartsWith("{\rtf") Then doc.Rtf = template Else doc.Text = template
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            GridScreen.Query("UPDATE Company SET ServiceAgreementTemplate=@template", New SqlParameter("template", doc.Rtf))
            MessageSuccess.ShowDialog("Saved", "The service agreement template has been saved.")
        Catch ex As Exception
            Me.HandleException("Unable to save the Service Agreement template.", ex)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
