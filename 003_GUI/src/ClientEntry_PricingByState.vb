''' <summary>
''' ClientEntry_OBDAVIO's page of the client's prices by state (CustomerPricingByState): a row per task, state and MVR type
''' with its price. The form does not ask this page for edits: its own button saves the rows (once the client is saved);
''' a row without a task, a state or a numeric price is refused.
''' </summary>
Public Class ClientEntry_PricingByState
    Inherits UserControl

    Private _client As Logic.Customer
    ''' <summary>
    ''' Maps task name to task id. The grid's task column holds names, and SavePrices maps them back
    ''' to ids through this.
    ''' </summary>
    Private _tasks As New Dictionary(Of String, Integer)
    Friend validator As New Validator

    Friend colTask As New DataGridViewComboBoxColumn With {.Name = "colTask", .HeaderText = "Task", .Width = 250}
    Friend colState As New DataGridViewComboBoxColumn With {.Name = "colState", .HeaderText = "State", .Width = 80}
    Friend colMvrType As New DataGridViewTextBoxColumn With {.Name = "colMvrType", .HeaderText = "MVR Type", .Width = 150}
    Friend colPrice As New DataGridViewTextBoxColumn With {.Name = "colPrice", .HeaderText = "Price", .Width = 100}
    Friend gvPrices As New DataGridView With {.Location = New Point(12, 12), .Size = New Size(640, 400), .AllowUserToAddRows = True,
                                               .AllowUserToDeleteRows = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left}
    Friend WithEvents btnSavePrices As New Button With {.Text = "Save Prices By State", .Location = New Point(12, 420), .Size = New Size(160, 26),
                                                         .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}

    Sub New()
        gvPrices.Columns.AddRange({colTask, colState, colMvrType, colPrice})
        Me.Controls.AddRange({gvPrices, btnSavePrices})
    End Sub

    ''' <summary>
    ''' Fills the two combo columns. SetValues needs _tasks to be filled so it can turn stored task
    ''' ids into names.
    ''' </summary>
    Public Sub Initialize(threadPool As Logic.ThreadPool, pricing As ClientEntry_Pricing)
        _tasks.Clear()
        colTask.Items.Clear()
        For Each task In Logic.ContactTaskType.List()
            ' When two task types share a name, only the first one's id is kept, so each name
            ' appears once in the column.
            If _tasks.ContainsKey(task.Value) Then Continue For
            _tasks.Add(task.Value, task.Key)
            colTask.Items.Add(task.Value)
        Next
        colState.Items.Clear()
        colState.Items.AddRange(Logic.State.List().ToArray())
    End Sub

    Public Sub SetValues(client As Logic.Customer)
        _client = client
        gvPrices.Rows.Clear()
        validator.Clear()
        ' A new client (id 0) gets an empty grid and a disabled button, since prices are saved
        ' against the client's id.
        btnSavePrices.Enabled = client.id <> 0
        If client.id = 0 Then Return
        For Each row In Logic.CustomerPricingByState.List(client.id)
            ' Reverse lookup by id. When no task has that id, FirstOrDefault gives an empty pair
            ' whose Key is Nothing.
            Dim taskName = _tasks.FirstOrDefault(Function(task) task.Value = row.taskID).Key
            ' Rows whose task or state is not among the columns' items are left out, so every
            ' combo cell holds one of its column's items.
            If taskName Is Nothing OrElse Not colState.Items.Contains(row.state) Then Continue For
            gvPrices.Rows.Add(taskName, row.state, row.mvrType, row.price)
        Next
    End Sub

    ''' <summary>Saves the grid's rows as the client's prices by state; False (nothing saved) when a row lacks a task, state or price.</summary>
    Public Function SavePrices() As Boolean
        Dim prices As New List(Of Logic.CustomerPricingByState)
        Dim isValid = True
        For Each row As DataGridViewRow In gvPrices.Rows
            ' The grid's blank add-row is not a price.
            If row.IsNewRow Then Continue For
            Dim task = Logic.Conversion.ToString(row.Cells("colTask").Value)
            Dim state = Logic.Conversion.ToString(row.Cells("colState").Value)
            Dim price = Logic.Conversion.ToString(row.Cells("colPrice").Value)
            ' A bad row makes the whole save invalid, but the loop goes on; since nothing is saved
            ' then, the save is all or nothing. For example, a price of 12.50 passes IsNumeric and
            ' is stored as 12.5, while abc fails.
            If Not _tasks.ContainsKey(task) OrElse state = "" OrElse Not IsNumeric(price) Then
                isValid = False
                Continue For
            End If
            prices.Add(New Logic.CustomerPricingByState With {.taskID = _tasks(task), .state = state,
                       .mvrType = Logic.Conversion.ToString(row.Cells("colMvrType").Value), .price = CDbl(price)})
        Next
        ' The message is set or cleared on each attempt, so a valid save removes an earlier one.
        validator.SetError(gvPrices, If(isValid, Nothing, "Each row needs a task, a state and a price."))
        If Not isValid Then Return False
        Try
            Logic.CustomerPricingByState.Save(_client.id, prices)
            Return True
        Catch ex As Exception
            ' A failure is shown to the user and reported as False, like an invalid row.
            Me.HandleException("Error saving the client's prices by state.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSavePrices_Click(sender As Object, e As EventArgs) Handles btnSavePrices.Click
        ' The result is not needed here, because both failure paths already show their reason.
        SavePrices()
    End Sub
End Class
