'The sort the navigator's constructor hooks to its grid (lost): an empty (NULL) cell sorts as empty text, as in the
'other navigators' grids; other cells keep the grid's own comparison.
Partial Public Class SalesNavigator
    Private Sub gvDPQ_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs)
        If TypeOf e.CellValue1 Is DBNull Or TypeOf e.CellValue2 Is DBNull Then
            e.SortResult = If(TypeOf e.CellValue1 Is DBNull, "", e.CellValue1.ToString()).CompareTo(If(TypeOf e.CellValue2 Is DBNull, "", e.CellValue2.ToString()))
            e.Handled = True
        End If
    End Sub
End Class
