' Lists the client web messages for one contract in a grid and lets the user add, edit or delete
' them. The grid is refilled through _LoadGridview, either by the public RefreshData or by
' _ReloadGrid, which reports its own errors. Before opening the entry dialog, each handler sets
' its OnChange callback so saving there reloads this grid. ContractId must be set before loading
' because it filters the query.
Imports Logic
Imports System.Data.SqlClient

Public Class ClientWebMessagesEntry_Notifications

    ''' <summary>
    ''' A value of 0 also matches rows whose contractId is NULL, since the query compares
    ''' ISNULL(contractId, 0).
    ''' </summary>
    Public Property ContractId As Integer = 0

    Public Sub RefreshData()

        _LoadGridview()

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try

            ClientWebNotificationEntry.OnChange = Sub() RefreshData()
            ClientWebNotificationEntry.LoadNew(ContractId)
            ClientWebNotificationEntry.ShowModal(Me.ParentForm)

        Catch ex As Exception
            Me.HandleException("Error opening client web notification entry.", ex)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try


            ' SelectedCells(0) throws when nothing is selected, and that error is reported through
            ' HandleException.
            Dim row As DataGridViewRow = gvNotifications.SelectedCells(0).OwningRow
            Dim id As Integer = CInt(row.Cells("colId").Value)

            ClientWebNotificationEntry.OnChange = Sub() RefreshData()
            ClientWebNotificationEntry.LoadById(id)
            ClientWebNotificationEntry.ShowModal(Me.ParentForm)

        Catch ex As Exception
            Me.HandleException("Error opening client web notification entry.", ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try

            Dim row As DataGridViewRow = gvNotifications.SelectedCells(0).OwningRow
            Dim id As Integer = CInt(row.Cells("colId").Value)

            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()

                Dim sql As String = "DELETE FROM web_ClientMessages WHERE id=@notificationId"

                Dim cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("notificationId", id)

                cmd.ExecuteNonQuery()
            End Using

            ' The reload runs after the Using block has closed the connection and opens its own.
            _ReloadGrid()

        Catch ex As Exception
            Me.HandleException("Error deleting client web notification entry.", ex)

        End Try
    End Sub

    Private Sub gvNotifications_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvNotifications.CellDoubleClick
        Try

            Dim row As DataGridViewRow = gvNotifications.SelectedCells(0).OwningRow
            Dim id As Integer = CInt(row.Cells("colId").Value)

            ' _ReloadGrid reports load errors itself, whereas RefreshData lets them propagate to
            ' the caller.
            ClientWebNotificationEntry.OnChange = Sub() _ReloadGrid()
            ClientWebNotificationEntry.LoadById(id)
            ClientWebNotificationEntry.ShowModal(Me.ParentForm)

        Catch ex As Exception
            Me.HandleException("Error opening client web notification entry.", ex)
        End Try
    End Sub

    Private Sub _ReloadGrid()
        Try
            _LoadGridview()

        Catch ex As Exception
            Me.HandleException("Error reloading client web notifications.", ex)

        End Try
    End Sub

    Private Sub _LoadGridview()
        Dim settings As CompanySettings = CompanySettings.LoadCached()
        ' Shifts the local clock by the company's server time difference, so a one-hour offset
        ' turns 10:00 local into 11:00.
        Dim now As DateTime = DateAndTime.Now + settings.serverTimeDifference

        gvNotifications.Rows.Clear()

        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            Dim sql As String = "SELECT * FROM web_ClientMessages
                WHERE ISNULL(contractId, 0)=@contractId
                ORDER BY startTime DESC"

            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("contractId", ContractId)

            Dim dt As SqlDataReader = cmd.ExecuteReader()
            While dt.Read()

                Dim startTime As DateTime = dt("startTime")
                Dim endTime As DateTime = dt("endTime")
                Dim active As Boolean = dt("isActive")

                ' A message shows as active only if its flag is set and now lies inclusively
                ' between start and end, so an end of 09:00 with now at 11:00 shows inactive.
                If startTime <= now And endTime >= now Then
                Else
                    active = False
                End If

                ' The first value fills the colId cell that the edit and delete handlers read
                ' back.
                gvNotifications.Rows.Add(dt("id"), active, startTime, endTime, dt("message"), dt("type"))
            End While
        End Using

        gvNotifications.AutoResizeCells(True)
    End Sub
End Class
