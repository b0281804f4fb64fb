' Each grid gets the contract's rows from web_DriverApplication through _RefreshGrid. Every
' per-grid load passes one fixed status. The main grid instead turns the dropdown's shown name
' into a status through _statuses, the map _RefreshStatuses also fills the dropdown from.
' _RefreshGrid reads on the thread that calls it and then hands the finished rows to the window's
' thread with Invoke.
Imports System.Data.SqlClient

''' <summary>
''' What the web application tab lost: its contract, thread pool and logo, the application statuses to choose from and
''' the loads of its grids (the contract's applications of each status, web_DriverApplication, each on its own thread
''' and shown on the window's thread).
''' </summary>
Partial Public Class ServiceContractEntry_WebApp

    Private _threadPool As Logic.ThreadPool
    Private _contract As Logic.ServiceContract
    Private _logo As Image

    ''' <summary>The shown status -> the applications' status (Nothing: all of them).</summary>
    Private Shared ReadOnly _statuses As New Logic.OrderedDictionary(Of String, String) From {
        {"All", Nothing}, {"Incomplete", "incomplete"}, {"Submitted", "submitted"}, {"OBDAVIO Processing", "in review"},
        {"DPQ Processing", "prequal"}, {"Hired", "hired"}, {"Not Hired", "rejected"}, {"Transfer Pending", "transfer pending"}}

    ''' <summary>
    ''' The shown text is read before Items.Clear and written back afterwards, so the same status
    ''' stays shown once the list is refilled with _statuses' keys in their order.
    ''' </summary>
    Private Sub _RefreshStatuses()
        Dim shown = ddlStatus.Text
        ddlStatus.Items.Clear()
        ddlStatus.Items.AddRange(_statuses.Keys.ToArray())
        ddlStatus.Text = shown
    End Sub

    ''' <summary>
    ''' The stream is closed when the Using ends, so the decoded image is copied into a new Bitmap
    ''' that does not depend on it; value must be a Byte() or CType throws.
    ''' </summary>
    Private Shared Function _LoadImage(value As Object) As Image
        Using stream As New IO.MemoryStream(CType(value, Byte()))
            Return New Bitmap(Image.FromStream(stream))
        End Using
    End Function

    ''' <summary>The contract's applications of one status (all when Nothing) into the grid, whose columns are those of gvApps.</summary>
    Private Sub _RefreshGrid(grid As DataGridView, contractId As Integer, status As String)
        ' The rows are gathered off the window's thread and only handed over once the reader is
        ' done, so the grid changes in a single Invoke.
        Dim rows As New List(Of Object())
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' The LEFT JOINs keep applications with no contract, customer or driver row: a missing
            ' customer name reads '' and a missing driver reads 0; a NULL @status drops the status
            ' filter, and the newest id comes first.
            Dim sql = "SELECT A.clientId, ISNULL(C.Name,''), A.id, ISNULL(A.applicantNameLast,'') + ', ' + ISNULL(A.applicantNameFirst,''), dbo.MaskSocial(A.applicantSocial), A.dateSubmitted, ISNULL(A.canDriverEdit,0), A.status, ISNULL(D.ID,0)
                FROM web_DriverApplication A LEFT JOIN ServiceContract SC ON A.clientId=SC.ID LEFT JOIN Customer C ON SC.CustomerID=C.ID LEFT JOIN Driver D ON D.webAppID=A.id
                WHERE A.clientId=@contractId AND (@status IS NULL OR A.status=@status) ORDER BY A.id DESC"
            Using command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("contractId", contractId)
                ' Nothing is turned into DBNull.Value, because a parameter whose value is Nothing
                ' is not sent to the server as NULL.
                command.Parameters.AddWithValue("status", If(CObj(status), DBNull.Value))
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        ' The 12 cells follow gvApps' columns: reader columns 0 to 4, two empty
                        ' cells, the submitted date as a short date ('' when NULL), reader columns
                        ' 6 and 7, one more empty cell, then the driver id.
                        rows.Add({reader(0), reader(1), reader(2), reader(3), reader(4), "", "", If(IsDBNull(reader(5)), "", CDate(reader(5)).ToShortDateString), reader(6), reader(7), "", reader(8)})
                    End While
                End Using
            End Using
        End Using
        ' Invoke waits until the window's thread has run this; the grid is cleared first so each
        ' load replaces its rows rather than adding to them.
        Me.Invoke(Sub()
                      grid.Rows.Clear()
                      For Each row In rows
                          grid.Rows.Add(row)
                      Next
                  End Sub)
    End Sub

    ''' <summary>
    ''' Each fixed status here matches the value _statuses gives for that grid's shown name, e.g.
    ''' Incomplete -&gt; "incomplete", OBDAVIO Processing -&gt; "in review".
    ''' </summary>
    Private Sub _RefreshInbox(contractId As Integer)
        _RefreshGrid(gvInc, contractId, "incomplete")
    End Sub

    Private Sub _RefreshSubmittedFiles(contractId As Integer)
        _RefreshGrid(gvSub, contractId, "submitted")
    End Sub

    Private Sub _RefreshOBDAVIOProcessingFiles(contractId As Integer)
        _RefreshGrid(gvOBDAVIO, contractId, "in review")
    End Sub

    Private Sub _RefreshDPQProcessingFiles(contractId As Integer)
        _RefreshGrid(gvDPQ, contractId, "prequal")
    End Sub

    Private Sub _RefreshHiringProcessFiles(contractId As Integer)
        _RefreshGrid(gvHired, contractId, "hired")
    End Sub

    Private Sub _RefreshNotHiredFiles(contractId As Integer)
        _RefreshGrid(gvNotHired, contractId, "rejected")
    End Sub

    Private Sub _RefreshTransferredFiles(contractId As Integer)
        _RefreshGrid(gvTxfr, contractId, "transfer pending")
    End Sub

    ''' <summary>
    ''' A shown text that is no key of _statuses leaves status Nothing, just as "All" does, so the
    ''' main grid then shows every status of the contract.
    ''' </summary>
    Private Sub _RefreshMainGridAppsAsync(contractId As Integer, displayStatus As String)
        Dim status As String = Nothing
        If _statuses.ContainsKey(displayStatus) Then status = _statuses(displayStatus)
        _RefreshGrid(gvApps, contractId, status)
    End Sub
End Class
