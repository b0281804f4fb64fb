' Lets a user load an Excel sheet of card-fee rows, match each row's customer name to a single
' active service contract, review the matches in dgResults, and then write a closed customer
' contact plus one task line for each checked row. ImportData fills the grid from the workbook,
' and btnGenerate_Click reads that same grid back, so the grid's column order (checkbox, sheet
' row, customer, contract ID, fee date, fee amount, notes) is what ties the two together. Import
' must run before Generate, and a contact item must be chosen in ddlType, which the Load handler
' fills. Excel COM objects opened during import are closed and released in its Finally block.
Imports System.Data.SqlClient
Imports System.IO
Imports Logic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Public Class ProcessCustomerCCFees
    ''' <summary>
    ''' Runs the import against whatever path is in txtFileName, whether the user typed it or picked
    ''' it through Browse.
    ''' </summary>
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        ImportData()
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.Title = "Please Select File to Import"
        OpenFileDialog1.Filter = "Excel Files|*.xlsx;"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Copies the chosen path into the text box, because ImportData reads the path only from
        ' txtFileName.
        txtFileName.Text = OpenFileDialog1.FileName.ToString
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Disposing the form closes it at once, with no prompt, and leaves anything already
        ' written to the database in place.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the first worksheet's used range into an array and skips the header row. It adds one
    ''' grid row for each sheet row whose customer (column 2) and fee (column 3) are non-blank and
    ''' whose customer name matches at least one active contract. A single match gives a checked row
    ''' that is ready to generate. Several matches give an unchecked row with no contract ID, and no
    ''' match adds nothing.
    ''' </summary>
    Private Sub ImportData()
        Dim cn1 As New SqlClient.SqlConnection(Database.ConnectionString)

        Dim oExcel As Application = Nothing
        Dim oBooks As Workbooks = Nothing
        Dim oBook As Workbook = Nothing
        Dim oSheet As Worksheet = Nothing
        Dim oSheets As Sheets = Nothing
        Dim oRange As Range = Nothing
        Dim contractId As Long = 0

        Try
            ' An empty path returns silently, before Excel is started or the grid is touched.
            If txtFileName.Text = "" Then Exit Sub
            If Not File.Exists(txtFileName.Text) Then
                MsgBox("File Not Found!", , "File Not Found")
                Exit Sub
            End If


            oExcel = New Application()
            ' Alerts are suppressed so that opening or closing the workbook does not wait on an
            ' Excel dialog that is hidden from the user.
            oExcel.DisplayAlerts = False
            oBooks = oExcel.Workbooks
            oBook = oBooks.Open(txtFileName.Text)
            oExcel.Visible = False
            oSheets = oBook.Sheets
            ' Only the first sheet is read, and the Sheets collection in Excel interop is 1-based.
            oSheet = oSheets(1)
            Dim xlRange = oSheet.UsedRange


            'Add Checkbox column
            Dim chk As New DataGridViewCheckBoxColumn()
            ' The checkbox column is added first so it sits at index 0; setting ColumnCount to 8
            ' then supplies the remaining text columns.
            dgResults.Columns.Add(chk)

            ' Clearing the rows means each import replaces the previous results instead of adding
            ' to them.
            dgResults.Rows.Clear()
            dgResults.ColumnCount = 8

            dgResults.AllowUserToDeleteRows = False
            dgResults.AllowUserToOrderColumns = False
            dgResults.AllowUserToAddRows = False
            dgResults.SelectionMode = DataGridViewSelectionMode.CellSelect

            dgResults.Columns(0).HeaderText = "Create"                      'Create
            dgResults.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            dgResults.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(0).ReadOnly = False

            dgResults.Columns(1).HeaderText = "Row"                         'Row
            dgResults.Columns(1).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(1).ReadOnly = True

            dgResults.Columns(2).HeaderText = "Customer"                    'Customer
            dgResults.Columns(2).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(2).ReadOnly = True

            dgResults.Columns(3).HeaderText = "Contract ID"                 'Contract ID
            dgResults.Columns(3).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(3).ReadOnly = True

            dgResults.Columns(4).HeaderText = "Fee Date"                    'CC Fee Date
            dgResults.Columns(4).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(4).ReadOnly = True

            dgResults.Columns(5).HeaderText = "Fee Amount"                  'CC Fees
            dgResults.Columns(5).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The stored value is negative, and the "c" format shows it as currency in the local
            ' culture.
            dgResults.Columns(5).DefaultCellStyle.Format = "c"
            dgResults.Columns(5).ReadOnly = True

            dgResults.Columns(6).HeaderText = "Process Result"              'Process notes
            dgResults.Columns(6).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(6).ReadOnly = True

            dgResults.Columns(7).HeaderText = "Bill Result"                 'Customer Result
            dgResults.Columns(7).SortMode = DataGridViewColumnSortMode.Automatic
            dgResults.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgResults.Columns(7).ReadOnly = True

            dgResults.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            dgResults.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            dgResults.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Dim cmd10 As New SqlClient.SqlCommand
            cmd10.Connection = cn1
            ' One connection stays open for the whole loop, and each reader is closed before the
            ' next ExecuteReader, because the connection holds only one open reader at a time.
            cn1.Open()

            Dim CustomerID As Long = 0
            Dim CustomerName As String = ""
            Dim CCFeeDate As String = ""
            Dim CCFees As Double = 0.0
            Dim Cell1 As String = ""


            ' The WHERE on Customer.Name drops rows with no matching customer, so the LEFT JOIN
            ' acts as an inner join here; contracts are matched by exact customer name, not by ID.
            Cell1 = "SELECT ServiceContract.ID FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ServiceContract.Status='Active' AND Customer.Name=@CustomerName"
            cmd10.CommandText = Cell1
            ' The parameter is created once, and only its value changes for each row.
            cmd10.Parameters.Add(New SqlParameter("@CustomerName", SqlDbType.VarChar)).Value = ""

            ' The Value of a multi-cell range comes back as a 2D Object array whose bounds start
            ' at 1, so arr(i, 1) is column A of sheet row i.
            Dim arr As Object(,) = CType(xlRange.value(XlRangeValueDataType.xlRangeValueDefault), Object(,))

            If arr IsNot Nothing Then
                Dim rows As Integer = arr.GetUpperBound(0)
                Dim columns As Integer = arr.GetUpperBound(1)

                ' Starting at 2 skips the header row; i is the real spreadsheet row number and is
                ' what the Row column shows.
                For i As Integer = 2 To rows
                    ' A blank cell arrives as Nothing, and VB string comparison treats Nothing as
                    ' equal to "", so rows that lack a customer or a fee are skipped.
                    If CType(arr(i, 2), String) <> "" And CType(arr(i, 3), String) <> "" Then
                        CCFeeDate = IIf(CType(arr(i, 1), String) Is Nothing, "", CType(arr(i, 1), String))
                        CustomerName = IIf(CType(arr(i, 2), String) Is Nothing, "", CType(arr(i, 2), String))
                        ' The fee text is converted to Double on assignment, so a non-numeric fee
                        ' cell raises a conversion error. That error ends the whole import in the
                        ' Catch below, and the rows added so far stay in the grid.
                        CCFees = IIf(CType(arr(i, 3), String) Is Nothing, "", CType(arr(i, 3), String))


                        ' Reset for each row so a contract found for the previous row cannot carry
                        ' over.
                        contractId = 0
                        cmd10.Parameters("@CustomerName").Value = CustomerName
                        Dim drd As IDataReader = cmd10.ExecuteReader

                        'Get ID then need to check for multiple IDs
                        If drd.Read Then
                            contractId = CType(drd("ID"), Long)
                            ' A second record means the name matches several active contracts. The
                            ' row is shown unchecked with a blank contract ID, and contractId is
                            ' zeroed so the block below adds no second row.
                            If drd.Read Then
                                'Multiple contract IDs
                                Dim index1 = dgResults.Rows.Add()
                                dgResults.Rows(index1).Cells(0).Value = False                                       'Create flag
                                dgResults.Rows(index1).Cells(1).Value = i                                           'Row
                                dgResults.Rows(index1).Cells(2).Value = CustomerName                                'Customer
                                dgResults.Rows(index1).Cells(3).Value = ""                                          'Contract ID
                                dgResults.Rows(index1).Cells(4).Value = CCFeeDate                                   'CC Fee Date
                                ' The fee is the sheet amount times the rate, rounded to two
                                ' decimals and negated; for example, 100 at rate 0.03 gives
                                ' Math.Round(3.0, 2) * -1 = -3.
                                dgResults.Rows(index1).Cells(5).Value = Math.Round(CType(CCFees, Double) * CType(JR.GetValue(txtRate.Text), Double), 2) * -1                  'CC Fees
                                dgResults.Rows(index1).Cells(6).Value = "Contract ID NOT FOUND"            'Process notes
                                contractId = 0
                            End If
                        End If
                        drd.Close()

                        ' Reached only when exactly one contract matched; the row starts checked,
                        ' so Generate will create a contact for it.
                        If contractId > 0 Then
                            Dim index1 = dgResults.Rows.Add()
                            dgResults.Rows(index1).Cells(0).Value = True                                            'Create flag
                            dgResults.Rows(index1).Cells(1).Value = i                                               'Row
                            dgResults.Rows(index1).Cells(2).Value = CustomerName                                    'Customer
                            dgResults.Rows(index1).Cells(3).Value = contractId                                      'Contract ID
                            dgResults.Rows(index1).Cells(4).Value = CCFeeDate                                       'CC Fee Date
                            dgResults.Rows(index1).Cells(5).Value = Math.Round(CType(CCFees, Double) * CType(JR.GetValue(txtRate.Text), Double), 2) * -1                      'CC Fees
                            dgResults.Rows(index1).Cells(6).Value = "Fee Calculated"                                'Process notes
                        End If

                    End If

                Next
            End If

            ' The used range is released here only on success, while the Finally block releases
            ' the other Excel objects.
            ReleaseComObject(xlRange)
            MsgBox("File Processing Complete.", , "Complete")
        Catch ex As Exception
            ' Any Excel, SQL or conversion error is shown in full, and rows already added stay in
            ' the grid.
            MessageBox.Show(ex.ToString)
        Finally
            cn1.Close()
            ' The workbook is closed and Excel is quit before the COM references are released, so
            ' the Excel instance started above does not keep running.
            If oBook IsNot Nothing Then oBook.Close()
            If oExcel IsNot Nothing Then
                oExcel.UserControl = True
                oExcel.Quit()
            End If
            ' oRange is never assigned, so this passes Nothing, and the helper's own Catch absorbs
            ' the exception that follows.
            ReleaseComObject(oRange)
            ReleaseComObject(oSheets)
            ReleaseComObject(oSheet)
            ReleaseComObject(oBook)
            ReleaseComObject(oBooks)
            ReleaseComObject(oExcel)
        End Try
    End Sub

    ''' <summary>
    ''' Releases a COM reference and swallows any exception, so passing Nothing does not stop the
    ''' cleanup sequence. Because obj is ByVal, setting it to Nothing clears only the local
    ''' parameter, not the caller's variable.
    ''' </summary>
    Public Sub ReleaseComObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        End Try
    End Sub

    Private Sub ProcessCustomerCCFees_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A blank ListItem goes first so ddlType starts empty, which btnGenerate_Click checks
        ' before it does anything. The other items are built from each ContactTaskType.List
        ' entry's Value and Key.
        ddlType.Items.AddRange((New ListItem() {New ListItem()}.Concat(
                ContactTaskType.List.Select(Function(task) New ListItem(task.Value, task.Key))
                    )).ToArray())
    End Sub

    Private Sub btnSelectAllInvoice_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        ' Checks every row, including rows with a blank contract ID, and Generate then tries to
        ' insert those rows as well.
        For i As Integer = 0 To dgResults.Rows.Count - 1 Step 1
            dgResults.Rows(i).Cells(0).Value = True
        Next
    End Sub

    Private Sub btnSelectNoneInvoice_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For i As Integer = 0 To dgResults.Rows.Count - 1 Step 1
            dgResults.Rows(i).Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' For each checked grid row, inserts a CustomerContact tied to the row's contract and dated on
    ''' its fee date, then reads the new identity. It then inserts one CustomerContactTask that
    ''' carries the row's negative fee as Price and the selected ddlType id as TaskID.
    ''' </summary>
    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        Dim todocommand As New SqlClient.SqlCommand
        Dim todocommand1 As New SqlClient.SqlCommand
        Dim todocommand2 As New SqlClient.SqlCommand
        Dim cn1 As New SqlClient.SqlConnection(Database.ConnectionString)
        Dim contactID As Long = 0
        Dim maxIntakeId As Long = 0
        Dim taskID As Long = 0
        Dim taxrate As Double = 0.0
        Dim taxamount As Double = 0.0

        'check type is selected
        If ddlType.Text = "" Then MsgBox("You must select a contact item.", , "Contact Item Not Selected") : Exit Sub

        Try
            'Confirmation
            YesNoPrompt.ShowDialog("Confirm Generation", "Are you sure you want to generated selected client contacts all the contracts selected?", Nothing)
            ' Declining the prompt returns before the connection is opened, so nothing is written.
            If YesNoPrompt.choice = False Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            cn1.Open()
            todocommand1.Connection = cn1
            todocommand2.Connection = cn1

            'Create  Client contact
            Dim CM1 As String
            ' The SELECT @@IDENTITY after the insert returns the new contact's key through
            ' ExecuteScalar, and that key links the task row below.
            CM1 = "INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, TravelTime, ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate, Source)
                            VALUES(@ContractID, @EmployeeID, @StartTime, @EndTime, @TravelTime, @ContactTypeID, @ShortDescription, @Description, @Location, @Status, @EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @Source);SELECT @@IDENTITY;"
            todocommand1.CommandText = CM1
            ' Parameters are built once with placeholder values. The loop overwrites only
            ' contract, start time and end time for each row, so every other field is the same for
            ' every contact.
            todocommand1.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0
            todocommand1.Parameters.Add(New SqlParameter("@EmployeeID", SqlDbType.BigInt)).Value = 0
            todocommand1.Parameters.Add(New SqlParameter("@StartTime", SqlDbType.DateTime)).Value = Now().Date
            todocommand1.Parameters.Add(New SqlParameter("@EndTime", SqlDbType.DateTime)).Value = Now().Date
            todocommand1.Parameters.Add(New SqlParameter("@TravelTime", SqlDbType.Float)).Value = 0                                         'Travel Time
            todocommand1.Parameters.Add(New SqlParameter("@ContactTypeID", SqlDbType.BigInt)).Value = 8
            todocommand1.Parameters.Add(New SqlParameter("@ShortDescription", SqlDbType.VarChar)).Value = "CC Fee for payment received"
            todocommand1.Parameters.Add(New SqlParameter("@Description", SqlDbType.VarChar)).Value = "CC Fee for payment received"
            todocommand1.Parameters.Add(New SqlParameter("@Location", SqlDbType.VarChar)).Value = ""                                        'Location
            todocommand1.Parameters.Add(New SqlParameter("@Status", SqlDbType.VarChar)).Value = "Closed"
            ' The same @EnteredBy value fills both EnteredBy and EditedBy in the statement.
            todocommand1.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = User.current.username
            todocommand1.Parameters.Add(New SqlParameter("@Source", SqlDbType.VarChar)).Value = "Process CC Fees"

            'Create Contact task
            Dim CM2 As String
            CM2 = "INSERT INTO CustomerContactTask (ContactID, TaskID, Qty, Category, ItemDesc, Notes, Complete, Price, MVRState, ItemID)
                            VALUES(@ContactID, @TaskID, @Qty, @Category, @ItemDesc, @Notes, @Complete, @Price, @MVRState, @ItemID)"
            todocommand2.CommandText = CM2
            todocommand2.Parameters.Add(New SqlParameter("@ContactID", SqlDbType.BigInt)).Value = 0
            todocommand2.Parameters.Add(New SqlParameter("@TaskID", SqlDbType.BigInt)).Value = ddlType.SelectedId
            todocommand2.Parameters.Add(New SqlParameter("@Qty", SqlDbType.Float)).Value = 1
            todocommand2.Parameters.Add(New SqlParameter("@Category", SqlDbType.VarChar)).Value = ""
            todocommand2.Parameters.Add(New SqlParameter("@ItemDesc", SqlDbType.VarChar)).Value = ""
            todocommand2.Parameters.Add(New SqlParameter("@Notes", SqlDbType.VarChar)).Value = ""
            todocommand2.Parameters.Add(New SqlParameter("@Complete", SqlDbType.Bit)).Value = True
            todocommand2.Parameters.Add(New SqlParameter("@Price", SqlDbType.Float)).Value = 0
            todocommand2.Parameters.Add(New SqlParameter("@MVRState", SqlDbType.VarChar)).Value = ""                  'MVR State
            todocommand2.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0


            ' No transaction wraps the loop. If one row fails, contacts and tasks already inserted
            ' for earlier rows stay in the database, and later rows are not processed.
            For i As Integer = 0 To dgResults.Rows.Count - 1 Step 1
                'check select flag row is clicked
                If dgResults.Rows(i).Cells(0).Value = True Then
                    ' The fee date text from the sheet becomes both the start and the end time, so
                    ' it must convert to DateTime.
                    todocommand1.Parameters("@StartTime").Value = dgResults.Rows(i).Cells(4).Value
                    todocommand1.Parameters("@EndTime").Value = dgResults.Rows(i).Cells(4).Value
                    ' Rows from a multi-contract match hold "" here; if such a row is checked, the
                    ' value cannot convert to BigInt and the Catch below handles the error.
                    todocommand1.Parameters("@ContractID").Value = dgResults.Rows(i).Cells(3).Value
                    contactID = CType(todocommand1.ExecuteScalar, Long)


                    ' Price takes the rounded, negated fee from the grid, so each task records the
                    ' fee as a negative amount.
                    todocommand2.Parameters("@Price").Value = dgResults.Rows(i).Cells(5).Value
                    todocommand2.Parameters("@ContactID").Value = contactID
                    todocommand2.Parameters("@ItemDesc").Value = "CC Fee for payment received"
                    todocommand2.ExecuteNonQuery()
                End If
            Next

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Errors are passed to HandleException with a caption, and the connection is still
            ' closed in the Finally block.
            Me.HandleException("Error Process CC Fees Create Contacts", ex)
        Finally
            cn1.Close()
        End Try
    End Sub
End Class
