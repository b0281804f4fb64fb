'Stands in for Microsoft.Office.Interop.Excel (Excel's COM interop; Excel is a host program that can't run here): an
'Application opens an .xlsx/.xls workbook read through ExcelDataReader; each sheet's UsedRange.Value gives the cells from its
'first to its last used row and column as Excel does, a 1-based two-dimensional array (numbers Double, dates Date, text String,
'empty Nothing). Only the members the import screens use; nothing is written back to the file.
Imports System.IO
Imports ExcelDataReader

Namespace Microsoft.Office.Interop.Excel
    Public Enum XlRangeValueDataType
        xlRangeValueDefault = 10
    End Enum

    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
            Workbooks.CloseAll()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _open As New List(Of Workbook)

        Friend Sub Remove(book As Workbook)
            _open.Remove(book)
        End Sub

        Friend Sub CloseAll()
            _open.Clear()
        End Sub

        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                             Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                             Optional IgnoreReadOnlyRecommended As Object = Nothing, Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing,
                             Optional Editable As Object = Nothing, Optional Notify As Object = Nothing, Optional Converter As Object = Nothing,
                             Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
            Dim book As New Workbook(Me)
            Using stream = File.Open(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using reader = ExcelReaderFactory.CreateReader(stream)
                    Do
                        Dim rows As New List(Of Object())
                        While reader.Read()
                            rows.Add(Enumerable.Range(0, reader.FieldCount).Select(Function(i) If(reader.IsDBNull(i), Nothing, reader.GetValue(i))).ToArray())
                        End While
                        book.Sheets.Add(New Worksheet(rows))
                    Loop While reader.NextResult()
                End Using
            End Using
            _open.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly _books As Workbooks
        Public ReadOnly Property Sheets As New Sheets

        Friend Sub New(books As Workbooks)
            _books = books
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            _books.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _list As New List(Of Worksheet)

        Friend Sub Add(sheet As Worksheet)
            _list.Add(sheet)
        End Sub

        'By position, from 1.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return _list(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public ReadOnly Property UsedRange As Range

        Friend Sub New(rows As List(Of Object()))
            'The used range runs from the first to the last row and column holding a value.
            Dim used = Function(v As Object) v IsNot Nothing AndAlso Not String.Empty.Equals(v)
            Dim firstRow = rows.FindIndex(Function(r) r.Any(used))
            If firstRow < 0 Then
                UsedRange = New Range(Nothing)
                Return
            End If
            Dim lastRow = rows.FindLastIndex(Function(r) r.Any(used))
            Dim firstCol = Integer.MaxValue, lastCol = -1
            For r = firstRow To lastRow
                For c = 0 To rows(r).Length - 1
                    If used(rows(r)(c)) Then firstCol = Math.Min(firstCol, c) : lastCol = Math.Max(lastCol, c)
                Next
            Next
            Dim cells(,) = CType(Array.CreateInstance(GetType(Object), {lastRow - firstRow + 1, lastCol - firstCol + 1}, {1, 1}), Object(,))
            For r = firstRow To lastRow
                For c = firstCol To Math.Min(lastCol, rows(r).Length - 1)
                    cells(r - firstRow + 1, c - firstCol + 1) = rows(r)(c)
                Next
            Next
            UsedRange = New Range(cells)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _cells(,) As Object

        Friend Sub New(cells(,) As Object)
            _cells = cells
        End Sub

        'A range of one cell gives that cell's value, a larger one the 1-based array (an empty sheet: Nothing).
        Public ReadOnly Property Value(Optional RangeValueDataType As Object = Nothing) As Object
            Get
                If _cells IsNot Nothing AndAlso _cells.Length = 1 Then Return _cells(1, 1)
                Return _cells
            End Get
        End Property
    End Class
End Namespace
