Imports Logic

'A screen that lists rows of a query in a grid, with its filters and buttons in a bar above (the viewers and the
'grid-edited setup screens of the Administrative and Help menus build on it).
Public Class GridScreen
    Inherits Form

    Friend bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .Padding = New Padding(6, 4, 6, 0)}
    Friend WithEvents grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False,
        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}

    Public Sub New()
        Size = New Size(900, 520)
        Controls.Add(grid)
        Controls.Add(bar)
    End Sub

    Protected Function AddToBar(Of T As Control)(label As String, ctl As T) As T
        If label <> "" Then bar.Controls.Add(New Label With {.Text = label, .AutoSize = True, .Margin = New Padding(6, 6, 0, 0)})
        bar.Controls.Add(ctl)
        Return ctl
    End Function

    Protected Function AddButton(text As String, click As EventHandler) As Button
        Dim btn = AddToBar("", New Button With {.Text = text, .AutoSize = True})
        AddHandler btn.Click, Sub(sender, e)
                                  Try
                                      click(sender, e)
                                  Catch ex As Exception
                                      Me.HandleException("Error: " & text, ex)
                                  End Try
                              End Sub
        Return btn
    End Function

    Friend Shared Function Query(sql As String, ParamArray parameters As SqlParameter()) As DataTable
        Dim table As New DataTable
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddRange(parameters)
                Using adapter As New SqlDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
            End Using
        End Using
        Return table
    End Function

    Protected Sub Fill(sql As String, ParamArray parameters As SqlParameter())
        grid.DataSource = Query(sql, parameters)
    End Sub

    'The selected row's value of a column (Nothing when no row is selected).
    Protected Function Selected(column As String) As Object
        If grid.CurrentRow Is Nothing Then Return Nothing
        Return CType(grid.CurrentRow.DataBoundItem, DataRowView)(column)
    End Function
End Class
