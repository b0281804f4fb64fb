' Writes a DataGridView to a CSV file: only visible columns, in their on-screen order, with each
' header and formatted cell value double-quoted.
Imports System.IO
Imports System.Text

'Exports a grid's visible columns and rows to a CSV file the user names (the navigators' Ctrl+C).
Public Module GridExport
    Public Sub ExportGridToCSV(ByRef grid As DataGridView)
        Using dlg As New SaveFileDialog With {.Filter = "CSV files (*.csv)|*.csv", .FileName = grid.Name & ".csv"}
            If dlg.ShowDialog() <> DialogResult.OK Then Return
            WriteCsv(grid, dlg.FileName)
        End Using
    End Sub

    Friend Sub WriteCsv(grid As DataGridView, fileName As String)
        Dim columns = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim csv As New StringBuilder
        csv.AppendLine(String.Join(",", columns.Select(Function(c) Quote(c.HeaderText))))
        For Each row As DataGridViewRow In grid.Rows
            ' The grid's empty new-row placeholder holds no data and is left out.
            If row.IsNewRow Then Continue For
            csv.AppendLine(String.Join(",", columns.Select(Function(c) Quote(Convert.ToString(row.Cells(c.Index).FormattedValue)))))
        Next
        File.WriteAllText(fileName, csv.ToString())
    End Sub

    Private Function Quote(value As String) As String
        ' Every field is quoted and inner quotes are doubled, so a"b becomes "a""b". Commas and
        ' line breaks inside a value stay within one field.
        Return """" & value.Replace("""", """""") & """"
    End Function
End Module
