' Lists active service contracts that carry a nonzero early pay discount, proposes a credit for
' each from its latest positive invoice, and records the credits for the rows the user ticks.
' Loading fills the credit item dropdown and the grid. Processing then reads the grid cells back
' by column position, so the column order built in _RefreshGrid must match the indexes used in
' btnProcess_Click.
Imports Logic
Imports System.Data.SqlClient

Public Class CreateEarlyPayDiscounts
    Private Sub CreateEarlyPayDiscounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Credit Item dropdown
            ddlItem.Items.AddRange((From item In ContactTaskType.List() Select New ListItem(item.Value, item.Key)).ToArray)
            _RefreshGrid()
        Catch ex As Exception
            HandleException("Error loading Early Pay Discounts.", ex)
            ' If the dropdown or grid cannot be filled, the form closes rather than staying open
            ' half loaded.
            Close()
        End Try
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        ' A credit item must be chosen, because its text and id go into every inserted record.
        If ddlItem.SelectedIndex >= 0 Then
            Try
                YesNoPrompt.ShowDialog("Confirm Generation", "Are you sure you want to generate selected credits with a date of " + dtCredit.Value.ToString("M/d/yyyy") + "?", Nothing)
                If YesNoPrompt.choice Then
                    Using cn As New SqlConnection(Database.ConnectionString)
                        cn.Open()
                        ' Each execution writes one closed contact and one task line for it.
                        ' @@IDENTITY links the task to the contact inserted just before it in the
                        ' same batch.
                        Dim cmd As New SqlCommand("
                    INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, TravelTime, ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate)
                    VALUES (@ContractId, 0, @Time, @Time, 0, 8, @Description, @Description, '', 'Closed', @UserName, GETDATE(), @UserName, GETDATE());
                    INSERT INTO CustomerContactTask (ContactID, TaskID, Qty, Category, ItemDesc, Notes, Complete, InvoiceID, Price, RevenueAssignment, RevenueAssignmentID, MVRState, ItemID,MVRStateType)
                    VALUES (@@IDENTITY, @TaskId, 1, '', @Description, '', 1, NULL, @Price, '', -1, '', NULL,'');
                    ", cn)
                        With cmd.Parameters
                            ' These two parameters are created without values and filled per row;
                            ' the other four stay the same for every row.
                            .Add(New SqlParameter("ContractID", SqlDbType.BigInt))
                            .Add(New SqlParameter("Price", SqlDbType.Decimal))
                            .AddWithValue("@Description", ddlItem.Text)
                            .AddWithValue("@TaskId", ddlItem.SelectedId)
                            .AddWithValue("@Time", dtCredit.Value)
                            .AddWithValue("@UserName", User.current.username)
                        End With
                        For Each row As DataGridViewRow In gvDiscounts.Rows
                            ' Column 0 is the tick box, which starts as True for every row loaded.
                            If row.Cells(0).Value = True Then
                                ' Column 3 holds the contract id and column 7 holds the computed
                                ' credit amount set in _RefreshGrid.
                                cmd.Parameters("ContractID").Value = row.Cells(3).Value
                                cmd.Parameters("Price").Value = row.Cells(7).Value
                                cmd.ExecuteNonQuery()
                            End If
                        Next
                    End Using
                    ' Shown once, after every ticked row has been written.
                    MessageSuccess.ShowDialog("Discounts Applied", "The Early Pay Discounts have been applied.  Other open windows may need to be re-opened to reflect the changes.")
                End If
            Catch ex As Exception
                HandleException("Error generating credits.", ex)
            End Try
        Else
            MsgBox("You must select a Credit Item before creating Credits.", MsgBoxStyle.OkOnly, "No Credit Item Selected")
        End If
    End Sub
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        For Each row As DataGridViewRow In gvDiscounts.Rows
            ' Only the tick column changes; the amounts are left as computed.
            DirectCast(row.Cells(0), DataGridViewCheckBoxCell).Value = True
        Next
    End Sub
    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For Each row As DataGridViewRow In gvDiscounts.Rows
            DirectCast(row.Cells(0), DataGridViewCheckBoxCell).Value = False
        Next
    End Sub
    Private Sub _RefreshGrid()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("
                SELECT Customer.ID AS CustomerID,Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,ServiceContract.PercentDiscountEarlyPay,
                    (SELECT TOP 1 ID FROM Invoice WHERE ContractID=ServiceContract.ID AND Total>0 ORDER BY InvoiceDate DESC) AS LastInvoiceID,
                    (SELECT TOP 1 Total FROM Invoice WHERE ContractID=ServiceContract.ID AND Total>0 ORDER BY InvoiceDate DESC) AS LastInvoiceAmount
                FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID LEFT JOIN ServiceContractBillPeriod ON ServiceContract.BillPeriodID=ServiceContractBillPeriod.ID
                WHERE ServiceContract.Status='Active' AND ISNULL(PercentDiscountEarlyPay,0)<>0 ORDER BY Customer.Name, ServiceContract.ID
                ", cn)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            Dim percent As Double
            Do While dr.Read
                percent = Conversion.ToDouble(dr("PercentDiscountEarlyPay"))
                Dim dAmount As Double = Conversion.ToDouble(dr("LastInvoiceAmount"))
                ' The credit is negative. For example, a percent value of 0.02 and a last amount
                ' of 500.00 give -10.00. If the converted amount is NaN, the credit is 0.0.
                gvDiscounts.Rows.Add({True, dr("CustomerID"), dr("CustomerName"), dr("ContractID"), dr("PercentDiscountEarlyPay"), dr("LastInvoiceID"), dr("LastInvoiceAmount"), If(Double.IsNaN(dAmount), 0.0, Math.Round(percent * dAmount * -1.0, 2))})
            Loop
        End Using
        ' Sizing runs once, after all rows have been added.
        gvDiscounts.AutoResizeCells(True)
    End Sub
End Class
