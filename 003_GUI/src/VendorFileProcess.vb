' Lets the user pick a vendor and a CSV or tab-delimited file, then checks each record against
' that vendor's fee and against the DrugAlcoholTest table, listing every problem in the results
' grid. On load the form fills the vendor list from the Vendor table and offers column letters A–Z
' for the specimen ID. Browse and FileOk put the chosen path into the text box, and Process reads
' it from there. Process reads the fee once, then parses the file record by record, reopening one
' shared connection and reusing one command for each specimen lookup.
Imports Logic

Public Class VendorFileProcess
    ''' <summary>
    ''' Adds one ListItem per Vendor row, in name order, with the name as text and the ID as value;
    ''' Process reads that value back to fetch the fee. The list is cleared first, so calling this
    ''' again doesn't duplicate entries.
    ''' </summary>
    Private Sub LoadVendors()
        Dim cmdLookUp As New SqlClient.SqlCommand
        Dim drLookup As SqlClient.SqlDataReader
        Dim con As New SqlClient.SqlConnection(Database.ConnectionString)

        Try
            Cursor.Current = Cursors.WaitCursor

            cmbVendor.Items.Clear()

            With cmdLookUp
                .Connection = con
                con.Open()

                .CommandText = "SELECT ID,Name FROM Vendor ORDER BY Name"
                drLookup = .ExecuteReader

                While drLookup.Read
                    cmbVendor.Items.Add(New ListItem(CStr(drLookup("Name")), CInt(drLookup("ID"))))
                End While

                drLookup.Close()
            End With

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' Runs whether the read loop finished or threw, so the connection is released either
            ' way.
            con.Close()
        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.Filter = "CSV files (*.csv)|*.csv"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' FileOk fires only when the user confirms, so cancelling the dialog keeps the previous
        ' path.
        txtFileName.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub VendorFileProcess_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadVendors()

        ' Letters map to field indexes through SelectedIndex in the order added, so choosing "C"
        ' (index 2) makes Process read data(2), the third field.
        cmbSpecimenIDColumn.Items.Add("A")
        cmbSpecimenIDColumn.Items.Add("B")
        cmbSpecimenIDColumn.Items.Add("C")
        cmbSpecimenIDColumn.Items.Add("D")
        cmbSpecimenIDColumn.Items.Add("E")
        cmbSpecimenIDColumn.Items.Add("F")
        cmbSpecimenIDColumn.Items.Add("G")
        cmbSpecimenIDColumn.Items.Add("H")
        cmbSpecimenIDColumn.Items.Add("I")
        cmbSpecimenIDColumn.Items.Add("J")
        cmbSpecimenIDColumn.Items.Add("K")
        cmbSpecimenIDColumn.Items.Add("L")
        cmbSpecimenIDColumn.Items.Add("M")
        cmbSpecimenIDColumn.Items.Add("N")
        cmbSpecimenIDColumn.Items.Add("O")
        cmbSpecimenIDColumn.Items.Add("P")
        cmbSpecimenIDColumn.Items.Add("Q")
        cmbSpecimenIDColumn.Items.Add("R")
        cmbSpecimenIDColumn.Items.Add("S")
        cmbSpecimenIDColumn.Items.Add("T")
        cmbSpecimenIDColumn.Items.Add("U")
        cmbSpecimenIDColumn.Items.Add("V")
        cmbSpecimenIDColumn.Items.Add("W")
        cmbSpecimenIDColumn.Items.Add("X")
        cmbSpecimenIDColumn.Items.Add("Y")
        cmbSpecimenIDColumn.Items.Add("Z")

        cmbSpecimenIDColumn.Text = "A"
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnQuest_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        ' Counts every parsed record, including ones with no problem, so the grid's Row value is
        ' the record's position in the file, starting at 1.
        Dim Row As Integer = 0
        Dim data() As String
        Dim FileName As String
        Dim Vendor As Double
        Dim SpecimenID As String
        Dim State As String = ""
        Dim cmdLookup As New SqlClient.SqlCommand
        Dim con As New SqlClient.SqlConnection(Database.ConnectionString)

        FileName = txtFileName.Text

        ' An empty path and a missing file or vendor each get their own message; nothing is parsed
        ' in either case.
        If (FileName <> "") Then
            If System.IO.File.Exists(FileName) And (cmbVendor.SelectedIndex >= 0) Then
                Try
                    Cursor.Current = Cursors.WaitCursor

                    ' Grab the Vendor's rate.
                    Try
                        cmdLookup.Connection = con
                        con.Open()

                        ' ISNULL turns a missing fee into 0.
                        cmdLookup.CommandText = "SELECT ISNULL(Fee,0) AS Fee FROM Vendor WHERE ID=@ID"
                        cmdLookup.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.BigInt)).Value = CType(cmbVendor.SelectedItem, ListItem).Value.ToString()
                        ' This query doesn't use the parameter, but it must be added to the
                        ' command here. The per-record lookup below sets it by name on this same
                        ' command, and Parameters("@SpecimenID") throws if it was never added.
                        cmdLookup.Parameters.Add(New SqlClient.SqlParameter("@SpecimenID", SqlDbType.VarChar)).Value = ""
                        ' Vendor keeps the fee for the whole run; each record's field 17 is
                        ' compared with it.
                        Vendor = JR.GetValue(CStr(cmdLookup.ExecuteScalar))
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                    Finally
                        ' Closing here lets each loop pass reopen the same connection.
                        con.Close()
                    End Try

                    Dim parser As New FileIO.TextFieldParser(FileName)
                    parser.TextFieldType = FileIO.FieldType.Delimited
                    ' Fields may be split by commas or tabs, and quoted fields may contain either.
                    parser.Delimiters = New String() {",", vbTab}
                    parser.HasFieldsEnclosedInQuotes = True

                    ' Initilize datagridview
                    dgResults.Rows.Clear()
                    ' There are three read-only columns: record number, problem category and
                    ' detail. Clearing the rows first means the grid shows only the current file's
                    ' results.
                    dgResults.ColumnCount = 3
                    dgResults.AllowUserToDeleteRows = False
                    dgResults.AllowUserToOrderColumns = False
                    dgResults.AllowUserToAddRows = False
                    dgResults.SelectionMode = DataGridViewSelectionMode.CellSelect

                    ' Set Column Properties
                    dgResults.Columns(0).HeaderText = "Row"
                    dgResults.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                    dgResults.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    dgResults.Columns(0).ReadOnly = True
                    dgResults.Columns(1).HeaderText = "Category"
                    dgResults.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                    dgResults.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    dgResults.Columns(1).ReadOnly = True
                    dgResults.Columns(2).HeaderText = "Description"
                    dgResults.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                    dgResults.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    dgResults.Columns(2).ReadOnly = True

                    dgResults.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    dgResults.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    dgResults.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                    While parser.EndOfData = False
                        ' Get the current line of data
                        data = parser.ReadFields

                        Row += 1
                        ' Trims the chosen field and removes apostrophes, so " '00123 " becomes
                        ' "00123".
                        SpecimenID = Replace(Trim(data(cmbSpecimenIDColumn.SelectedIndex)), "'", "")
                        ' Field index 16 is column Q. A record is flagged "Invalid Rate" when its
                        ' value there is above the vendor fee, even if its specimen ID is blank. A
                        ' record with fewer than 17 fields throws here, and the outer Catch then
                        ' ends the run after showing the error.
                        If Vendor < JR.GetValue(Trim(data(16))) Then
                            Dim NewRow As Long = Me.dgResults.Rows.Add()
                            Me.dgResults.Rows(CInt(NewRow)).Cells(0).Value = Row
                            Me.dgResults.Rows(CInt(NewRow)).Cells(1).Value = "Invalid Rate"
                            Me.dgResults.Rows(CInt(NewRow)).Cells(2).Value = "Specimen ID:" & SpecimenID & " - " & JR.GetValue(Trim(data(16)))
                        End If

                        ' Blank IDs skip the lookup, so they are never reported as not found.
                        If SpecimenID <> "" Then
                            ' Check to see if this exists
                            Try
                                cmdLookup.Connection = con
                                con.Open()

                                ' Counts matching tests that are billable, or non-billable with
                                ' DPQ set. SUBSTRING/PATINDEX removes leading zeros from the
                                ' stored ID: for '000123', PATINDEX finds the first non-'0' at
                                ' position 4, giving '123'. The appended '.' gives an all-zero ID
                                ' such as '000' position 4, so the result is empty.
                                cmdLookup.CommandText = "SELECT ISNULL(COUNT(*),0) AS TheCount FROM DrugAlcoholTest WHERE ((ISNULL(Billable,0)=0 AND ISNULL(DPQ,0)=1) OR (ISNULL(Billable,0)=1)) AND SUBSTRING(SpecimenID, PATINDEX('%[^0]%', SpecimenID+'.'), LEN(SpecimenID))=@SpecimenID"
                                cmdLookup.Parameters("@SpecimenID").Value = SpecimenID
                                ' A count of 0 adds a "Specimen ID Not Found" row with this
                                ' record's number.
                                If JR.GetValue(CStr(cmdLookup.ExecuteScalar)) = 0 Then
                                    Dim NewRow As Long = Me.dgResults.Rows.Add()
                                    Me.dgResults.Rows(CInt(NewRow)).Cells(0).Value = Row
                                    Me.dgResults.Rows(CInt(NewRow)).Cells(1).Value = "Specimen ID Not Found"
                                    Me.dgResults.Rows(CInt(NewRow)).Cells(2).Value = "Specimen ID:" & SpecimenID
                                End If
                            Catch ex As Exception
                                ' An error here affects only this record; the loop carries on with
                                ' the next one.
                                MessageBox.Show(ex.ToString)
                            Finally
                                con.Close()
                            End Try
                        End If
                    End While

                    dgResults.AutoResizeColumns()

                    Cursor.Current = Cursors.Default
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                Finally
                    ' Also closes the connection if an exception left it open between the fee
                    ' query and the loop's own Finally.
                    con.Close()
                End Try
            Else
                MsgBox("The file cannot be found or no Vendor selected.", , "File Not Found")
            End If
        Else
            MsgBox("No file selected.", , "No File Selected")
        End If
    End Sub
End Class
