Public Class LogBook
    Public Structure TCellData
        Public Good As Boolean
        Public Error1 As Boolean
        Public Error2 As Boolean
        Public Error3 As Boolean
        Public Error4 As Boolean
        Public Error5 As Boolean
        Public Error6 As Boolean
        Public Error7 As Boolean
        Public Error8 As Boolean
        Public Error9 As Boolean
        Public Error10 As Boolean
        Public Location As String
    End Structure

    Public Structure TDimensions
        Public StartDate As DateTime
        Public EndDate As DateTime
        Public DriverCount As Integer
    End Structure

    Public Event VerticalScroll(position As Integer)
    Public Event CellClicked(offsetY As Integer, data As TCellData)

    Default Public Property CellData(logDate As DateTime, y As Integer) As TCellData
        Get
            Dim x = DateDiff(DateInterval.Day, Dimensions.StartDate, logDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Return _data(y * GridSize.Width + x)
        End Get
        Set(value As TCellData)
            Dim x = DateDiff(DateInterval.Day, Dimensions.StartDate, logDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            _data(y * GridSize.Width + x) = value
            _RedrawCell(x, y, value)
        End Set
    End Property

    Private _data As TCellData()
    Private _dimensions As TDimensions
    Public Property Dimensions() As TDimensions
        Get
            Return _dimensions
        End Get
        Set(value As TDimensions)
            _dimensions = value
            _Redimension()
        End Set
    End Property
    Public ReadOnly Property GridSize As Size
    Private _activeCell As Control

    Public ReadOnly Property SelectedDate As DateTime
        Get
            Dim index = table.Controls.IndexOf(_activeCell)
            Dim x = index Mod GridSize.Width
            Return _dimensions.StartDate.AddDays(x)
        End Get
    End Property

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True

        ' Remove the default rows from the headers so we can dynamically add them. The number was set arbitrarily
        headers.RowStyles.Clear()
        For n = 0 To 3
            Dim rowStyle As RowStyle = New RowStyle()
            rowStyle.SizeType = SizeType.Absolute
            rowStyle.Height = 20
            headers.RowStyles.Add(rowStyle)
        Next
    End Sub

    Public Sub Clear()
        SuspendLayout()
        SuspendDrawing()
        _DisposeControls(table.Controls)
        table.Controls.Clear()
        _activeCell = Nothing
        _data = Nothing
        ResumeDrawing()
        ResumeLayout()
    End Sub

    Public Sub ScrollY(position As Integer)
        vscroll.Value = position
        _ScrollTableY(position)
    End Sub

    Public Sub SetCurrentData(data As TCellData)
        If _activeCell Is Nothing Then Exit Sub
        Dim index = table.Controls.IndexOf(_activeCell)
        _data(index) = data
    End Sub

    Private Sub Me_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        _RedrawScrollbars() ' We must recalculate the maximum values for the scrollbars when the control resizes
    End Sub

    Private Sub hscroll_Scroll(sender As Object, e As ScrollEventArgs) Handles hscroll.Scroll
        _ScrollHeaderX(e.NewValue)
        _ScrollTableX(e.NewValue)
    End Sub

    Private Sub vscroll_Scroll(sender As Object, e As ScrollEventArgs) Handles vscroll.Scroll
        _ScrollTableY(e.NewValue)
        RaiseEvent VerticalScroll(e.NewValue)
    End Sub

    Private Sub tableCell_Click(sender As Object, e As MouseEventArgs)
        If _activeCell IsNot Nothing Then
            ' Highlight logic is my own, so we must reset the state when a new cell is selected
            Dim prevIndex = table.Controls.IndexOf(_activeCell)
            Dim prevData = _data(prevIndex)
            _RedrawCell(prevIndex Mod GridSize.Width, prevIndex \ GridSize.Width, prevData)
        End If

        Dim cell = CType(sender, Label)
        cell.BackColor = SystemColors.Highlight
        _activeCell = cell
        Dim index = table.Controls.IndexOf(cell)
        Dim data = _data(index)
        RaiseEvent CellClicked(index \ GridSize.Width, data)
    End Sub
End Class
#Region "Private functions"
Partial Public Class LogBook
    Private Sub _Redimension()
        ' Use TableLayoutPanels because there's no nice X/Y scroll controls
        Dim columns As Long = DateDiff(DateInterval.Day, _dimensions.StartDate.Date, _dimensions.EndDate.Date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
        ReDim _data(columns * _dimensions.DriverCount)
        _GridSize = New Size(columns, _dimensions.DriverCount)
        headers.ColumnCount = columns
        table.ColumnCount = columns
        table.RowCount = _dimensions.DriverCount
        _Redraw()
    End Sub

    Private Sub _Redraw()
        ' Suspend drawing and layout
        SuspendLayout()
        SuspendDrawing()
        _DisposeControls(headers.Controls)
        _DisposeControls(table.Controls)
        _activeCell = Nothing
        headers.ColumnStyles.Clear()
        table.ColumnStyles.Clear()

        ' Dynamically set the column count based on the number of days between start/end dates
        For i = 1 To table.ColumnCount
            headers.ColumnStyles.Add(New ColumnStyle() With {.SizeType = SizeType.Absolute, .Width = 40})
            table.ColumnStyles.Add(New ColumnStyle() With {.SizeType = SizeType.Absolute, .Width = 40})
        Next

        table.RowStyles.Clear()

        For i = 1 To table.RowCount
            Dim rowStyle As RowStyle = New RowStyle()
            rowStyle.SizeType = SizeType.Absolute
            rowStyle.Height = 21
            table.RowStyles.Add(rowStyle)
        Next

        ' Loop through the start/end dates and add the Month/Year and Day of Month row/column headers
        Dim date_tmp As Date = _dimensions.StartDate
        ' Month year
        While date_tmp.Year * 12 + date_tmp.Month <= _dimensions.EndDate.Year * 12 + _dimensions.EndDate.Month
            Dim span As Integer = DateTime.DaysInMonth(date_tmp.Year, date_tmp.Month) ' How many days this month/year has
            If date_tmp.Year = _dimensions.StartDate.Year AndAlso date_tmp.Month = _dimensions.StartDate.Month Then
                span = span - date_tmp.Day + 1 ' Offset the starting Month/Year by the Start Date
            End If
            If date_tmp.Year = _dimensions.EndDate.Year AndAlso date_tmp.Month = _dimensions.EndDate.Month Then
                span = span - DateTime.DaysInMonth(date_tmp.Year, date_tmp.Month) + _dimensions.EndDate.Day ' Offset the ending Month/Year by the End Date
            End If
            Dim tmp = New Label() With {
                .Dock = DockStyle.Fill,
                .Text = date_tmp.ToString("MMM yyyy"),
                .TextAlign = ContentAlignment.MiddleCenter
            }
            headers.Controls.Add(tmp)
            headers.SetColumnSpan(tmp, span)
            date_tmp = date_tmp.AddMonths(1)
        End While

        ' Day of week
        date_tmp = _dimensions.StartDate
        While date_tmp.Date <= _dimensions.EndDate.Date
            Dim tmp = New Label() With {
                .Dock = DockStyle.Fill,
                .Text = date_tmp.ToString("ddd"),
                .TextAlign = ContentAlignment.MiddleCenter
            }
            headers.Controls.Add(tmp)

            date_tmp = date_tmp.AddDays(1)
        End While

        ' Day of month
        date_tmp = _dimensions.StartDate
        While date_tmp.Date <= _dimensions.EndDate.Date
            Dim tmp = New Label() With {
                .Dock = DockStyle.Fill,
                .Text = date_tmp.Day,
                .TextAlign = ContentAlignment.MiddleCenter
            }
            headers.Controls.Add(tmp)
            date_tmp = date_tmp.AddDays(1)
        End While

        ' Populate the "table" with cells
        For y = 1 To _dimensions.DriverCount
            date_tmp = _dimensions.StartDate
            While date_tmp.Date <= _dimensions.EndDate.Date
                Dim tmp = New Label With {
                    .BackColor = Color.White,
                    .Dock = DockStyle.Fill,
                    .Margin = New Padding(0)
                }
                table.Controls.Add(tmp)
                AddHandler tmp.Click, AddressOf tableCell_Click
                date_tmp = date_tmp.AddDays(1)
            End While
        Next

        ' Recalculate the maximum values for the scrollbars
        _RedrawScrollbars()

        ' Re-enable layout and drawing
        ResumeDrawing()
        ResumeLayout()
    End Sub

    Private Sub _RedrawCell(x As Integer, y As Integer, value As TCellData)
        Dim color As Color = Color.White
        If value.Good Then
            color = Color.LightGreen
        ElseIf value.Error1 Or value.Error2 Or value.Error3 Or value.Error4 Or value.Error5 Or value.Error6 Or value.Error7 Or value.Error8 Or value.Error9 Or value.Error10 Then
            color = Color.Red
        End If

        Dim cell = table.GetControlFromPosition(x, y)
        cell.BackColor = color
    End Sub

    Private Sub _RedrawScrollbars()
        ' Force both the contents as well as the scrollbar controls to reset
        _ScrollHeaderX(0)
        _ScrollTableX(0)

        'The cells have a fixed width of 40px, so calculate the necessary maximum value based on the width of the control
        If table.Size.Width > tableContainer.Size.Width Then
            hscroll.Enabled = True
            hscroll.Value = 0

            ' There may be extra columns and we want to account for the position of the scroll being at the far right
            hscroll.Maximum = Math.Max(0, table.ColumnCount + 1 - tableContainer.Width / 40)
        Else
            hscroll.Enabled = False
            hscroll.Maximum = 1
        End If

        ' Every row is a fixed height of 21px,so calculate the maximum accordingly
        _ScrollTableY(0)
        If table.Height > tableContainer.Size.Height Then
            vscroll.Enabled = True
            vscroll.Value = 0
            vscroll.Maximum = Math.Max(0, table.RowCount + 1 - tableContainer.Height / 21)
        Else
            vscroll.Enabled = False
            vscroll.Maximum = 1
        End If
    End Sub

    Private Sub _ScrollHeaderX(position As Integer)
        headers.Left = -41 * position
        headers.Width = Math.Min(Width - headers.Left - vscroll.Width, table.Width)
    End Sub
    Private Sub _ScrollTableX(position As Integer)
        table.Left = -41 * position
    End Sub
    Private Sub _ScrollTableY(position As Integer)
        table.Top = -22 * position
    End Sub
    Private Sub _DisposeControls(controls As Control.ControlCollection)
        For i = controls.Count - 1 To 0 Step -1
            controls(i).Dispose()
        Next
    End Sub
End Class
#End Region
