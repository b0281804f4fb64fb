' The sheet goes from LoadFile into a DataTable bound to the grid, and Import reads it back from
' grid.DataSource, so a file must be opened before importing. The table's column names are read
' from the database's schema each time they are needed. All rows are inserted in one transaction.
Imports System.IO
Imports ExcelDataReader
Imports Logic

'Imports the rows of an XLSX sheet into one table for a contract: the first row names the columns; each heading that is a
'column of the table (Driver or Vehicle) is taken, the others are reported and left out. The sheet is read by ExcelDataReader.
Public Class XlsxImport
    Inherits GridScreen

    ''' <summary>
    ''' Empty for the public constructor; the subclasses set Driver or Vehicle.
    ''' </summary>
    Private ReadOnly _table As String
    ''' <summary>
    ''' Created by a field initializer, so it exists even when the constructor returns early.
    ''' </summary>
    Friend ddlContract As ComboBox = AddToBar("Contract:", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300})
    Friend lblResult As Label = New Label With {.Dock = DockStyle.Bottom, .Height = 40}

    Public Sub New()
        Me.New("")
    End Sub

    Protected Sub New(table As String)
        _table = table
        ' With no table name only the field initializers have run: no title, list or buttons.
        If table = "" Then Return
        Text = "Import " & table & "s (XLSX)"
        Controls.Add(lblResult)
        ' Column 0 of the contracts query is the ID and column 1 the display name.
        For Each row As DataRow In Query(IncidentCodePointByClient.ContractsSql).Rows
            ddlContract.Items.Add(New ListItem(Conversion.ToString(row(1)), Conversion.ToInteger(row(0))))
        Next
        AddButton("Open XLSX...", Sub()
                                      Using dlg As New OpenFileDialog With {.Filter = "Excel workbooks (*.xlsx)|*.xlsx"}
                                          If dlg.ShowDialog() = DialogResult.OK Then LoadFile(dlg.FileName)
                                      End Using
                                  End Sub)
        AddButton("Import", Sub() Import())
    End Sub

    'Shows the sheet's rows; columns the table lacks are named below the grid.
    Public Sub LoadFile(fileName As String)
        Dim sheet As New DataTable
        Using stream = File.Open(fileName, FileMode.Open, FileAccess.Read)
            Using reader = ExcelReaderFactory.CreateReader(stream)
                If reader.Read() Then
                    For i = 0 To reader.FieldCount - 1
                        ' Header cells, trimmed, become the column names; a repeated heading makes
                        ' Columns.Add throw.
                        sheet.Columns.Add(Conversion.ToString(reader.GetValue(i)).Trim(), GetType(Object))
                    Next
                End If
                While reader.Read()
                    Dim values(sheet.Columns.Count - 1) As Object
                    For i = 0 To values.Length - 1
                        values(i) = reader.GetValue(i)
                    Next
                    ' Rows whose cells are all blank are skipped, so trailing empty rows are not
                    ' counted.
                    If values.Any(Function(v) Conversion.ToString(v) <> "") Then sheet.Rows.Add(values)
                End While
            End Using
        End Using
        grid.DataSource = sheet
        ' ID and ContractID are never in _Columns, so a sheet column named either is listed as
        ' left out.
        Dim unknown = sheet.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) Not _Columns().Contains(c)).ToList()
        lblResult.Text = sheet.Rows.Count & " row(s)." & If(unknown.Count > 0, " Not a column of " & _table & ", left out: " & String.Join(", ", unknown), "")
    End Sub

    Private Function _Columns() As HashSet(Of String)
        ' TOP 0 returns the schema without rows; the set matches names ignoring case.
        Return New HashSet(Of String)(Query("SELECT TOP 0 * FROM " & _table).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).
            Where(Function(c) Not String.Equals(c, "ID", StringComparison.OrdinalIgnoreCase) AndAlso Not String.Equals(c, "ContractID", StringComparison.OrdinalIgnoreCase)),
            StringComparer.OrdinalIgnoreCase)
    End Function

    'Inserts each row of the sheet for the chosen contract.
    Public Sub Import()
        Dim sheet = TryCast(grid.DataSource, DataTable)
        ' A contract ID of 0 counts as none chosen.
        If sheet Is Nothing OrElse ddlContract.SelectedId() = 0 Then
            MessageError.ShowDialog("Nothing To Import", "Choose the contract and open the sheet first.")
            Return
        End If
        Dim columns = _Columns()
        Dim types = Query("SELECT TOP 0 * FROM " & _table).Columns
        ' Keeps the sheet's column order, which fixes the @p index of each column.
        Dim names = sheet.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) columns.Contains(c)).ToList()
        Dim count = 0
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' If any insert or conversion throws, Commit is never reached and disposing the
            ' transaction rolls it back, so no row is kept.
            Using tr = cn.BeginTransaction()
                For Each row As DataRow In sheet.Rows
                    ' For Driver with columns Name and License this builds INSERT INTO Driver
                    ' (ContractID, [Name], [License]) VALUES (@contract, @p0, @p1).
                    Using cmd As New SqlCommand("INSERT INTO " & _table & " (ContractID" & String.Concat(names.Select(Function(n) ", [" & n & "]")) & ") VALUES (@contract" &
                                                String.Concat(names.Select(Function(n, i) ", @p" & i)) & ")", cn, tr)
                        cmd.Parameters.AddWithValue("contract", ddlContract.SelectedId())
                        For i = 0 To names.Count - 1
                            cmd.Parameters.AddWithValue("p" & i, _Value(row(names(i)), types(names(i)).DataType))
                        Next
                        cmd.ExecuteNonQuery()
                        count += 1
                    End Using
                Next
                tr.Commit()
            End Using
        End Using
        lblResult.Text = count & " " & _table & " row(s) imported."
    End Sub

    Private Shared Function _Value(value As Object, type As Type) As Object
        ' Nothing, DBNull and whitespace-only cells all become SQL NULL.
        If value Is Nothing OrElse value Is DBNull.Value OrElse Conversion.ToString(value).Trim() = "" Then Return DBNull.Value
        If type Is GetType(String) Then Return Conversion.ToString(value).Trim()
        If type Is GetType(Boolean) Then Return Conversion.ToBoolean(value)
        If type Is GetType(Date) Then Return Conversion.ToDate(value)
        ' Other types use ChangeType, so "42" becomes 42 for an Int32 column and text that cannot
        ' be parsed throws.
        Return Convert.ChangeType(value, type)
    End Function
End Class

''' <summary>
''' Fixes the table to Driver.
''' </summary>
Public Class ImportDrivers
    Inherits XlsxImport
    Public Sub New()
        MyBase.New("Driver")
    End Sub
End Class

''' <summary>
''' Fixes the table to Vehicle.
''' </summary>
Public Class ImportVehicles
    Inherits XlsxImport
    Public Sub New()
        MyBase.New("Vehicle")
    End Sub
End Class
