' Lets the user view and edit the per-state prices of a ContactTaskType in a two-column grid of
' state and price. SetValues must come first: it keeps the task type that the button handler,
' GetUserEdits and the refresh all read. The grid is filled from statePrices, with NaN shown as a
' blank cell. GetUserEdits replaces statePrices with the grid's contents, and a blank or
' non-numeric cell becomes NaN again.
Imports Logic

Public Class ClientContactTaskTypeEntry_PricingByState
    Private _taskType As ContactTaskType
    ''' <summary>
    ''' Set when the grid is filled while hidden; the VisibleChanged handler then does the resize.
    ''' </summary>
    Private _gvPrices_NeedsResized As Boolean = False

    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If _gvPrices_NeedsResized Then
            gvPrices.AutoResizeCells(True)
            _gvPrices_NeedsResized = False
        End If
    End Sub

    Private Sub btnSetToDefault_Click(sender As Object, e As EventArgs) Handles btnSetToDefault.Click
        ' A NaN default is written as an empty string so the cells show blank rather than "NaN".
        Dim val As Object = If(Double.IsNaN(_taskType.billableAmount), "", _taskType.billableAmount)
        For Each row As DataGridViewRow In gvPrices.Rows
            row.Cells(1).Value = val
        Next
    End Sub

    Public Sub GetUserEdits()
        Dim result As New Dictionary(Of String, Double)
        For Each row As DataGridViewRow In gvPrices.Rows
            Dim state As String = row.Cells(0).Value
            ' A blank or non-numeric cell, such as "abc", is stored as NaN.
            Dim val As Object = If(IsNumeric(row.Cells(1).Value), row.Cells(1).Value, Double.NaN)
            ' Dictionary.Add throws if two rows carry the same state.
            result.Add(state, val)
        Next
        _taskType.statePrices = result
    End Sub

    Public Sub SetValues(taskType As ContactTaskType)
        _taskType = taskType
        _RefreshGridview()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

    End Sub

    Private Sub _RefreshGridview()
        gvPrices.Rows.Clear()
        ' A task type with id 1 gets an empty grid.
        If _taskType.id = 1 Then
            Return
        End If
        For Each pair As KeyValuePair(Of String, Double) In _taskType.statePrices
            Dim val As Object = If(Double.IsNaN(pair.Value), "", pair.Value)
            gvPrices.Rows.Add(pair.Key, val)
        Next
        ' The resize is deferred while the grid is hidden.
        If gvPrices.Visible Then
            gvPrices.AutoResizeCells(True)
        Else
            _gvPrices_NeedsResized = True
        End If
    End Sub

    Private Sub ClientContactTaskTypeEntry_PricingByState_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
