''' <summary>
''' Resizes, selects and colors DataGridView cells and rows, and carries scroll position and
''' selection across a data refresh. SaveViewState captures the scroll indexes, each selected cell's
''' position, the integer id read from column 0 of that cell's row, and the row count.
''' RestoreViewState, called after the rows change, re-sorts the grid and scrolls back. It then
''' reselects cells whose row still carries the saved id, trying one row up or down when rows were
''' removed or added.
''' </summary>
Friend Module DataGridViewExtensions
    <System.Runtime.CompilerServices.Extension>
    Public Sub AutoResizeCells(this As DataGridView, Optional AdjustRows As Boolean = True)
        ' Double buffering is switched on even when the grid is hidden; the resize work below runs
        ' only while it is visible.
        DoubleBuffered(this, True)
        If this.Visible Then
            this.SuspendDrawing
            this.SuspendLayout()
            ' DisplayedCells sizes columns from the on-screen rows only; any column wider than 248
            ' pixels is then cut back to 248.
            this.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells) 'auto-size cells to longest item
            For Each column As DataGridViewColumn In this.Columns
                If column.Width > 248 Then column.Width = 248
            Next
            If AdjustRows Then this.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
            this.ResumeLayout()
            this.ResumeDrawing
        End If
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub DoubleBuffered(this As DataGridView, value As Boolean)
        Dim t As Type = this.GetType
        ' DoubleBuffered is a protected Control property, so it is reached through reflection with
        ' NonPublic. GetType gives the runtime type, so subclasses of DataGridView work too.
        Dim pi As Reflection.PropertyInfo = t.GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        pi.SetValue(this, value, Nothing)
    End Sub
    ''' <summary>Sets selected so SelectedCells shows something, also changes CurrentCell</summary>
    <Runtime.CompilerServices.Extension>
    Public Sub SelectCell(ByVal this As DataGridView, ByVal cell As DataGridViewCell)
        If cell Is Nothing OrElse cell.RowIndex < 0 Then Exit Sub
        cell.Selected = True
        this.CurrentCell = cell
    End Sub
    ''' <summary>Sets selected so SelectedRows shows something, also changes CurrentCell</summary>
    ''' <param name="rowIndex">Row index</param>
    <Runtime.CompilerServices.Extension>
    Public Sub SelectRow(this As DataGridView, rowIndex As Integer)
        SelectRow(this, this.Rows(rowIndex))
    End Sub
    ''' <summary>Sets selected so SelectedRows shows something, also changes CurrentCell</summary>
    ''' <param name="row">Row</param>
    <Runtime.CompilerServices.Extension>
    Public Sub SelectRow(this As DataGridView, row As DataGridViewRow)
        row.Selected = True
        ' CurrentCell moves to the first visible cell by column index; if no cell is visible it is
        ' left unchanged.
        For Each cell As DataGridViewCell In row.Cells
            If cell.Visible Then
                this.CurrentCell = cell
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Selection and SelectedIds are parallel lists: entry i holds a selected cell's (column, row)
    ''' and the column-0 id of that row. A row with several selected cells therefore repeats its id.
    ''' </summary>
    Public Structure DataGridViewViewState
        Property VScrollIndex As Integer
        Property HScrollIndex As Integer
        Property Selection As List(Of Drawing.Point)
        Property SelectedIds As List(Of Integer)
        Property OldRowCount As Integer
    End Structure
    <Runtime.CompilerServices.Extension>
    Public Function InitialViewState(this As DataGridView) As DataGridViewViewState
        ' Nothing gives 0 for both scroll indexes, and the empty lists make RestoreViewState
        ' select nothing.
        Return New DataGridViewViewState With {.VScrollIndex = Nothing, .HScrollIndex = Nothing, .Selection = New List(Of Drawing.Point), .SelectedIds = New List(Of Integer), .OldRowCount = 0}
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function SaveViewState(this As DataGridView) As DataGridViewViewState
        If this.ColumnCount = 0 Then Return this.InitialViewState
        Dim ScreenSelection As New List(Of Drawing.Point)
        Dim OldIds As New List(Of Integer)
        For Each cell As DataGridViewCell In this.SelectedCells
            ScreenSelection.Add(New Drawing.Point(cell.ColumnIndex, cell.RowIndex))
            Dim cell1 = this.Rows(cell.RowIndex).Cells(0)
            Dim id As Integer = Logic.Conversion.ToInteger(cell1.Value)
            OldIds.Add(id)
        Next
        ' FirstDisplayedScrollingRowIndex can be -1 when no row is shown, which RestoreViewState
        ' treats as out of range.
        Return New DataGridViewViewState With {.VScrollIndex = this.FirstDisplayedScrollingRowIndex, .HScrollIndex = this.FirstDisplayedScrollingColumnIndex, .Selection = ScreenSelection, .SelectedIds = OldIds, .OldRowCount = this.RowCount}
    End Function
    <Runtime.CompilerServices.Extension>
    Public Sub RestoreViewState(ByVal this As DataGridView, ByVal state As DataGridViewExtensions.DataGridViewViewState)
        Dim sortCol = this.SortedColumn
        ' Re-applying the current sort column and direction puts the rows in that order before
        ' saved positions are compared.
        If sortCol IsNot Nothing Then
            Select Case this.SortOrder
                Case SortOrder.Ascending : this.Sort(sortCol, System.ComponentModel.ListSortDirection.Ascending)
                Case SortOrder.Descending : this.Sort(sortCol, System.ComponentModel.ListSortDirection.Descending)
            End Select
        End If
        'vertical scroll
        If this.Rows.Count > state.VScrollIndex And state.VScrollIndex >= 0 Then
            ' A saved index that is still in range is reused as is.
            this.FirstDisplayedScrollingRowIndex = state.VScrollIndex
        ElseIf this.Rows.Count > 0 Then
            ' Otherwise it scrolls to the last row. For example, 40 saved with 30 rows now, or -1
            ' saved, gives row 29.
            this.FirstDisplayedScrollingRowIndex = this.Rows.Count - 1
        End If
        'horizontal scroll
        If this.Columns.Count > state.HScrollIndex And state.HScrollIndex >= 0 Then
            ' A frozen target column is left alone rather than made the first scrolling column.
            If Not this.Columns(state.HScrollIndex).Frozen Then this.FirstDisplayedScrollingColumnIndex = state.HScrollIndex
        ElseIf this.Columns.Count > 0 Then
            If Not this.Columns(this.Columns.Count - 1).Frozen Then this.FirstDisplayedScrollingColumnIndex = this.Columns.Count - 1
        End If
        'selection
        Dim deleted As Integer = 0
        ' deleted is a row offset added to every saved row index; once it is set to -1 or 1 it
        ' stays for all remaining cells.
        For i As Integer = 0 To state.SelectedIds.Count - 1
            Dim X As Drawing.Point = state.Selection(i)
            Dim SelectedId As Integer = state.SelectedIds(i)
            ' A shifted row past the end means the rows changed. With the same count or more rows,
            ' restoring stops entirely. With fewer rows, the first such cell sets offset -1 if the
            ' row above exists; otherwise the cell is skipped.
            If X.Y + deleted >= this.Rows.Count Then
                If this.Rows.Count = state.OldRowCount Then Exit Sub 'no change
                If this.Rows.Count < state.OldRowCount Then 'deleted rows
                    If deleted = 0 And X.Y - 1 < this.Rows.Count Then
                        deleted = -1
                    Else
                        Continue For
                    End If
                ElseIf this.Rows.Count > state.OldRowCount Then 'added rows
                    Exit Sub
                End If
            End If
            If X.Y + deleted < 0 Then Continue For
            Dim row As DataGridViewRow = this.Rows(X.Y + deleted)
            Dim id As Integer = Logic.Conversion.ToInteger(row.Cells(0).Value)
            ' A matching id, or an offset already in use, goes straight to the final check without
            ' a second guess.
            If id = SelectedId Or deleted <> 0 Then GoTo KeepLooking
            'if value changed don't look in other rows, crap shoot what level of sorting etc. was previously there 
            If this.RowCount < state.OldRowCount Then 'deleted rows
                ' Example: a cell saved at row 5 with id 42, with 10 rows before and 9 now, finds
                ' another id at row 5. Offset -1 is then tried, and row 4 holding 42 gets
                ' selected.
                deleted = -1 'try the row up (doesn't need to be displayed because can't cause errors)
                If X.Y + deleted < 0 Then Continue For
                row = this.Rows(X.Y + deleted)
                id = Logic.Conversion.ToInteger(row.Cells(0).Value)
            ElseIf this.RowCount > state.OldRowCount Then 'added rows
                ' With added rows the row below is tried instead, and the cell is skipped if that
                ' row lies past the end.
                deleted = 1 'try one down/ hopefully it is a selected cell 
                If X.Y + deleted > this.Rows.Count - 1 Then Continue For 'out of bounds? skip this cell
                row = this.Rows(X.Y + deleted)
                id = Logic.Conversion.ToInteger(row.Cells(0).Value)
            End If
KeepLooking:
            ' The cell is selected only when its row's column-0 id still equals the saved id.
            If id = SelectedId Then row.Cells(X.X).Selected = True
        Next
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub HighlightRed(this As DataGridViewRow)
        ' Row colors go on DefaultCellStyle, which the row's cells use unless their own Style sets
        ' a color.
        With this.DefaultCellStyle
            .BackColor = Color.Red
            .ForeColor = Color.GhostWhite
        End With
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub HighlightYellow(this As DataGridViewRow)
        With this.DefaultCellStyle
            .BackColor = Color.Yellow
            .ForeColor = Color.Black
        End With
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub HighlightRed(this As DataGridViewCell)
        With this.Style
            .BackColor = Color.Red
            .ForeColor = Color.GhostWhite
        End With
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub HighlightYellow(this As DataGridViewCell)
        With this.Style
            .BackColor = Color.Yellow
            .ForeColor = Color.Black
        End With
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub HighlightGray(this As DataGridViewCell)
        With this.Style
            .BackColor = Color.SlateGray
            .ForeColor = Color.Black
        End With
    End Sub
End Module
