' Lists the staff contacts of one prospect in a grid on a user control, and lets the user add,
' edit and delete them. The host calls Initialize with a thread pool and UpdatePerPermissions to
' gate the buttons. It then calls SetValues with a prospect, which records its id, enables the
' control only for ids other than 0 and -1, and reloads the grid from the database. New, Edit and
' row double-click open the ProspectClientStaffEntry form, whose change callback rebuilds the grid
' and calls StartAll on the shared thread pool; Delete does the same directly after confirmation.
' Every row action reads the staff id back from the grid's hidden first column.
Imports Logic.ProspectStaff
Imports System.Data.SqlClient
Public Class ProspectEntry_ProspectStaff
    ''' <summary>
    ''' Id of the prospect whose staff are shown; it stays 0 until SetValues runs and serves both as
    ''' the query parameter and as the owner passed to LoadNew.
    ''' </summary>
    Dim _prospectId As Integer = 0

    ''' <summary>
    ''' Assigned only by Initialize; it must be set before any add, edit or delete completes, since
    ''' each of those paths calls StartAll on it.
    ''' </summary>
    Private _threadPool As Logic.ThreadPool
    Private _gvClientStaff_NeedsResized As Boolean = False
    Public Sub Initialize(ByVal threadPool As Logic.ThreadPool)
        _threadPool = threadPool
    End Sub
    ''' <summary>
    ''' Ids 0 and -1 both disable the control, and any other id enables it. For example, id 0 gives
    ''' inactive True and Enabled False, while id 42 leaves both flags False and Enabled True. The
    ''' grid is reloaded in every case, so a disabled control still shows whatever rows match the
    ''' id.
    ''' </summary>
    Public Sub SetValues(prospect As Logic.Prospect)
        _prospectId = prospect.id
        Dim inactive As Boolean = _prospectId = 0
        Dim activable As Boolean = _prospectId = -1
        Enabled = Not (inactive Or activable)
        _RefreshGridView()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnCSNew.Click
        Try

            ' Opens the entry form empty for the current prospect; the callback below rebuilds the
            ' grid and runs StartAll when the form reports a change through onChange.
            ProspectClientStaffEntry.LoadNew(Me._prospectId)
            ProspectClientStaffEntry.ShowModal(ParentForm)
            ProspectClientStaffEntry.onChange = Sub()
                                                    _RefreshGridView()
                                                    _threadPool.StartAll()
                                                End Sub
        Catch ex As Exception
            Me.HandleException("Error opening Prospect Staff.", ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnCSDelete.Click
        Try
            ' Takes the row of the first selected cell, so with several rows selected only that
            ' row is acted on; cell 0 is the hidden ID column filled by _RefreshGridView.
            Dim row As DataGridViewRow = dgClientStaff.SelectedCells(0).OwningRow
            Dim id As Integer = row.Cells(0).Value
            Using prompt As New YesNoPrompt
                prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this Prospect Staff?", Nothing)
                ' Returning inside the Using block still disposes the prompt, and nothing is
                ' deleted unless choice is True.
                If Not prompt.choice Then Return
            End Using

            ' Deletes the record, then rebuilds the grid so the removed row disappears, then
            ' restarts the thread pool work.
            Logic.ProspectStaff.Delete(id)
            _RefreshGridView()
            _threadPool.StartAll()
        Catch ex As Exception
            Me.HandleException("Error deleting Prospect Staff.", ex)
        End Try
    End Sub


    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnCSEdit.Click
        Try
            ' Same row rule as Delete: the first selected cell's row, with its id read from hidden
            ' column 0 and loaded into the entry form.
            Dim row As DataGridViewRow = dgClientStaff.SelectedCells(0).OwningRow
            Dim id As Integer = row.Cells(0).Value
            ProspectClientStaffEntry.LoadById(id)
            ProspectClientStaffEntry.ShowModal(ParentForm)
            ProspectClientStaffEntry.onChange = Sub()
                                                    _RefreshGridView()
                                                    _threadPool.StartAll()
                                                End Sub
        Catch ex As Exception
            Me.HandleException("Error opening Prospect Staff.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' permFunc maps a permission name to a grant. Edit and New ask for the same name, so they are
    ''' always granted or denied together, while Delete has its own name.
    ''' </summary>
    Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))
        btnCSDelete.HasPermission = permFunc.Invoke("Sales Lead Staff - Delete")
        btnCSEdit.HasPermission = permFunc.Invoke("Sales Lead Staff - Add/Edit")
        btnCSNew.HasPermission = permFunc.Invoke("Sales Lead Staff - Add/Edit")
    End Sub


    ''' <summary>
    ''' Rebuilds the whole grid, layout and rows, on each call: it opens a connection, resets the
    ''' columns, runs one parameterised query for _prospectId and adds one row per record. Any
    ''' exception is shown in a message box, and the Finally block closes the connection on both
    ''' paths.
    ''' </summary>
    Public Sub _RefreshGridView()
        Dim cmd As SqlCommand = New SqlCommand
        Dim reader As SqlDataReader
        Dim sqlConnection1 As New SqlConnection(Logic.Database.ConnectionString)
        Dim index As Long

        Try
            Cursor.Current = Cursors.WaitCursor
            cmd.Connection = sqlConnection1

            sqlConnection1.Open()

            ' Rows are cleared before the columns are reshaped, so no old row survives a reload.
            dgClientStaff.Rows.Clear()
            ' Setting ColumnCount to 11 removes columns from the end, which drops the 20 checkbox
            ' columns added by the previous call. Each refresh therefore ends at 31 columns
            ' instead of growing by 20; the first call creates the 11 text columns.
            dgClientStaff.ColumnCount = 11

            dgClientStaff.AllowUserToDeleteRows = False
            dgClientStaff.AllowUserToOrderColumns = False
            dgClientStaff.AllowUserToAddRows = False

            dgClientStaff.Columns(0).HeaderText = "ID"
            dgClientStaff.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Hidden, but it holds the ID that the Edit, Delete and double-click handlers read
            ' back.
            dgClientStaff.Columns(0).Visible = False

            dgClientStaff.Columns(1).HeaderText = "Category"
            dgClientStaff.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(1).ReadOnly = True

            dgClientStaff.Columns(2).HeaderText = "Name"
            dgClientStaff.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(2).ReadOnly = True

            dgClientStaff.Columns(3).HeaderText = "Title"
            dgClientStaff.Columns(3).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgClientStaff.Columns(3).ReadOnly = True

            dgClientStaff.Columns(4).HeaderText = "Phone 1"
            dgClientStaff.Columns(4).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(4).ReadOnly = True

            dgClientStaff.Columns(5).HeaderText = "Phone 2"
            dgClientStaff.Columns(5).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(5).ReadOnly = True

            dgClientStaff.Columns(6).HeaderText = "Phone 3"
            dgClientStaff.Columns(6).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(6).ReadOnly = True

            dgClientStaff.Columns(7).HeaderText = "Email"
            dgClientStaff.Columns(7).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(7).ReadOnly = True

            dgClientStaff.Columns(8).HeaderText = "Address"
            dgClientStaff.Columns(8).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(8).ReadOnly = True

            dgClientStaff.Columns(9).HeaderText = "Entered"
            dgClientStaff.Columns(9).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(9).ReadOnly = True

            dgClientStaff.Columns(10).HeaderText = "Edited"
            dgClientStaff.Columns(10).SortMode = DataGridViewColumnSortMode.Automatic
            dgClientStaff.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgClientStaff.Columns(10).ReadOnly = True

            ' The checkbox columns are appended in this order and land at indexes 11 through 30,
            ' and the cell assignments in the read loop depend on that order. For example, Issue
            ' Accident is the eleventh added, so it sits at index 21 and receives ENIssueAccident.
            Dim serviceItmColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(serviceItmColumn)
            serviceItmColumn.HeaderText = "Serv. Item Changes"


            Dim billingColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(billingColumn)
            billingColumn.HeaderText = "Billing Changes"

            Dim liveMVRColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(liveMVRColumn)
            liveMVRColumn.HeaderText = "Live MVR"
            ' Hidden, but its cell at index 13 is still filled from ENLiveMVR, as the SPH column
            ' at index 15 is from ENSPH.
            liveMVRColumn.Visible = False

            Dim newDriverColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(newDriverColumn)
            newDriverColumn.HeaderText = "New Driver"

            Dim sphColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(sphColumn)
            sphColumn.HeaderText = "SPH"
            sphColumn.Visible = False

            Dim driverAppColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(driverAppColumn)
            driverAppColumn.HeaderText = "Driver App"

            Dim daRandomColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(daRandomColumn)
            daRandomColumn.HeaderText = "D&A Rand"


            Dim eqpVehicleColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpVehicleColumn)
            eqpVehicleColumn.HeaderText = "Issue Vehicle"

            Dim eqpDriverColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpDriverColumn)
            eqpDriverColumn.HeaderText = "Issue Driver"

            Dim eqpMVRColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpMVRColumn)
            eqpMVRColumn.HeaderText = "Issue MVR"

            Dim eqpAccidentColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpAccidentColumn)
            eqpAccidentColumn.HeaderText = "Issue Accident"

            Dim eqpRoadsideColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpRoadsideColumn)
            eqpRoadsideColumn.HeaderText = "Issue Roadside"

            Dim eqpDAColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpDAColumn)
            eqpDAColumn.HeaderText = "Issue D&A"

            Dim eqpRegDocColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpRegDocColumn)
            eqpRegDocColumn.HeaderText = "Issue Reg Doc"

            Dim eqpSSColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpSSColumn)
            eqpSSColumn.HeaderText = "Issue SS"

            Dim eqpTrainingColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpTrainingColumn)
            eqpTrainingColumn.HeaderText = "Issue Training"

            Dim eqpHazmatColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(eqpHazmatColumn)
            eqpHazmatColumn.HeaderText = "Issue Hazmat"

            Dim FMCSAColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(FMCSAColumn)
            FMCSAColumn.HeaderText = "FMCSA Roadside"

            Dim FMCSAAccColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(FMCSAAccColumn)
            FMCSAAccColumn.HeaderText = "FMCSA Accident"

            Dim FMCSAViolColumn As New DataGridViewCheckBoxColumn
            dgClientStaff.Columns.Add(FMCSAViolColumn)
            FMCSAViolColumn.HeaderText = "FMCSA SS"
            ' Indexes 11 to 30 are exactly the 20 checkbox columns just added, so users can view
            ' and sort the flags but not toggle them in the grid.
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

            ' Automatic sizing stays off while rows are added; the single AutoResizeColumns call
            ' after the loop sizes the columns to the loaded content once.
            dgClientStaff.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            dgClientStaff.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            dgClientStaff.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The LEFT JOIN keeps staff with no category, and ISNULL turns their category name
            ' into an empty string. Rows sort by category name, then staff name, then ID, and SQL
            ' Server puts NULL category names first in ascending order, so uncategorised staff
            ' lead the list.
            Const selectCmdStr As String = "SELECT ProspectStaff.ID,ProspectStaff.Name,ProspectStaff.Title, ProspectStaff.Phone1, ProspectStaff.PhoneType1, ProspectStaff.Phone2, ProspectStaff.PhoneType2, ProspectStaff.Phone3, ProspectStaff.PhoneType3, ProspectStaff.Email, ProspectStaff.Address, ProspectStaff.City, ProspectStaff.State, ProspectStaff.Zip, ProspectStaff.Notes, ProspectStaff.EnteredDate, ProspectStaff.EnteredBy, ProspectStaff.EditedDate, ProspectStaff.EditedBy,ISNULL(ClientStaffCategory.Name,'') AS CategoryName,
                        ENServiceItem, ENBilling, ENLiveMVR, ENNewDriver, ENSPH, 
                         ENDriverApp, ENDARandom, ENIssueVehicle, ENIssueDriver, ENIssueMVR, ENIssueAccident,ENIssueRoadsideInsp, ENIssueRegDoc, ENIssueDA, ENIssueSS, ENIssueTraining, ENIssueHazmat, ENFMCSARoadsideInsp, ENFMCSAAccident, 
                         ENFMCSAViolation, ENFMCSASS
                FROM ProspectStaff LEFT JOIN ClientStaffCategory ON ProspectStaff.CategoryID=ClientStaffCategory.ID
                WHERE ProspectStaff.ProspectID=@ProspectID
                ORDER BY ClientStaffCategory.Name,ProspectStaff.Name,ProspectStaff.ID"
            cmd.CommandText = selectCmdStr
            ' The integer prospect id is passed as a BigInt parameter, so it never enters the SQL
            ' text.
            cmd.Parameters.Add(New SqlParameter("@ProspectID", SqlDbType.BigInt)).Value = _prospectId
            reader = cmd.ExecuteReader
            While reader.Read
                ' Rows.Add returns the new row's index, which every cell assignment below uses.
                index = dgClientStaff.Rows.Add()
                dgClientStaff.Rows(index).Cells(0).Value = reader("ID")
                dgClientStaff.Rows(index).Cells(1).Value = reader("CategoryName")
                dgClientStaff.Rows(index).Cells(2).Value = reader("Name")
                dgClientStaff.Rows(index).Cells(3).Value = reader("Title")
                ' Each phone cell joins the number and its type with one space; for example,
                ' Phone1 "555-0100" and PhoneType1 "Cell" give "555-0100 Cell".
                dgClientStaff.Rows(index).Cells(4).Value = reader("Phone1") & " " & reader("PhoneType1")
                dgClientStaff.Rows(index).Cells(5).Value = reader("Phone2") & " " & reader("PhoneType2")
                dgClientStaff.Rows(index).Cells(6).Value = reader("Phone3") & " " & reader("PhoneType3")
                dgClientStaff.Rows(index).Cells(7).Value = reader("Email")
                ' Address, City, State and Zip are joined in that order with single spaces into
                ' one display cell.
                dgClientStaff.Rows(index).Cells(8).Value = reader("Address") & " " & reader("City") & " " & reader("State") & " " & reader("Zip")
                ' The Entered and Edited cells show the user and then the date, and the date is
                ' turned into text by VB string concatenation.
                dgClientStaff.Rows(index).Cells(9).Value = reader("EnteredBy") & " " & reader("EnteredDate")
                dgClientStaff.Rows(index).Cells(10).Value = reader("EditedBy") & " " & reader("EditedDate")

                ' The flag indexes must match the checkbox column order set above; a value written
                ' to the wrong index would appear under another heading.
                dgClientStaff.Rows(index).Cells(11).Value = reader("ENServiceItem")
                dgClientStaff.Rows(index).Cells(12).Value = reader("ENBilling")
                dgClientStaff.Rows(index).Cells(13).Value = reader("ENLiveMVR")
                dgClientStaff.Rows(index).Cells(14).Value = reader("ENNewDriver")
                dgClientStaff.Rows(index).Cells(15).Value = reader("ENSPH")
                dgClientStaff.Rows(index).Cells(16).Value = reader("ENDriverApp")
                dgClientStaff.Rows(index).Cells(17).Value = reader("ENDARandom")
                dgClientStaff.Rows(index).Cells(18).Value = reader("ENIssueVehicle")
                dgClientStaff.Rows(index).Cells(19).Value = reader("ENIssueDriver")
                dgClientStaff.Rows(index).Cells(20).Value = reader("ENIssueMVR")
                dgClientStaff.Rows(index).Cells(21).Value = reader("ENIssueAccident")
                dgClientStaff.Rows(index).Cells(22).Value = reader("ENIssueRoadsideInsp")
                dgClientStaff.Rows(index).Cells(23).Value = reader("ENIssueDA")
                dgClientStaff.Rows(index).Cells(24).Value = reader("ENIssueRegDoc")
                dgClientStaff.Rows(index).Cells(25).Value = reader("ENIssueSS")
                dgClientStaff.Rows(index).Cells(26).Value = reader("ENIssueTraining")
                dgClientStaff.Rows(index).Cells(27).Value = reader("ENIssueHazmat")
                dgClientStaff.Rows(index).Cells(28).Value = reader("ENFMCSARoadsideInsp")
                dgClientStaff.Rows(index).Cells(29).Value = reader("ENFMCSAAccident")
                dgClientStaff.Rows(index).Cells(30).Value = reader("ENFMCSASS")

            End While
            ' Columns are sized after every row is loaded so that widths fit the longest values.
            dgClientStaff.AutoResizeColumns()
            reader.Close()
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ' The full exception text is shown, and Finally then closes the connection whether or
            ' not the read finished.
            MessageBox.Show(ex.ToString)
        Finally
            sqlConnection1.Close()
        End Try
    End Sub
    Private Sub dgClientStaff_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgClientStaff.CellDoubleClick
        ' A RowIndex of -1 means the header row was double-clicked, so no entry form opens then.
        If e.RowIndex < 0 Then Return
        Try
            Dim row As DataGridViewRow = dgClientStaff.Rows(e.RowIndex)
            Dim id As Integer = row.Cells(0).Value

            ProspectClientStaffEntry.LoadById(id)
            ProspectClientStaffEntry.ShowModal(ParentForm)
            ProspectClientStaffEntry.onChange = Sub()
                                                    _RefreshGridView()
                                                    _threadPool.StartAll()
                                                End Sub

        Catch ex As Exception
            Me.HandleException("Error opening Prospect Staff.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled only while at least one cell is selected, which keeps
    ''' SelectedCells(0) in their handlers from indexing an empty collection.
    ''' </summary>
    Private Sub dgClientStaff_SelectionChanged(sender As Object, e As EventArgs) Handles dgClientStaff.SelectionChanged
        Dim canEffectSelect As Boolean = dgClientStaff.SelectedCells.Count > 0
        btnCSEdit.Enabled = canEffectSelect
        btnCSDelete.Enabled = canEffectSelect
    End Sub
End Class
