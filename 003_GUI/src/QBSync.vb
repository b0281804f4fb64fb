' Drives a three-tab screen that keeps invoices in the local SQL database in step with QuickBooks.
' Each grid is filled by its own refresh method: invoices with no QBID, invoices that have a QBID
' and a NeedsUpdated mark, and entries in QBInvoicesToBeDeleted. The send, update and delete
' handlers walk the checked rows, call QBInvoice, QBCreditMemo or QBCustomer for each one and
' write a status into that row. Send and update then call _SetQBRefNumber, which stores the QB id
' and clears NeedsUpdated, so the invoice drops out of both of the first two queries. Grids are
' not reloaded after a sync, so the row statuses stay visible until Refresh is pressed.
Imports HandyMethods
Imports Logic

Public Class QBSync
    '--------------------------------------------------------------------------------------------------------------------------------------
    '-- EVENTS --------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------

    ' Form load.
    Private Sub QBSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If any of the three loads fails, the form is closed rather than left open with only some
        ' of its grids filled.
        Try
            ' Initialize data.
            _RefreshNewInvoices()
            _RefreshUpdateInvoices()
            _RefreshOldInvoices()

        Catch ex As Exception
            Me.HandleException("Error loading QuickBooks Sync", ex)
            Me.Close()
        End Try
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Close form.
        Me.Close()
    End Sub

    ' TAB 1 - Send New Invoices.
    Private Sub btnRefresh1_Click(sender As Object, e As EventArgs) Handles btnRefresh1.Click
        Try
            ' Refresh failures close the form, while the action buttons below report the error and
            ' keep the form open.
            _RefreshNewInvoices()
        Catch ex As Exception
            Me.HandleException("Error refreshing invoices.", ex)
            Me.Close()
        End Try
    End Sub
    Private Sub btnRemove1_Click(sender As Object, e As EventArgs) Handles btnRemove1.Click
        Try
            ' Prompt if the user wants to remove from Sync list.
            YesNoPrompt.ShowDialog("Confirm Removal", "Are you sure you want to mark the selected invoices to be removed from the Sync list?", Nothing)
            ' choice is read from the prompt after the modal dialog returns. A False choice exits
            ' here before the database is touched.
            If YesNoPrompt.choice = False Then Exit Sub

            ' Mark to be removed in db.
            Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
                sqlc.Open()
                ' Writing a non-empty QBID and a NULL NeedsUpdated takes the invoice out of the
                ' new-invoice query (empty or NULL QBID) and out of the update query (non-empty
                ' NeedsUpdated), and nothing is sent to QB. The QBID text records the current user
                ' name and the current time.
                Dim sqlcmd As New SqlClient.SqlCommand("UPDATE Invoice SET QBID=@QBId, NeedsUpdated=NULL WHERE ID=@InvoiceId", sqlc)
                sqlcmd.Parameters.AddWithValue("QBId", "Removed - " & User.current.username & " - " & Now)
                ' The 0 only creates the parameter. Its value is replaced for each checked row, so
                ' one command serves the whole loop.
                sqlcmd.Parameters.AddWithValue("InvoiceId", 0)
                For Each r As DataGridViewRow In gvInvoices1.Rows
                    ' Only rows whose check cell is True are changed. Column19 supplies the
                    ' invoice ID.
                    If r.Cells(Column17.Index).Value = True Then
                        sqlcmd.Parameters("InvoiceId").Value = r.Cells(Column19.Index).Value
                        sqlcmd.ExecuteNonQuery()
                    End If
                Next
            End Using

            ' Prompt success.
            MessageSuccess.ShowDialog("Removed from Sync", "The invoices that you selected have been removed from the Sync list.")
            ' Reloading makes the removed invoices disappear from the grid.
            _RefreshNewInvoices()
        Catch ex As Exception
            Me.HandleException("Error removing invoices from the Sync list.", ex)
        End Try
    End Sub
    Private Sub btnSend1_Click(sender As Object, e As EventArgs) Handles btnSend1.Click
        Try
            ' Run through each row if transfer checked create a new invoice or credit memo based on the sign of the total dollars sold (minus tax).
            Dim error1 As Boolean = False
            Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
                sqlc.Open()
                ' The item query is built once and rebound to each invoice ID. ORDER BY Row keeps
                ' the QB lines in the invoice's own line order.
                Dim sqlcmd As New SqlClient.SqlCommand("SELECT Qty, Description, PriceEach, PriceExt, ItemType, QBItemName FROM InvoiceItems WHERE InvoiceID=@InvoiceId ORDER BY Row", sqlc)
                sqlcmd.Parameters.AddWithValue("InvoiceId", 0)
                ' A row is skipped when its check cell is False or empty (an empty cell compares
                ' equal to False in VB), or when its status already reads Successful. Pressing
                ' Send again therefore retries failed rows and picks up newly checked ones without
                ' resending the ones that worked.
                For Each r As DataGridViewRow In gvInvoices1.Rows
                    ' Skip blank rows, unchecked rows, and successfully created rows.
                    If r.Cells(Column17.Index).Value = False Or r.Cells(Column29.Index).Value = "Successful" Then Continue For

                    ' Get invoice items.
                    Dim invoiceitems As New List(Of QBInvoiceItem)
                    sqlcmd.Parameters("InvoiceId").Value = r.Cells(Column19.Index).Value
                    Dim sqlread As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
                    While sqlread.Read
                        ' The invoice total in Column26 decides the line signs. With a total of
                        ' zero or more, every line goes as stored. With a negative total, each
                        ' line's own PriceExt picks one of the two branches below.
                        If CDbl(r.Cells(Column26.Index).Value) >= 0 Then
                            invoiceitems.Add(New QBInvoiceItem With _
                            {
                                .ItemName = CStr(sqlread("QBItemName")),
                                .ItemDescription = CStr(sqlread("Description")),
                                .ItemClassName = Logic.Conversion.ToString(r.Cells(Column31.Index).Value),
                                .Quantity = CDbl(sqlread("Qty")),
                                .PriceEach = CDbl(sqlread("PriceEach"))
                            })
                        ElseIf JR.GetValue(CStr(sqlread("PriceExt"))) >= 0 Then
                            ' Inside a credit memo, a line whose PriceExt is zero or more gets its
                            ' unit price negated. For example, Qty 1, PriceEach 10 and PriceExt 10
                            ' becomes Quantity 1 and PriceEach -10.
                            invoiceitems.Add(New QBInvoiceItem With _
                            {
                                .ItemName = CStr(sqlread("QBItemName")),
                                .ItemDescription = CStr(sqlread("Description")),
                                .ItemClassName = Logic.Conversion.ToString(r.Cells(Column31.Index).Value),
                                .Quantity = JR.GetValue(CStr(sqlread("Qty"))),
                                .PriceEach = JR.GetValue(CStr(sqlread("PriceEach"))) * -1
                            })
                        Else
                            ' A credit-memo line with a negative PriceExt is sent with both
                            ' quantity and price made positive. For example, Qty -2 with PriceEach
                            ' 25, or Qty 2 with PriceEach -25, both become Quantity 2 and
                            ' PriceEach 25.
                            invoiceitems.Add(New QBInvoiceItem With _
                            {
                                .ItemName = CStr(sqlread("QBItemName")),
                                .ItemDescription = CStr(sqlread("Description")),
                                .ItemClassName = Logic.Conversion.ToString(r.Cells(Column31.Index).Value),
                                .Quantity = Math.Abs(JR.GetValue(CStr(sqlread("Qty")))),
                                .PriceEach = Math.Abs(JR.GetValue(CStr(sqlread("PriceEach"))))
                            })
                        End If
                    End While
                    ' The reader must be closed before the next row runs the command again,
                    ' because a connection can hold only one open reader unless MARS is enabled.
                    sqlread.Close()

                    ' Create invoice or credit memo based on sign and mark row as successful (maintaining any error messages) or fail.
                    Try
                        ' This is the same sign test as the item loop, so the document type
                        ' matches the sign rule used for its lines. A total of exactly zero
                        ' becomes an invoice.
                        If CDbl(r.Cells(Column26.Index).Value) >= 0 Then
                            Dim qbinvoice As New QBInvoice With _
                            {
                                .RefNumber = CStr(r.Cells(Column19.Index).Value),
                                .CustomerName = CStr(r.Cells(Column18.Index).Value),
                                .TransactionDate = CDate(r.Cells(Column20.Index).Value),
                                .DueDate = CDate(r.Cells(Column21.Index).Value),
                                .IsToBePrinted = True,
                                .Items = invoiceitems
                            }
                            ' The RefId read back after Create goes into Column28 and, through
                            ' _SetQBRefNumber, into Invoice.QBID. Successful is set only after
                            ' both calls return; a throw from either one lands in the Catch
                            ' instead.
                            qbinvoice.Create()
                            r.Cells(Column28.Index).Value = qbinvoice.RefId
                            _SetQBRefNumber(CInt(r.Cells(Column19.Index).Value), CStr(r.Cells(Column28.Index).Value))
                            r.Cells(Column29.Index).Value = "Successful"
                        Else
                            Dim qbcreditmemo As New QBCreditMemo With _
                            {
                                .RefNumber = CStr(r.Cells(Column19.Index).Value),
                                .CustomerName = CStr(r.Cells(Column18.Index).Value),
                                .TransactionDate = CDate(r.Cells(Column20.Index).Value),
                                .DueDate = CDate(r.Cells(Column21.Index).Value),
                                .IsToBePrinted = True,
                                .Items = invoiceitems
                            }
                            qbcreditmemo.Create()
                            r.Cells(Column28.Index).Value = qbcreditmemo.RefId
                            _SetQBRefNumber(CInt(r.Cells(Column19.Index).Value), CStr(r.Cells(Column28.Index).Value))
                            r.Cells(Column29.Index).Value = "Successful"
                        End If
                    Catch ex As Exception
                        ' Each failure marks its own row with the full exception text, but only
                        ' the first failure per click is logged. The loop then moves on to the
                        ' next row rather than stopping.
                        If Not error1 Then Logic.Error.Log(ex)
                        error1 = True
                        r.Cells(Column29.Index).Value = "Error with invoice. " & ex.ToString
                    End Try
                Next
            End Using
            ' A single failure anywhere turns the closing message into Partial Success. The grid
            ' keeps every row's status.
            If error1 Then
                MessageError.ShowDialog("Partial Success", "Some of the invoices that you selected were not created in QB. The failed ones have been marked.")
            Else
                MessageSuccess.ShowDialog("Created in QB", "The new invoices that you selected have been created in QB")
            End If
        Catch ex As Exception
            Me.HandleException("Error creating invoices.", ex)
        End Try
    End Sub
    Private Sub btnSelectAll1_Click(sender As Object, e As EventArgs) Handles btnSelectAll1.Click
        For Each r As DataGridViewRow In gvInvoices1.Rows
            ' Every row's Column17 cell is set, which assumes that column holds check boxes.
            DirectCast(r.Cells(Column17.Index), DataGridViewCheckBoxCell).Value = True
        Next
    End Sub
    Private Sub btnSelectNone1_Click(sender As Object, e As EventArgs) Handles btnSelectNone1.Click
        For Each r As DataGridViewRow In gvInvoices1.Rows
            DirectCast(r.Cells(Column17.Index), DataGridViewCheckBoxCell).Value = False
        Next
    End Sub

    ' TAB 2 - Updated Existing Invoices.
    Private Sub btnRefresh2_Click(sender As Object, e As EventArgs) Handles btnRefresh2.Click
        Try
            ' As on the other tabs, a refresh failure closes the form.
            _RefreshUpdateInvoices()
        Catch ex As Exception
            Me.HandleException("Error refreshing invoices.", ex)
            Me.Close()
        End Try
    End Sub
    Private Sub btnUpdate2_Click(sender As Object, e As EventArgs) Handles btnUpdate2.Click
        Try
            ' Run through each row if transfer checked update an existing invoice or credit memo based on the sign of the total dollars sold (minus tax).
            Dim error1 As Boolean = False
            Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
                sqlc.Open()
                Dim sqlcmd As New SqlClient.SqlCommand("SELECT Qty, Description, PriceEach, PriceExt, ItemType, QBItemName FROM InvoiceItems WHERE InvoiceID=@InvoiceId ORDER BY Row", sqlc)
                sqlcmd.Parameters.AddWithValue("InvoiceId", 0)
                ' The skip rule is the same as on tab 1, with Column4 as the check and Column14 as
                ' the status. Column6 holds the invoice ID used for the item query and for the
                ' database update.
                For Each r As DataGridViewRow In gvInvoices2.Rows
                    ' Skip blank rows, unchecked rows, and succesfully created rows.
                    If r.Cells(Column4.Index).Value = False Or r.Cells(Column14.Index).Value = "Successful" Then Continue For

                    ' Get invoice items.
                    Dim invoiceitems As New List(Of QBInvoiceItem)
                    sqlcmd.Parameters("InvoiceId").Value = r.Cells(Column6.Index).Value
                    Dim sqlread As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
                    While sqlread.Read
                        ' A credit memo's lines go with the signs they were created with.
                        Dim qty = CDbl(sqlread("Qty")), price = CDbl(sqlread("PriceEach"))
                        ' Column11 holds the total used for the sign test. For a negative total,
                        ' Qty 1, PriceEach 10 and PriceExt 10 gives a price of -10, while Qty -2,
                        ' PriceEach 25 and PriceExt -50 gives Quantity 2 and PriceEach 25. These
                        ' are the same results tab 1 produces when it creates the document.
                        If CDbl(r.Cells(Column11.Index).Value) < 0 Then
                            If JR.GetValue(CStr(sqlread("PriceExt"))) >= 0 Then
                                price = -price
                            Else
                                qty = Math.Abs(qty)
                                price = Math.Abs(price)
                            End If
                        End If
                        invoiceitems.Add(New QBInvoiceItem With _
                        {
                            .ItemName = CStr(sqlread("QBItemName")),
                            .ItemDescription = CStr(sqlread("Description")),
                            .ItemClassName = Logic.Conversion.ToString(r.Cells(Column16.Index).Value),
                            .Quantity = qty,
                            .PriceEach = price
                        })
                    End While
                    ' The reader is closed before the command is reused for the next row.
                    sqlread.Close()

                    ' Update invoice or credit memo based on sign and mark row as successful (maintaining any error messages) or fail.
                    Try
                        ' Create the customer in QB if it doesn't exist there yet.
                        _CheckCustomer(CStr(r.Cells(Column5.Index).Value))

                        ' Now update invoice.
                        If CDbl(r.Cells(Column11.Index).Value) >= 0 Then
                            ' Column13 holds the QB id stored by an earlier sync, and it is passed
                            ' in as RefId. The RefId returned after Update is written back to the
                            ' row and, through _SetQBRefNumber, to Invoice.QBID. NeedsUpdated is
                            ' cleared at the same time, which removes the invoice from this tab's
                            ' query.
                            Dim qbinvoice As New QBInvoice With _
                            {
                                .RefId = CStr(r.Cells(Column13.Index).Value),
                                .RefNumber = CStr(r.Cells(Column6.Index).Value),
                                .CustomerName = CStr(r.Cells(Column5.Index).Value),
                                .TransactionDate = CDate(r.Cells(Column7.Index).Value),
                                .DueDate = CDate(r.Cells(col8.Index).Value),
                                .IsToBePrinted = True,
                                .Items = invoiceitems
                            }
                            qbinvoice.Update()
                            r.Cells(Column13.Index).Value = qbinvoice.RefId
                            _SetQBRefNumber(CInt(r.Cells(Column6.Index).Value), CStr(r.Cells(Column13.Index).Value))
                            r.Cells(Column14.Index).Value = "Successful"
                        Else
                            Dim qbcreditmemo As New QBCreditMemo With _
                            {
                                .RefId = CStr(r.Cells(Column13.Index).Value),
                                .RefNumber = CStr(r.Cells(Column6.Index).Value),
                                .CustomerName = CStr(r.Cells(Column5.Index).Value),
                                .TransactionDate = CDate(r.Cells(Column7.Index).Value),
                                .DueDate = CDate(r.Cells(col8.Index).Value),
                                .IsToBePrinted = True,
                                .Items = invoiceitems
                            }
                            qbcreditmemo.Update()
                            r.Cells(Column13.Index).Value = qbcreditmemo.RefId
                            _SetQBRefNumber(CInt(r.Cells(Column6.Index).Value), CStr(r.Cells(Column13.Index).Value))
                            r.Cells(Column14.Index).Value = "Successful"
                        End If
                    Catch ex As Exception
                        ' A throw from _CheckCustomer, Update or the database write all end here.
                        ' Unlike tab 1, the row gets a fixed text, so exception details reach only
                        ' the log, and only for the first failure.
                        If Not error1 Then Logic.Error.Log(ex)
                        error1 = True
                        r.Cells(Column14.Index).Value = "Error with invoice."
                    End Try
                Next
            End Using
            If error1 Then
                MessageError.ShowDialog("Partial Success", "Some of the invoices that you selected were not updated in QB. The failed ones have been marked.")
            Else
                MessageSuccess.ShowDialog("Updated in QB", "The invoices that you selected have been updated in QB.")
            End If
        Catch ex As Exception
            Me.HandleException("Error updating invoices.", ex)
        End Try
    End Sub
    Private Sub btnSelectAll2_Click(sender As Object, e As EventArgs) Handles btnSelectAll2.Click
        For Each r As DataGridViewRow In gvInvoices2.Rows
            ' Every row's Column4 cell is set to checked.
            DirectCast(r.Cells(Column4.Index), DataGridViewCheckBoxCell).Value = True
        Next
    End Sub
    Private Sub btnSelectNone2_Click(sender As Object, e As EventArgs) Handles btnSelectNone2.Click
        For Each r As DataGridViewRow In gvInvoices2.Rows
            DirectCast(r.Cells(Column4.Index), DataGridViewCheckBoxCell).Value = False
        Next
    End Sub

    ' TAB 3 - Delete Old Invoices.
    Private Sub btnSelectAll3_Click(sender As Object, e As EventArgs) Handles btnSelectAll3.Click
        For Each r As DataGridViewRow In gvInvoices3.Rows
            ' Every row's Column1 cell is set to checked.
            DirectCast(r.Cells(Column1.Index), DataGridViewCheckBoxCell).Value = True
        Next
    End Sub
    Private Sub btnSelectNone3_Click(sender As Object, e As EventArgs) Handles btnSelectNone3.Click
        For Each r As DataGridViewRow In gvInvoices3.Rows
            DirectCast(r.Cells(Column1.Index), DataGridViewCheckBoxCell).Value = False
        Next
    End Sub
    Private Sub btnRefresh3_Click(sender As Object, e As EventArgs) Handles btnRefresh3.Click
        Try
            ' A refresh failure closes the form.
            _RefreshOldInvoices()
        Catch ex As Exception
            Me.HandleException("Error refreshing invoices.", ex)
            Me.Close()
        End Try
    End Sub
    Private Sub btnRemoveFromQB3_Click(sender As Object, e As EventArgs) Handles btnRemoveFromQB3.Click
        Try
            ' Run through old QB invoices to be deleted based on database table (entires added to table when it is removed on web).
            Dim error1 As Boolean = False
            Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
                sqlc.Open()
                ' Both keys are matched, so only the exact InvoiceID and QBID pair shown in the
                ' row is removed from the list.
                Dim sqlcmd As New SqlClient.SqlCommand("DELETE FROM QBInvoicesToBeDeleted WHERE InvoiceID=@InvoiceId AND QBID=@QBId", sqlc)
                sqlcmd.Parameters.AddWithValue("InvoiceId", 0)
                sqlcmd.Parameters.AddWithValue("QBId", 0)
                ' Rows that are unchecked, empty or already Successful are skipped. A second click
                ' therefore retries only the rows that failed or were newly checked.
                For Each r As DataGridViewRow In gvInvoices3.Rows
                    ' Skip blank rows, unchecked rows, and succesfully removed rows.
                    If r.Cells(Column1.Index).Value = False Or r.Cells(Column3.Index).Value = "Successful" Then Continue For

                    ' Remove from table and QB rows or mark row failed.
                    Try
                        sqlcmd.Parameters("InvoiceId").Value = r.Cells(colInvoice.Index).Value
                        sqlcmd.Parameters("QBId").Value = r.Cells(Column2.Index).Value
                        ' The QB deletion runs before the table delete. If QBInvoice.Delete
                        ' throws, the entry stays in QBInvoicesToBeDeleted and appears again on
                        ' the next refresh. Column2 holds the QB id.
                        QBInvoice.Delete(CStr(r.Cells(Column2.Index).Value))
                        sqlcmd.ExecuteNonQuery()
                        r.Cells(Column3.Index).Value = "Successful"
                    Catch ex As Exception
                        If Not error1 Then Logic.Error.Log(ex)
                        error1 = True
                        ' This status shows only the exception message, not the full exception
                        ' text.
                        r.Cells(Column3.Index).Value = "Error: " & ex.Message
                    End Try
                Next
            End Using
            If error1 Then
                MessageError.ShowDialog("Partial Success", "Some of the old invoices that you selected were not removed from QB. The failed ones have been marked.")
            Else
                MessageSuccess.ShowDialog("Removed from QB", "The old invoices that you selected have been removed from QB.")
            End If
        Catch ex As Exception
            Me.HandleException("Error deleting old invoices.", ex)
        End Try
    End Sub
    Private Sub btnRemove3_Click(sender As Object, e As EventArgs) Handles btnRemove3.Click
        Try
            ' Prompt if the user wants to remove from the table.
            YesNoPrompt.ShowDialog("Confirm Removal", "Are you sure you want to mark the selected invoices to be removed from the Sync Delete List?", Nothing)
            ' A False choice exits before any entry is deleted.
            If YesNoPrompt.choice = False Then Exit Sub

            ' Remove from table.
            Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
                sqlc.Open()
                ' This removes the pair from the list without calling QB, so the invoice in QB is
                ' not touched.
                Dim sqlcmd As New SqlClient.SqlCommand("DELETE FROM QBInvoicesToBeDeleted WHERE InvoiceID=@InvoiceID AND QBID=@QBId", sqlc)
                sqlcmd.Parameters.AddWithValue("InvoiceId", 0)
                sqlcmd.Parameters.AddWithValue("QBId", 0)
                For Each r As DataGridViewRow In gvInvoices3.Rows
                    ' Every checked row is deleted here, even one already marked Successful. A
                    ' DELETE that matches no row affects zero rows and raises no error.
                    If DirectCast(r.Cells(Column1.Index), DataGridViewCheckBoxCell).Value = True Then
                        sqlcmd.Parameters("InvoiceId").Value = r.Cells(colInvoice.Index).Value
                        sqlcmd.Parameters("QBId").Value = r.Cells(Column2.Index).Value
                        sqlcmd.ExecuteNonQuery()
                    End If
                Next
            End Using

            ' Prompt success.
            MessageSuccess.ShowDialog("Removed from Sync", "The invoices that you selected have been removed from the Sync Delete List.")
            ' Reloading shows the list without the removed entries.
            _RefreshOldInvoices()
        Catch ex As Exception
            Me.HandleException("Error updating Sync Delete List.", ex)
        End Try
    End Sub

    '--------------------------------------------------------------------------------------------------------------------------------------
    '-- PRIVATE METHODS -----------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------

    ' Checks if the name exists in QB, and if not creates the customer in QB. This only has to happen once per customer.
    Private Sub _CheckCustomer(ByVal name As String)
        ' QB is asked about the name first. Only a missing name leads to the database read and the
        ' Create. If no Customer row has that name, nothing is created and no error is raised
        ' here.
        If Not QBCustomer.DoesNameExist(name) Then
            Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
                sqlc.Open()
                ' ISNULL turns each missing column into an empty string, so the CStr calls below
                ' never receive DBNull. TOP 1 takes a single row when several customers share the
                ' name.
                Dim sqlcmd As New SqlClient.SqlCommand("
                    SELECT TOP 1
                        ISNULL(Address1,'') AS Address1, ISNULL(Address2,'') AS Address2, ISNULL(City,'') AS City, ISNULL(State,'') AS State, ISNULL(Zip,'') AS Zip,
                        ISNULL(Phone1,'') AS Phone1, ISNULL(Phone2,'') AS Phone2, ISNULL(Fax,'') AS Fax, ISNULL(PrimaryContact,'') AS Contact, ISNULL(Email,'') AS Email
                    FROM Customer WHERE Name=@CustomerName;", sqlc)
                sqlcmd.Parameters.AddWithValue("CustomerName", name)
                Dim sqlread As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
                If sqlread.Read Then
                    ' The customer object is built and Create is called on it through With,
                    ' without keeping a variable. The reader closes when the Using block disposes
                    ' the connection.
                    With New QBCustomer With _
                    {
                        .CustomerName = name,
                        .Street1 = CStr(sqlread("Address1")),
                        .Street2 = CStr(sqlread("Address2")),
                        .City = CStr(sqlread("City")),
                        .State = CStr(sqlread("State")),
                        .Zip = CStr(sqlread("Zip")),
                        .Phone1 = CStr(sqlread("Phone1")),
                        .Phone2 = CStr(sqlread("Phone2")),
                        .Fax = CStr(sqlread("Fax")),
                        .ContactName = CStr(sqlread("Contact")),
                        .Email = CStr(sqlread("Email"))
                    }
                        .Create()
                    End With
                End If
            End Using
        End If
    End Sub

    ' Loads data into new invoices grid.
    Private Sub _RefreshNewInvoices()
        ' Load unsynced Invoices.
        gvInvoices1.Rows.Clear()
        Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
            sqlc.Open()
            ' This selects invoices with an empty or NULL QBID: those not yet sent to QB and not
            ' marked removed. The LEFT JOINs keep invoices that have no matching customer or
            ' service contract, and a missing class becomes an empty string. CAST AS DATE drops
            ' the time part of the due date.
            Dim sqlcmd As New SqlClient.SqlCommand("
                SELECT Customer.Name AS CustomerName,Invoice.ID,Invoice.InvoiceDate,CAST(Invoice.DueDate AS DATE) AS DueDate,Invoice.PONumber,Invoice.Subtotal,Invoice.Tax,Invoice.Total,
                    Invoice.NeedsUpdated,Invoice.QBID,Invoice.QBTaxItemName,ISNULL(ServiceContract.QBClass,'') AS QBClass 
                FROM Invoice LEFT JOIN Customer ON Invoice.CustomerID = Customer.ID LEFT JOIN ServiceContract ON Invoice.ContractID=ServiceContract.ID 
                WHERE Invoice.QBID = '' OR Invoice.QBID IS NULL 
                ORDER BY Customer.Name,Invoice.ID", sqlc)
            Dim sqlread As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
            While sqlread.Read
                ' Values are given in grid column order, starting with an unchecked box. Dates are
                ' formatted as MM/dd/yyyy and amounts as #,##0.00, so 1234.5 shows as 1,234.50.
                ' These cells hold the formatted text, not the raw values.
                gvInvoices1.Rows.Add(New Object() {False, sqlread("CustomerName"), sqlread("ID"), Format(sqlread("InvoiceDate"), "MM/dd/yyyy"), Format(sqlread("DueDate"), "MM/dd/yyyy"), sqlread("PONumber"), Format(sqlread("Subtotal"), "#,##0.00"), Format(sqlread("Tax"), "#,##0.00"), Format(sqlread("Total"), "#,##0.00"), sqlread("NeedsUpdated"), sqlread("QBID"), "", sqlread("QBTaxItemName"), sqlread("QBClass")})
            End While
        End Using
    End Sub
    ''' <summary>
    ''' This lists every entry in QBInvoicesToBeDeleted by invoice ID, with the check cell off and
    ''' the last cell empty.
    ''' </summary>
    Private Sub _RefreshOldInvoices()
        ' Load unsynced Invoices.
        gvInvoices3.Rows.Clear()
        Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
            sqlc.Open()
            Dim sqlcmd As New SqlClient.SqlCommand("SELECT * FROM QBInvoicesToBeDeleted ORDER BY InvoiceID", sqlc)
            Dim sqlread As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
            While sqlread.Read
                ' Each row carries the InvoiceID and QBID pair that both delete commands use to
                ' find its table entry.
                gvInvoices3.Rows.Add(New Object() {False, sqlread("InvoiceID"), sqlread("QBID"), ""})
            End While
        End Using
    End Sub
    ''' <summary>
    ''' This picks invoices that already have a QBID and a non-empty NeedsUpdated. _SetQBRefNumber
    ''' and btnRemove1 both set NeedsUpdated to NULL, which drops an invoice from this list.
    ''' </summary>
    Private Sub _RefreshUpdateInvoices()
        ' Load newly synced Invoices.
        gvInvoices2.Rows.Clear()
        Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
            sqlc.Open()
            Dim sqlcmd As New SqlClient.SqlCommand("
                SELECT Customer.Name AS CustomerName,Invoice.ID,Invoice.InvoiceDate,CAST(Invoice.DueDate AS DATE) AS DueDate,Invoice.PONumber,Invoice.Subtotal,Invoice.Tax,Invoice.Total,
                    Invoice.NeedsUpdated,Invoice.QBID,Invoice.QBTaxItemName,ISNULL(ServiceContract.QBClass,'') AS QBClass 
                FROM Invoice LEFT JOIN Customer ON Invoice.CustomerID = Customer.ID LEFT JOIN ServiceContract ON Invoice.ContractID=ServiceContract.ID 
                WHERE (Invoice.NeedsUpdated <> '' AND Invoice.NeedsUpdated IS NOT NULL) AND (Invoice.QBID <> '' AND Invoice.QBID IS NOT NULL) 
                ORDER BY Customer.Name,Invoice.ID", sqlc)
            Dim sqlread As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
            While sqlread.Read
                ' This is the same row layout and formatting as the new-invoice grid, so both
                ' grids read their cells the same way.
                gvInvoices2.Rows.Add(New Object() {False, sqlread("CustomerName"), sqlread("ID"), Format(sqlread("InvoiceDate"), "MM/dd/yyyy"), Format(sqlread("DueDate"), "MM/dd/yyyy"), sqlread("PONumber"), Format(sqlread("Subtotal"), "#,##0.00"), Format(sqlread("Tax"), "#,##0.00"), Format(sqlread("Total"), "#,##0.00"), sqlread("NeedsUpdated"), sqlread("QBID"), "", sqlread("QBTaxItemName"), sqlread("QBClass")})
            End While
        End Using
    End Sub

    ' Updates a QB Ref Number for an Invoice.
    Private Sub _SetQBRefNumber(ByVal InvoiceId As Integer, ByVal RefId As String)
        ' It opens its own connection for each call, so it can run while the caller's loop
        ' connection is open. Setting QBID and clearing NeedsUpdated together takes the invoice
        ' out of both the tab 1 and tab 2 queries.
        Using sqlc As New SqlClient.SqlConnection(Database.ConnectionString)
            sqlc.Open()
            Dim sqlcmd As New SqlClient.SqlCommand("UPDATE Invoice Set QBID=@QBId, NeedsUpdated=NULL WHERE ID=@InvoiceId", sqlc)
            sqlcmd.Parameters.AddWithValue("QBId", RefId)
            sqlcmd.Parameters.AddWithValue("InvoiceId", InvoiceId)
            sqlcmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
