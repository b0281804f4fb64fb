' Lists every ContactTaskType with its default billable amount next to this customer's own price,
' and collects the edited prices back into the customer. Initialize must run before SetValues,
' because _RefreshGridView queues its query on the stored thread pool. The query runs on a worker
' thread, and each row is handed to the UI thread through Invoke. GetUserEdits keeps only the rows
' whose client price is numeric, keyed by task id.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports Logic

Public Class ClientEntry_Pricing
    Private _client As Customer
    Private _threadPool As ThreadPool
    Private _gvPricing_NeedsResized As Boolean = False

    ''' <summary>
    ''' Finishes a resize that was skipped because the grid was hidden when its rows arrived.
    ''' </summary>
    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If _gvPricing_NeedsResized Then
            gvPricing.AutoResizeCells(True)
            _gvPricing_NeedsResized = False
        End If
    End Sub

    Public Sub GetUserEdits()
        _client.prices = _GetPrices()
    End Sub

    Public Sub Initialize(threadPool As ThreadPool)
        _threadPool = threadPool
    End Sub

    Public Sub SetValues(client As Customer)
        _client = client
        _RefreshGridView()
    End Sub

    Private Function _GetPrices() As Dictionary(Of Integer, Double)
        Dim result As New Dictionary(Of Integer, Double)
        For Each row As DataGridViewRow In gvPricing.Rows
            ' The cell is turned into a string so IsNumeric can test it. A blank cell, such as a
            ' DBNull Price, fails the test, so that task gets no entry in the result.
            Dim cell As String = Logic.Conversion.ToString(row.Cells("colClientPrice").Value)
            If IsNumeric(cell) Then
                Dim taskId As Integer = row.Cells("colId").Value
                ' The "colId" value comes from the ID column of the query, so each task id appears
                ' once and Add does not throw.
                result.Add(taskId, CDbl(cell))
            End If
        Next
        Return result
    End Function

    Private Sub _RefreshGridView()
        ' The customer filter sits inside the LEFT JOIN subquery, so task types without a customer
        ' price still appear with a null Price.
        Dim sqlStr = New XCData("
            SELECT CTT.ID,CTT.Name,CTT.Description,CTT.BillableAmount,CP.Price
            FROM ContactTaskType CTT
            LEFT JOIN (SELECT TaskID,Price FROM CustomerPricing WHERE CustomerID=@clientId) CP
                on ctt.id = cp.tASKid
            ORDER BY CTT.Name
            ").Value
        ' The rows are cleared on the UI thread before the worker starts adding rows.
        gvPricing.Rows.Clear()
        _threadPool.Enqueue(
            Sub()
                Using conn As New SqlConnection(Database.ConnectionString)
                    conn.Open()
                    Dim command As New SqlCommand(sqlStr, conn)
                    command.Parameters.AddWithValue("clientId", _client.id)
                    Dim reader As SqlDataReader = command.ExecuteReader
                    While reader.Read
                        ' A fresh array is built on each pass, so each Invoke closure adds its own
                        ' row's values.
                        Dim rowArr = {
                            reader("ID"),
                            reader("Name"),
                            reader("Description"),
                            reader("BillableAmount"),
                            reader("Price")
                        }
                        ' Invoke blocks the worker until the row has been added on the UI thread.
                        Invoke(Sub() gvPricing.Rows.Add(rowArr))
                    End While
                End Using
                ' This runs only after the reader is exhausted, so the resize, or its deferral,
                ' covers every row.
                Invoke(
                    Sub()
                        If gvPricing.Visible Then
                            gvPricing.AutoResizeCells(True)
                        Else
                            _gvPricing_NeedsResized = True
                        End If
                    End Sub)
            End Sub)
    End Sub

    Private Sub gvPricing_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvPricing.CellContentClick

    End Sub
End Class
