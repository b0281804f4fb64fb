' Shows the client staff of one service contract in a grid and edits that contract's e-mail
' notification settings. SetValues records the contract id, rebuilds the grid from the database
' and copies the notification flags into the check boxes; GetUserEdits and btnSave_Click write
' those check boxes back under the same id. Edit, double-click and delete find a staff record
' through the hidden ID in column 0 of the chosen row. After any staff change the grid is reloaded
' and the thread pool given to Initialize is started, so Initialize has to run before the first
' change.
Imports System.Data.SqlClient

Public Class ServiceContractEntry_ClientStaff
    ''' <summary>
    ''' Stays 0 until SetValues runs, and both 0 and -1 leave the control disabled. It filters the
    ''' grid query, is handed to new staff entries and is the key the notification settings are
    ''' saved under.
    ''' </summary>
    Dim _contractId As Integer = 0
    ''' <summary>
    ''' Supplied by Initialize and started after every staff add, edit or delete.
    ''' </summary>
    Dim _threadPool As Logic.ThreadPool
    ''' <summary>
    ''' Set when the grid is reloaded while hidden, so that cell sizing waits for Me_VisibleChanged.
    ''' </summary>
    Dim _gvClientStaff_NeedsResized As Boolean = False
    ''' <summary>
    ''' Holds the stored start of a 24-hour suspension that is still running, so GetUserEdits can
    ''' save that start time back unchanged while the box stays indeterminate.
    ''' </summary>
    Dim timeEnd As Date

    Public Sub Initialize(threadPool As Logic.ThreadPool)
        _threadPool = threadPool
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)

        _contractId = contract.id

        ' Ids 0 and -1 mark a contract with no saved record, so the whole control, grid buttons
        ' included, is disabled and no staff can be attached to it.
        Dim enable As Boolean = (_contractId <> 0 And _contractId <> -1)
        Me.Enabled = enable
        _RefreshGridView()

        'Email Notifications Tab
        With contract
            chkDisableAll.Checked = .disableEmailNotifications
            chkEnableDriverEmails.Checked = .enableDirectDriverNotificationEmails
            ' A suspension counts only while its stamp plus 24 hours is still ahead. For example,
            ' a stamp of 09:00 checked at 20:00 the same day is active until 09:00 the next day,
            ' and checked at 10:00 the next day it has expired.
            If .disableEmailNotifications24Hour AndAlso .disableEmailNotifications24HourTimeStamp.AddHours(24) > Now Then
                timeEnd = .disableEmailNotifications24HourTimeStamp
                chkEnableAfter24.ThreeState = True
                ' The indeterminate state marks a running suspension. The state change also fires
                ' chkEnableAfter24_CheckStateChanged, which turns on the clkEnableAfter24 timer.
                chkEnableAfter24.CheckState = CheckState.Indeterminate
            Else
                ' No suspension, or an expired one: clicks only toggle between checked and
                ' unchecked, and timeEnd is not refreshed, so a save stamps the current time
                ' instead.
                chkEnableAfter24.ThreeState = False
                chkEnableAfter24.Checked = False
            End If
        End With
    End Sub

    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Finishes the sizing that _RefreshGridView skipped while hidden; clearing the flag limits
        ' it to once per reload.
        If _gvClientStaff_NeedsResized Then
            dgClientStaff.AutoResizeCells(True)
            _gvClientStaff_NeedsResized = False
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnCSNew.Click
        Try
            ' New staff are tied to the current contract id, so this button only makes sense once
            ' SetValues has enabled the control.
            ClientStaffEntry.LoadNew(_contractId)
            ' Assigning replaces any callback left by an earlier open, so the grid reload and pool
            ' start follow only this entry's change.
            ClientStaffEntry.onChange =
                Sub()
                    _RefreshGridView()
                    _threadPool.StartAll()
                End Sub
            ClientStaffEntry.ShowModal(ParentForm)
        Catch ex As Exception
            Me.HandleException("Error opening Client Staff.", ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnCSDelete.Click
        Try
            ' SelectedCells(0) needs a selection; dgClientStaff_SelectionChanged disables this
            ' button when there is none. Cell 0 is the hidden ID column filled by
            ' _RefreshGridView.
            Dim row = dgClientStaff.SelectedCells(0).OwningRow
            Dim id = CInt(row.Cells(0).Value)
            Using prompt As New YesNoPrompt
                prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this Client Staff?", Nothing)
                ' Returning inside Using still disposes the prompt, and nothing is deleted.
                If prompt.choice = False Then Return
            End Using
            Logic.ClientStaff.Delete(id)
            ' The grid is reloaded from the database rather than the row being removed locally, so
            ' it matches what the delete left behind.
            _RefreshGridView()
            _threadPool.StartAll()
        Catch ex As Exception
            Me.HandleException("Error deleting Client Staff.", ex)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnCSEdit.Click
        Try
            Dim row = dgClientStaff.SelectedCells(0).OwningRow
            Dim id = CInt(row.Cells(0).Value)
            ClientStaffEntry.LoadById(id)
            ClientStaffEntry.onChange =
                Sub()
                    _RefreshGridView()
                    _threadPool.StartAll()
                End Sub
            ClientStaffEntry.ShowModal(ParentForm)
        Catch ex As Exception
            Me.HandleException("Error opening Client Staff.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Add and Edit check the same permission name, so they are always granted or denied together;
    ''' Delete has its own.
    ''' </summary>
    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        btnCSDelete.HasPermission = permFunc("Client Staff - Delete")
        btnCSEdit.HasPermission = permFunc("Client Staff - Add/Edit")
        btnCSNew.HasPermission = permFunc("Client Staff - Add/Edit")
    End Sub

    ''' <summary>
    ''' Rebuilds both the column layout and the rows on every call. Cell indexes in the read loop
    ''' must match the order in which columns are created here.
    ''' </summary>
    Public Sub _RefreshGridView()
        Dim cmd As New SqlClient.SqlCommand
        Dim cn As New SqlConnection(Logic.Database.ConnectionString)
        Try
            Cursor.Current = Cursors.WaitCursor
            cmd.Connection = cn
            Dim sql As String
            cn.Open()
            ' Setting ColumnCount to 9 also drops the extra columns added by an earlier call. A
            ' second refresh cuts 34 columns back to 9 before re-adding 25, so the indexes stay 0
            ' to 33.
            dgClientStaff.Rows.Clear()
            dgClientStaff.ColumnCount = 9
            dgClientStaff.AllowUserToDeleteRows = False
            dgClientStaff.AllowUserToOrderColumns = False
            dgClientStaff.AllowUserToAddRows = False
            dgClientStaff.Columns(0).HeaderText = "ID"
            dgClientStaff.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Hidden but required: edit, delete and double-click all read the staff id from this
            ' column.
            dgClientStaff.Columns(0).Visible = False

            dgClientStaff.Columns(1).HeaderText = "Category"
            dgClientStaff.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(1).ReadOnly = True

            dgClientStaff.Columns(2).HeaderText = "Name"
            dgClientStaff.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(2).ReadOnly = True

            dgClientStaff.Columns(3).HeaderText = "Email"
            dgClientStaff.Columns(3).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(3).ReadOnly = True
            ' Freezing this column also pins every column to its left (ID, Category, Name) while
            ' the grid scrolls sideways.
            dgClientStaff.Columns(3).Frozen = True

            dgClientStaff.Columns(4).HeaderText = "Title"
            dgClientStaff.Columns(4).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(4).ReadOnly = True

            dgClientStaff.Columns(5).HeaderText = "Phone 1"
            dgClientStaff.Columns(5).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(5).ReadOnly = True

            dgClientStaff.Columns(6).HeaderText = "Phone 2"
            dgClientStaff.Columns(6).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(6).ReadOnly = True

            dgClientStaff.Columns(7).HeaderText = "Phone 3"
            dgClientStaff.Columns(7).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(7).ReadOnly = True

            dgClientStaff.Columns(8).HeaderText = "Address"
            dgClientStaff.Columns(8).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(8).ReadOnly = True

            ' Check box columns become indexes 9 to 31 in the order they are added. The row loop
            ' writes cells by index, so inserting or moving one here shifts every flag after it.
            Dim chkColENServiceItem As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENServiceItem)
            chkColENServiceItem.HeaderText = "Serv. Item Changes"

            Dim chkColENBilling As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENBilling)
            chkColENBilling.HeaderText = "Billing Changes"

            Dim chkColENLiveMVR As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENLiveMVR)
            chkColENLiveMVR.HeaderText = "Live MVR"
            ' The hidden Live MVR column at index 11 is still filled. The visible LiveMVR column
            ' at index 20 shows the same field.
            chkColENLiveMVR.Visible = False

            Dim chkColENNewDriver As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENNewDriver)
            chkColENNewDriver.HeaderText = "New Driver"

            Dim chkColENSPH As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENSPH)
            chkColENSPH.HeaderText = "SPH"
            ' Hidden, yet still filled from ENSPH in the row loop.
            chkColENSPH.Visible = False

            Dim chkColENDriverApp As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENDriverApp)
            chkColENDriverApp.HeaderText = "Driver App"

            Dim chkColENDARandom As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENDARandom)
            chkColENDARandom.HeaderText = "D&A Rand"

            Dim chkColDER As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColDER)
            chkColDER.HeaderText = "DER"

            Dim chkColENIssueVehicle As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueVehicle)
            chkColENIssueVehicle.HeaderText = "Issue Vehicle"

            Dim chkColENIssueDriver As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueDriver)
            chkColENIssueDriver.HeaderText = "Issue Driver"

            Dim chkColENIssueMVR As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueMVR)
            chkColENIssueMVR.HeaderText = "Issue MVR"

            Dim chkColENLiveMVR1 As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENLiveMVR1)
            chkColENLiveMVR1.HeaderText = "LiveMVR"

            Dim chkColENIssueDACH As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueDACH)
            chkColENIssueDACH.HeaderText = "Issue DACH"

            Dim chkColENIssueAccident As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueAccident)
            chkColENIssueAccident.HeaderText = "Issue Accident"

            Dim chkColENIssueRoadsideInsp As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueRoadsideInsp)
            chkColENIssueRoadsideInsp.HeaderText = "Issue Roadside"

            Dim chkColENIssueDA As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueDA)
            chkColENIssueDA.HeaderText = "Issue D&A"

            Dim chkColENIssueRegDoc As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueRegDoc)
            chkColENIssueRegDoc.HeaderText = "Issue Reg Doc"

            Dim chkColENIssueSS As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueSS)
            chkColENIssueSS.HeaderText = "Issue SS"

            Dim chkColENIssueTraining As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueTraining)
            chkColENIssueTraining.HeaderText = "Issue Training"

            Dim chkColENIssueHazmat As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENIssueHazmat)
            chkColENIssueHazmat.HeaderText = "Issue Hazmat"

            Dim chkColENFMCSARoadsideInsp As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENFMCSARoadsideInsp)
            chkColENFMCSARoadsideInsp.HeaderText = "FMCSA Roadside"

            Dim chkColENFMCSAAccident As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENFMCSAAccident)
            chkColENFMCSAAccident.HeaderText = "FMCSA Accident"

            Dim chkColENFMCSASS As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(chkColENFMCSASS)
            chkColENFMCSASS.HeaderText = "FMCSA SS"

            ' Entered and Edited become columns 32 and 33, each holding user and date as one
            ' string.
            Dim txtEntered As New System.Windows.Forms.DataGridViewTextBoxColumn
            dgClientStaff.Columns.Add(txtEntered)
            txtEntered.HeaderText = "Entered"

            Dim txtEdited As New System.Windows.Forms.DataGridViewTextBoxColumn
            dgClientStaff.Columns.Add(txtEdited)
            txtEdited.HeaderText = "Edited"


            ' Flag columns 9 to 31 are read-only, so the check boxes only show stored values;
            ' staff settings change through ClientStaffEntry.
            dgClientStaff.Columns(9).ReadOnly = True
            dgClientStaff.Columns(10).ReadOnly = True
            dgClientStaff.Columns(11).ReadOnly = True
            dgClientStaff.Columns(12).ReadOnly = True
            dgClientStaff.Columns(13).ReadOnly = True
            dgClientStaff.Columns(14).ReadOnly = True
            dgClientStaff.Columns(15).ReadOnly = True
            dgClientStaff.Columns(16).ReadOnly = True
            dgClientStaff.Columns(17).ReadOnly = True
            dgClientStaff.Columns(18).ReadOnly = True
            dgClientStaff.Columns(19).ReadOnly = True
            dgClientStaff.Columns(20).ReadOnly = True
            dgClientStaff.Columns(21).ReadOnly = True
            dgClientStaff.Columns(22).ReadOnly = True
            dgClientStaff.Columns(23).ReadOnly = True
            dgClientStaff.Columns(24).ReadOnly = True
            dgClientStaff.Columns(25).ReadOnly = True
            dgClientStaff.Columns(26).ReadOnly = True
            dgClientStaff.Columns(27).ReadOnly = True
            dgClientStaff.Columns(28).ReadOnly = True
            dgClientStaff.Columns(29).ReadOnly = True
            dgClientStaff.Columns(30).ReadOnly = True
            dgClientStaff.Columns(31).ReadOnly = True


            dgClientStaff.Columns(9).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(10).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(11).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(12).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(13).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(14).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(15).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(16).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(17).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(18).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(19).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(20).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(21).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(22).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(23).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(24).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(25).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(26).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(27).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(28).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(29).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(30).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(31).SortMode = DataGridViewColumnSortMode.Automatic


            ' Automatic sizing stays off while rows are added; sizing runs once after the loop
            ' instead.
            dgClientStaff.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            dgClientStaff.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            dgClientStaff.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The LEFT JOIN keeps staff that have no category; their CategoryName becomes an empty
            ' string and they sort ahead of named categories. ID as the last sort key fixes the
            ' order of staff sharing a category and name.
            sql = "SELECT ClientStaff.ID,ClientStaff.Name,ClientStaff.Title, ClientStaff.Phone1, ClientStaff.PhoneType1, ClientStaff.Phone2, ClientStaff.PhoneType2, ClientStaff.Phone3, ClientStaff.PhoneType3, ClientStaff.Email, ClientStaff.Address, ClientStaff.City, ClientStaff.State, ClientStaff.Zip, ClientStaff.Notes, ClientStaff.EnteredDate, ClientStaff.EnteredBy, ClientStaff.EditedDate, ClientStaff.EditedBy,ISNULL(ClientStaffCategory.Name,'') AS CategoryName,
                        ENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, 
                         ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, ENIssueAccident,ENIssueRoadsideInsp, ENIssueRegDoc, ENIssueDA, ENIssueSS, ENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, 
                         ENFMCSAViolation, ENFMCSASS,ENIssueDACH,ISNULL(ENDER,0) AS ENDER,ISNULL(ENLiveMVR,0) AS ENLiveMVR
                FROM ClientStaff LEFT JOIN ClientStaffCategory ON ClientStaff.CategoryID=ClientStaffCategory.ID
                WHERE ClientStaff.ContractID=@ContractID
                ORDER BY ClientStaffCategory.Name,ClientStaff.Name,ClientStaff.ID"


            cmd.CommandText = sql
            ' The contract id is passed as a parameter, never spliced into the SQL text.
            cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = _contractId
            Dim rdr As SqlDataReader = cmd.ExecuteReader
            While rdr.Read
                ' Rows.Add returns the index of the new row, which every following cell assignment
                ' targets.
                Dim add As Long = dgClientStaff.Rows.Add
                dgClientStaff.Rows(CInt(add)).Cells(0).Value = rdr.Item("ID")
                dgClientStaff.Rows(CInt(add)).Cells(1).Value = rdr.Item("CategoryName")
                dgClientStaff.Rows(CInt(add)).Cells(2).Value = rdr.Item("Name")
                dgClientStaff.Rows(CInt(add)).Cells(3).Value = rdr.Item("Email")
                dgClientStaff.Rows(CInt(add)).Cells(4).Value = rdr.Item("Title")
                ' Each phone number and its type share one cell, separated by a space. The address
                ' below joins street, city, state and zip the same way.
                dgClientStaff.Rows(CInt(add)).Cells(5).Value = rdr.Item("Phone1") & " " & rdr.Item("PhoneType1")
                dgClientStaff.Rows(CInt(add)).Cells(6).Value = rdr.Item("Phone2") & " " & rdr.Item("PhoneType2")
                dgClientStaff.Rows(CInt(add)).Cells(7).Value = rdr.Item("Phone3") & " " & rdr.Item("PhoneType3")
                dgClientStaff.Rows(CInt(add)).Cells(8).Value = rdr.Item("Address") & " " & rdr.Item("City") & " " & rdr.Item("State") & " " & rdr.Item("Zip")

                dgClientStaff.Rows(CInt(add)).Cells(9).Value = rdr.Item("ENServiceItem")
                dgClientStaff.Rows(CInt(add)).Cells(10).Value = rdr.Item("ENBilling")
                dgClientStaff.Rows(CInt(add)).Cells(11).Value = rdr.Item("ENLiveMVR")
                dgClientStaff.Rows(CInt(add)).Cells(12).Value = rdr.Item("ENNewDriver")
                dgClientStaff.Rows(CInt(add)).Cells(13).Value = rdr.Item("ENSPH")
                dgClientStaff.Rows(CInt(add)).Cells(14).Value = rdr.Item("ENDriverApp")

                dgClientStaff.Rows(CInt(add)).Cells(15).Value = rdr.Item("ENDARandom")
                ' ENDER is read through ISNULL in the query, so a NULL arrives as 0 and shows
                ' unchecked.
                dgClientStaff.Rows(CInt(add)).Cells(16).Value = rdr.Item("ENDER")
                dgClientStaff.Rows(CInt(add)).Cells(17).Value = rdr.Item("ENIssueVehicle")
                dgClientStaff.Rows(CInt(add)).Cells(18).Value = rdr.Item("ENIssueDriver")
                dgClientStaff.Rows(CInt(add)).Cells(19).Value = rdr.Item("ENIssueMVR")
                ' Same field as cell 11, feeding the visible LiveMVR column.
                dgClientStaff.Rows(CInt(add)).Cells(20).Value = rdr.Item("ENLiveMVR")

                dgClientStaff.Rows(CInt(add)).Cells(21).Value = rdr.Item("ENIssueDACH")
                dgClientStaff.Rows(CInt(add)).Cells(22).Value = rdr.Item("ENIssueAccident")
                dgClientStaff.Rows(CInt(add)).Cells(23).Value = rdr.Item("ENIssueRoadsideInsp")
                dgClientStaff.Rows(CInt(add)).Cells(24).Value = rdr.Item("ENIssueDA")
                dgClientStaff.Rows(CInt(add)).Cells(25).Value = rdr.Item("ENIssueRegDoc")
                dgClientStaff.Rows(CInt(add)).Cells(26).Value = rdr.Item("ENIssueSS")
                dgClientStaff.Rows(CInt(add)).Cells(27).Value = rdr.Item("ENIssueTraining")
                dgClientStaff.Rows(CInt(add)).Cells(28).Value = rdr.Item("ENIssueHazmat")
                dgClientStaff.Rows(CInt(add)).Cells(29).Value = rdr.Item("ENFMCSARoadsideInsp")
                dgClientStaff.Rows(CInt(add)).Cells(30).Value = rdr.Item("ENFMCSAAccident")
                dgClientStaff.Rows(CInt(add)).Cells(31).Value = rdr.Item("ENFMCSASS")
                dgClientStaff.Rows(CInt(add)).Cells(32).Value = rdr.Item("EnteredBy") & " " & rdr.Item("EnteredDate")
                dgClientStaff.Rows(CInt(add)).Cells(33).Value = rdr.Item("EditedBy") & " " & rdr.Item("EditedDate")
            End While

            ' Columns are fitted to their content first. Cell sizing then runs at once if the grid
            ' is visible, or is deferred through the flag until it becomes visible.
            dgClientStaff.AutoResizeColumns()

            If dgClientStaff.Visible = True Then
                dgClientStaff.AutoResizeCells(True)
            Else
                _gvClientStaff_NeedsResized = True
            End If

            ' The reader and the wait cursor are released here, on the path where every row was
            ' read.
            rdr.Close()
            Cursor.Current = Cursors.Default

        Catch exception As Exception
            ' The full exception text is shown and not rethrown. Callers carry on, so an onChange
            ' callback still starts the thread pool after a failed reload.
            MessageBox.Show(exception.ToString)
        Finally
            ' The connection closes whether or not the query succeeded.
            cn.Close()
        End Try
    End Sub

    Private Sub dgClientStaff_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgClientStaff.CellDoubleClick
        ' A negative row index means the header row was double-clicked, which has no staff id.
        If e.RowIndex < 0 Then Return
        Try
            Dim row = dgClientStaff.Rows(e.RowIndex)
            Dim id = CInt(row.Cells(0).Value)
            ClientStaffEntry.LoadById(id)
            ClientStaffEntry.onChange =
                Sub()
                    _RefreshGridView()
                    _threadPool.StartAll()
                End Sub
            ClientStaffEntry.ShowModal(ParentForm)
        Catch ex As Exception
            Me.HandleException("Error opening Client Staff.", ex)
        End Try
    End Sub

    Private Sub dgClientStaff_SelectionChanged(sender As Object, e As EventArgs) Handles dgClientStaff.SelectionChanged
        ' Edit and Delete need a selected row to read an id, so they follow whether any cell is
        ' selected.
        Dim enabled = dgClientStaff.SelectedCells.Count > 0
        btnCSEdit.Enabled = enabled
        btnCSDelete.Enabled = enabled
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only the contract's notification settings are saved here; staff records are saved
        ' through ClientStaffEntry.
        Dim serviceContractNotifications As New Logic.ServiceContractNotifications
        GetUserEdits(serviceContractNotifications)

        'Save
        Using cnn As New SqlConnection(Logic.Database.ConnectionString)
            cnn.Open()
            ' If _SaveEmailNotificationsNew throws, Commit is skipped and disposing the
            ' uncommitted transaction rolls it back. The exception then leaves this handler before
            ' SaveMonitor is reached.
            Using trn = cnn.BeginTransaction
                serviceContractNotifications._SaveEmailNotificationsNew(_contractId, Logic.User.current.username, cnn, trn)
                trn.Commit()
            End Using
        End Using

        ' Reached only after a successful commit, so the save signal always follows data that was
        ' actually written.
        Dim sm As New SaveMonitor(ParentForm, Nothing)
        sm.SignalSave(btnSave)
    End Sub

    ''' <summary>
    ''' Copies the three check boxes into the given object without saving; btnSave_Click supplies
    ''' the object and performs the save.
    ''' </summary>
    Public Sub GetUserEdits(serviceContractNotifications As Logic.ServiceContractNotifications)
        'Email Notifications Tab
        With serviceContractNotifications
            .disableEmailNotifications = chkDisableAll.Checked
            .enableDirectDriverNotificationEmails = chkEnableDriverEmails.Checked
            ' A box that is not indeterminate starts a fresh window stamped now. Ticking it and
            ' saving at 14:00 makes SetValues show a running suspension until 14:00 the next day.
            ' An unticked box also gets stamped, but SetValues ignores the stamp because the flag
            ' is off.
            If Not chkEnableAfter24.CheckState = CheckState.Indeterminate Then
                .disableEmailNotifications24Hour = chkEnableAfter24.Checked
                .disableEmailNotifications24HourTimeStamp = Now
            ElseIf chkEnableAfter24.CheckState = CheckState.Indeterminate Then
                .disableEmailNotifications24Hour = chkEnableAfter24.Checked
                .disableEmailNotifications24HourTimeStamp = timeEnd
            End If
        End With
    End Sub

    Private Sub chkEnableAfter24_CheckStateChanged(sender As Object, e As EventArgs) Handles chkEnableAfter24.CheckStateChanged
        ' The timer runs only while a running suspension is shown. Leaving that state stops it and
        ' clears the box's tooltip.
        If chkEnableAfter24.CheckState = CheckState.Indeterminate Then
            clkEnableAfter24.Enabled = True
        Else
            clkEnableAfter24.Enabled = False
            tipEnableAfter24.SetToolTip(chkEnableAfter24, Nothing)
        End If
    End Sub

    Private Sub clkEnableAfter24_Tick(sender As Object, e As EventArgs) Handles clkEnableAfter24.Tick

    End Sub

    Private Sub dgClientStaff_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgClientStaff.CellContentClick

    End Sub
End Class
