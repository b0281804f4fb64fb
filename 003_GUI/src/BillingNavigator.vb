''' <summary>
''' Builds a per-user billing preview in the shared tmpBilling table and turns the ticked preview
''' lines into invoices. A refresh clears the user's tmpBilling rows and queues four loaders on the
''' form's thread pool: contact tasks, recurring contract charges, drug/alcohol tests and
''' out-of-network collection fees. A final queued job fills in bill-to names and loads the grid on
''' the UI thread. Create Invoices sorts the grid, then walks the ticked rows inside one
''' transaction, grouping consecutive rows by bill-to customer and contract into one Invoice each,
''' writing InvoiceItems and stamping the source test or task with the invoice ID. Each loader
''' leaves out items already on an invoice, so a refresh after invoicing drops them, and Print
''' copies the user's rows into a report table before opening a report.
''' </summary>
Public Class BillingNavigator

    ''' <summary>
    ''' Runs the jobs queued by _RefreshGridView. Its onError handler is replaced on every refresh,
    ''' and _FillGridView is handed this pool so it can wait on the other jobs.
    ''' </summary>
    Private _threadPool As New Logic.ThreadPool(Me)
    Dim OutOfNetworkCollectionFee As String = "GARVINEX:Out of Network Collection Fee"

    ''' <summary>
    ''' In-memory staging row for the contract and drug-test loaders, which read everything first
    ''' and insert afterwards in one transaction. ItemId and Location are set only by
    ''' _AddDrugTesting; contract entries keep their defaults of 0 and Nothing.
    ''' </summary>
    Private Structure BillingEntry
        Property BillPeriod As String
        Property BillToContractID As String
        Property CustomerId As Integer
        Property ContractId As Integer
        Property CustomerName As String
        Property Description As String
        Property ItemDate As Date
        Property ItemId As Integer
        Property PriceEach As Double
        Property QBItemName As String
        Property Location As String
    End Structure

    Private Sub btnCreateInvoices_Click(sender As System.Object, e As System.EventArgs) Handles btnCreateInvoices.Click
        Dim found As Boolean = False
        ' The scan stops at the first ticked checkbox in column 0; an empty grid or a grid with no
        ' ticks shows the message below instead.
        For Each r As DataGridViewRow In gvBilling.Rows
            If CType(r.Cells(0).Value, Boolean) Then
                found = True
                Exit For
            End If
        Next

        If found Then
            Try
                GUI.YesNoPrompt.ShowDialog("Confirm Generation", String.Format("Are you sure you want to generated selected invoices with a date of {0} and due date of {1}?", dtInvoice.Value.ToString("M/d/yyyy"), dtDue.Value.ToString("M/d/yyyy")), Nothing)
                If YesNoPrompt.choice Then
                    ' _CreateInvoices opens a new invoice whenever the bill-to customer or
                    ' contract changes between consecutive ticked rows, so it relies on this sort
                    ' to keep each bill-to group's rows adjacent; a scattered order would split
                    ' one contract across several invoices.
                    gvBilling.Sort(colOrder, System.ComponentModel.ListSortDirection.Ascending)
                    _CreateInvoices()
                    ' Reloading rebuilds tmpBilling, and the loaders skip items now present in
                    ' InvoiceItems or linked to an invoice, so the lines just invoiced drop out of
                    ' the grid.
                    _RefreshGridView()
                End If
            Catch ex As Exception
                ' An exception inside _CreateInvoices disposes its transaction without a commit,
                ' so no partial invoices or write-backs remain.
                Me.HandleException("Error creating invoices.", ex)
            End Try
        Else
            MsgBox("You have not selected any lines to create invoices for.", MsgBoxStyle.OkOnly, "Nothing Selected")
        End If
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                connection.Open()
                ' Clears the whole report table, not only this user's rows, then copies this
                ' user's preview rows ordered by bill-to customer, bill-to contract, customer,
                ' contract and item type for the report to read.
                Dim command As New SqlClient.SqlCommand("DELETE FROM tmpBillingReport;
                    INSERT INTO tmpBillingReport (ItemType,CustomerID,CustomerName,ContractID,Description,Qty,PriceEach,PriceExt,BillPeriod,ItemID,QBItemName)
                    SELECT ItemType,CustomerID,CustomerName,ContractID,Description,Qty,PriceEach,PriceExt,BillPeriod,ItemID,QBItemName FROM tmpBilling WHERE ISNULL(UserName,'')=@UserName
                    ORDER BY BillToCustomer,BillToContractID,CustomerName,CustomerID,ContractID,ItemType;", connection)
                ' Matches the filter the loaders and _FillGridView use: every row in tmpBilling is
                ' tagged with the username of the user who refreshed.
                command.Parameters.AddWithValue("UserName", Logic.User.current.username)
                command.ExecuteNonQuery()
            End Using

            Dim report As New ReportProcessQueue
            report.SetReport_Name("BillingReport")
            report.SetReport_Setup(JR.CAMSReportingSetup)
            ' The report is given only the end date; its lines come from the tmpBillingReport rows
            ' written above.
            report.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
            report.SetReport_Preview(True)
            report.SetReport_ReturnObjectType(ReportProcessQueue.eReturnObjectType.CrystalReportObj)
            report.ProcessReport()
            report.MdiParent = MDI
            report.Show()
        Catch ex As Exception
            Me.HandleException("Error generating report.", ex)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Try
            ' Compares month numbers only: with today in month 5, an end date in month 6 triggers
            ' the prompt, and declining leaves the grid as it was.
            If dtEnd.Value.Month > Today.Month Then
                GUI.YesNoPrompt.ShowDialog("Future Billing", "This will include some billing for next month. Continue?", Nothing)
                If Not YesNoPrompt.choice Then Exit Sub
            End If
            _RefreshGridView()
        Catch ex As Exception
            Me.HandleException("Error refreshing data.", ex)
            Me.Close()
        End Try
    End Sub

    Private Sub btnSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectAll.Click
        For Each r As DataGridViewRow In gvBilling.Rows
            ' Column 0 is the tick column that _CreateInvoices and the Create Invoices check both
            ' read.
            CType(r.Cells(0), DataGridViewCheckBoxCell).Value = True
        Next
    End Sub

    Private Sub btnSelectNone_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectNone.Click
        For Each r As DataGridViewRow In gvBilling.Rows
            CType(r.Cells(0), DataGridViewCheckBoxCell).Value = False
        Next
    End Sub

    Private Sub gvBilling_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvBilling.CellContentDoubleClick
        Try
            ' Column 5 holds the row's own ContractID, not the bill-to contract in column 13, so
            ' the contract opened is the one the item came from.
            Dim id As Integer = gvBilling.Rows(e.RowIndex).Cells(5).Value
            My.Forms.ServiceContractEntry_OBDAVIO.LoadById(id, "", False)
            My.Forms.ServiceContractEntry_OBDAVIO.ShowDefault()
        Catch ex As Exception
            Me.HandleException("Error loading contract.", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Steps in only when either value is DBNull: both sides are then compared as strings with
    ''' DBNull as an empty string. DBNull against 5 compares "" with "5" and returns a negative
    ''' result, so in ascending order DBNull sorts first; two DBNulls compare equal. Pairs without
    ''' DBNull fall through to the grid's default comparison.
    ''' </summary>
    Private Sub gvBilling_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles gvBilling.SortCompare
        If TypeOf e.CellValue1 Is DBNull Or TypeOf e.CellValue2 Is DBNull Then
            Dim text1 As String = ""
            If Not TypeOf e.CellValue1 Is DBNull Then text1 = e.CellValue1.ToString()
            Dim text2 As String = ""
            If Not TypeOf e.CellValue2 Is DBNull Then text2 = e.CellValue2.ToString()
            e.SortResult = text1.CompareTo(text2)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same task query and insert as _AddContactInfo, but with a plain ISNULL price chain: the
    ''' task's own price, then the customer's state price, the customer price, the state price for
    ''' the task, and finally the task type's BillableAmount. A matched price of 0 is kept rather
    ''' than skipped, and the state joins do not match on MVR state type.
    ''' </summary>
    Private Sub _AddContactInfo_DELETE(ByVal UserName As String, ByVal EndDate As Date)
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim command As New SqlClient.SqlCommand("
                WITH src AS (
                    SELECT
                        ContactTaskType.Name AS TaskName, ISNULL(ContactTaskType.QBItemName, 'NA') AS QBItemName,
                        Customer.Name AS CustomerName,
                        CustomerContact.StartTime,
                        CustomerContactTask.ID AS ContactTaskID, CustomerContactTask.ItemDesc, CustomerContactTask.MVRState, CustomerContactTask.Notes, CustomerContactTask.Qty,
                        CustomerPricingByState.Price AS StatePrice,
                        ServiceContract.BillToContractID, ServiceContract.CustomerID, ServiceContract.ID AS ContractId,
                        --ISNULL(CustomerContactTask.Price, ISNULL(CustomerPricingByState.Price, ISNULL(CustomerPricing.Price, ContactTaskType.BillableAmount))) AS PriceEach
                        ISNULL(CustomerContactTask.Price, ISNULL(CustomerPricingByState.Price, ISNULL(CustomerPricing.Price, ISNULL(CustomerContactTaskPricingByState.Price, ContactTaskType.BillableAmount)))) AS PriceEach
						,CustomerContactTask.Category, CASE WHEN CustomerContactTask.Category='Driver' THEN ISNULL(Driver.Location,'') WHEN CustomerContactTask.Category='Vehicle' THEN ISNULL(Vehicle.Location,'') ELSE '' END AS Location,CustomerContact.ID AS ContactID
                    FROM CustomerContactTask LEFT JOIN CustomerContact ON CustomerContactTask.ContactID = CustomerContact.ID
                    LEFT JOIN ServiceContract ON CustomerContact.ContractID = ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
                    LEFT JOIN Employee ON CustomerContact.EmployeeID = Employee.ID
                    LEFT JOIN ContactTaskType ON CustomerContactTask.TaskID = ContactTaskType.ID
                    LEFT JOIN CustomerPricing ON Customer.ID = CustomerPricing.CustomerID AND CustomerContactTask.TaskID = CustomerPricing.TaskID
                    LEFT JOIN CustomerPricingByState ON Customer.ID=CustomerPricingByState.CustomerID AND CustomerContactTask.TaskID=CustomerPricingByState.TaskID AND CustomerContactTask.MVRState=CustomerPricingByState.State  
                    LEFT JOIN CustomerContactTaskPricingByState ON CustomerContactTaskPricingByState.TaskID=CustomerContactTask.TaskID AND CustomerContactTaskPricingByState.State=CustomerContactTask.MVRState

					LEFT JOIN Driver ON CustomerContactTask.Category='Driver' AND CustomerContactTask.ItemID=Driver.ID
					LEFT JOIN Vehicle ON CustomerContactTask.Category='Vehicle' AND CustomerContactTask.ItemID=Vehicle.ID

                    WHERE Complete = 1  AND CustomerContact.StartTime < @EndDate 
					AND NOT ISNULL(InvoiceID,0) IN (SELECT ID FROM Invoice) AND CustomerContact.StartTime>='1/1/23' 
                    AND NOT CustomerContactTask.ID IN (SELECT ISNULL(ItemID,0) FROM InvoiceItems WHERE NOT ItemID IS NULL AND ItemType <> 'Drug/Alcohol Test' AND ItemType <> 'Contract' AND ItemType<>'3rd Party Collection Overage' AND ItemType<>'Out of Network Collection Fee')
                )
                INSERT INTO tmpBilling (
                    ItemType, CustomerID, ContractID, CustomerName,
                    Description, 
                    Qty, PriceEach, PriceExt, ItemID, QBItemName, UserName, BillToContractID,
                    Source, ItemDate,Location,Category,ContactID)
                SELECT
                    TaskName, CustomerId, ContractId, CustomerName, 
                    FORMAT(StartTime, 'MM/dd/yyyy') + ' - ' + TaskName + ' - ' + ItemDesc + ' (' + Notes + ')' + CASE WHEN StatePrice IS NULL THEN '' ELSE ' (' + MvrState + ')' END As Description,
                    Qty, PriceEach, PriceEach * Qty, ContactTaskID, QBItemName, @UserName, ISNULL(NULLIF(BillToContractId, 0), ContractId) AS BillToContractID,
                    'TASK', StartTime

					,Location,Category,ContactID
                FROM src;
                ", connection)
            command.Parameters.AddWithValue("EndDate", EndDate)
            command.Parameters.AddWithValue("UserName", UserName)
            ' CommandTimeout is in seconds; the whole insert runs as one server-side statement.
            command.CommandTimeout = 300
            command.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub _AddContactInfo(ByVal UserName As String, ByVal EndDate As Date)
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' PriceEach takes the first match. A price set on the task itself wins, even 0. For
            ' task type 1 only, the next candidates are a customer state price above 0, then a
            ' state price matching the MVR state type above 0, then the state default
            ' (isDefault=1) above 0. After that comes a customer price above 0; otherwise the task
            ' type's BillableAmount is used, or 0. Example: a type-1 task with no own price,
            ' customer state price 0 and state-type price 12 gets 12.
            Dim command As New SqlClient.SqlCommand("
                WITH src AS (
                    SELECT
                        ContactTaskType.Name AS TaskName, ISNULL(ContactTaskType.QBItemName, 'NA') AS QBItemName,
                        Customer.Name AS CustomerName,
                        CustomerContact.StartTime,
                        CustomerContactTask.ID AS ContactTaskID, CustomerContactTask.ItemDesc, CustomerContactTask.MVRState, CustomerContactTask.Notes, CustomerContactTask.Qty,
                        CustomerPricingByState.Price AS StatePrice,
                        ServiceContract.BillToContractID, ServiceContract.CustomerID, ServiceContract.ID AS ContractId,
                        --ISNULL(CustomerContactTask.Price, ISNULL(CustomerPricingByState.Price, ISNULL(CustomerPricing.Price, ISNULL(CustomerContactTaskPricingByState.Price, ContactTaskType.BillableAmount)))) AS PriceEach
                        CASE 
						WHEN NOT CustomerContactTask.Price IS NULL THEN ISNULL(CustomerContactTask.Price,0)
						WHEN ContactTaskType.id=1 AND ISNULL(CustomerPricingByState.Price,0)>0 THEN ISNULL(CustomerPricingByState.Price,0)
						WHEN ContactTaskType.id=1 AND ISNULL(CustomerContactTaskPricingByState.Price,0)>0 THEN ISNULL(CustomerContactTaskPricingByState.Price,0)
						WHEN ContactTaskType.id=1 AND ISNULL(MVRPrice.Price,0)>0 THEN ISNULL(MVRPrice.Price,0)
						WHEN ISNULL(CustomerPricing.Price,0)>0 THEN ISNULL(CustomerPricing.Price,0)
						ELSE ISNULL(ContactTaskType.BillableAmount,0) END AS PriceEach


						,CustomerContactTask.Category, CASE WHEN CustomerContactTask.Category='Driver' THEN ISNULL(Driver.Location,'') WHEN CustomerContactTask.Category='Vehicle' THEN ISNULL(Vehicle.Location,'') ELSE '' END AS Location,CustomerContact.ID AS ContactID
					
                    FROM CustomerContactTask LEFT JOIN CustomerContact ON CustomerContactTask.ContactID = CustomerContact.ID
                    LEFT JOIN ServiceContract ON CustomerContact.ContractID = ServiceContract.ID
                    LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
                    LEFT JOIN Employee ON CustomerContact.EmployeeID = Employee.ID
                    LEFT JOIN ContactTaskType ON CustomerContactTask.TaskID = ContactTaskType.ID
                    LEFT JOIN CustomerPricing ON Customer.ID = CustomerPricing.CustomerID AND CustomerContactTask.TaskID = CustomerPricing.TaskID
                    LEFT JOIN CustomerPricingByState ON Customer.ID=CustomerPricingByState.CustomerID AND CustomerContactTask.TaskID=CustomerPricingByState.TaskID AND CustomerContactTask.MVRState=CustomerPricingByState.State and CustomerContactTask.mvrstatetype=CustomerPricingByState.MVRType 
                    LEFT JOIN CustomerContactTaskPricingByState ON CustomerContactTaskPricingByState.TaskID=CustomerContactTask.TaskID AND CustomerContactTaskPricingByState.State=CustomerContactTask.MVRState AND CustomerContactTaskPricingByState.stateType=CustomerContactTask.MVRStateType AND NOT CustomerContactTaskPricingByState.Statetype is null
					LEFT JOIN (SELECT * FROM CustomerContactTaskPricingByState WHERE ISNULL(isDefault,0)=1) MVRPrice ON CustomerContactTask.MVRState=MVRPrice.State AND CustomerContactTask.TaskID=1
					LEFT JOIN Driver ON CustomerContactTask.Category='Driver' AND CustomerContactTask.ItemID=Driver.ID
					LEFT JOIN Vehicle ON CustomerContactTask.Category='Vehicle' AND CustomerContactTask.ItemID=Vehicle.ID

                    WHERE Complete = 1  AND CustomerContact.StartTime < @EndDate 
					AND NOT ISNULL(InvoiceID,0) IN (SELECT ID FROM Invoice) AND CustomerContact.StartTime>='1/1/23' 
                    AND NOT CustomerContactTask.ID IN (SELECT ISNULL(ItemID,0) FROM InvoiceItems WHERE NOT ItemID IS NULL AND ItemType <> 'Drug/Alcohol Test' AND ItemType <> 'Contract' AND ItemType<>'3rd Party Collection Overage' AND ItemType<>'Out of Network Collection Fee')
                )
                INSERT INTO tmpBilling (
                    ItemType, CustomerID, ContractID, CustomerName,
                    Description, 
                    Qty, PriceEach, PriceExt, ItemID, QBItemName, UserName, BillToContractID,
                    Source, ItemDate,Location,Category,ContactID)
                SELECT
                    TaskName, CustomerId, ContractId, CustomerName, 
                    FORMAT(StartTime, 'MM/dd/yyyy') + ' - ' + TaskName + ' - ' + ItemDesc + ' (' + Notes + ')' + CASE WHEN StatePrice IS NULL THEN '' ELSE ' (' + MvrState + ')' END As Description,
                    Qty, PriceEach, PriceEach * Qty, ContactTaskID, QBItemName, @UserName, ISNULL(NULLIF(BillToContractId, 0), ContractId) AS BillToContractID,
                    'TASK', StartTime

					,Location,Category,ContactID
                FROM src;
                ", connection)
            ' BillToContractID of 0 or NULL falls back to the task's own contract. The state
            ' suffix is appended to Description only when a customer state price row matched.
            command.Parameters.AddWithValue("EndDate", EndDate)
            command.Parameters.AddWithValue("UserName", UserName)
            command.CommandTimeout = 300
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads active contracts once per monthly and quarterly period between StartDate and EndDate,
    ''' and once for annual contracts, collecting BillingEntry values in memory. It then inserts
    ''' them in a single transaction as 'Contract'/'CONTRACT' rows with Qty 1. A contract is skipped
    ''' for a period when InvoiceItems already has an ItemType 'Contract' line for it with the same
    ''' BillPeriod, so the period strings built below must match what earlier runs stored.
    ''' </summary>
    Private Sub _AddContractBilling(ByVal UserName As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim command As New SqlClient.SqlCommand("", connection)
            command.CommandTimeout = 120
            ' The cancel filter keeps contracts with no cancel notification, and keeps those with
            ' a notification only while CancelEffectiveDate is after @startdate; a missing
            ' effective date counts as far in the future. BillToContractID of 0 or NULL falls back
            ' to the contract's own ID.
            command.CommandText = "
                SELECT ServiceContract.ID, ServiceContract.CustomerID, ServiceContract.ContractDate, ServiceContract.BillAmount,
				    Customer.Name AS CustomerName, ServiceContractBillPeriod.Name AS BillPeriodName, 
				    ServiceContractBillPeriod.InvoiceDesc,
				    ServiceContractBillPeriod.QBItemName, ISNULL(NULLIF(ServiceContract.BillToContractID, 0), ServiceContract.ID) AS BillToContractID,
                    ISNULL(PartnerAgreement.DiscPercent,0) AS DiscPercent, ISNULL(PartnerAgreement.Name, '') AS DiscName,ISNULL(PartnerAgreement.DiscPercentEnable,0) AS DiscPercentEnable
                FROM ServiceContract 
                LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID 
                LEFT JOIN ServiceContractBillPeriod ON ServiceContract.BillPeriodID = ServiceContractBillPeriod.ID 
			    LEFT JOIN PartnerAgreement ON ServiceContract.PartnerAgreementID=PartnerAgreement.ID
                LEFT JOIN ContractCancelChecklist ON ServiceContract.ID=ContractCancelChecklist.ContractId
                WHERE Status='Active' AND ServiceContractBillPeriod.Name=@BillPeriodName And ((ISNULL(ContractCancelChecklist.CancelEffectiveDate,'9/9/9999')>@startdate AND ISNULL(ContractCancelChecklist.CancelNotification,0)=1) OR ISNULL(ContractCancelChecklist.CancelNotification,0)=0)
                    AND NOT ServiceContract.ID IN (SELECT ContractID FROM InvoiceItems WHERE ItemType='Contract' AND BillPeriod=@BillPeriod)
                "
            ' The two period parameters are reassigned on every pass, so one command serves all
            ' three loops.
            command.Parameters.Add(New SqlClient.SqlParameter("BillPeriodName", SqlDbType.VarChar))
            command.Parameters.Add(New SqlClient.SqlParameter("BillPeriod", SqlDbType.VarChar))
            command.Parameters.AddWithValue("StartDate", StartDate)
            Dim results As New List(Of BillingEntry)
            Dim reader As SqlClient.SqlDataReader

            ' Monthly contracts
            command.Parameters("BillPeriodName").Value = "Monthly"
            ' The loop covers every month from StartDate's month through EndDate's month
            ' inclusive. A start in month 11 and an end in month 1 of the next year runs three
            ' passes.
            Dim CurrentMonth As New Date(StartDate.Year, StartDate.Month, 1)
            Dim EndDateFirstOfMonth As New Date(EndDate.Year, EndDate.Month, 1)
            While CurrentMonth.Subtract(EndDateFirstOfMonth).TotalDays <= 0
                ' Keys have no zero padding: month 3 gives "<year>-3". This string is both the
                ' skip key in the query and the BillPeriod stored on the line.
                Dim billPeriod As String = CurrentMonth.Year & "-" & CurrentMonth.Month
                command.Parameters("BillPeriod").Value = billPeriod
                ' Each reader is closed before the next ExecuteReader, because a SqlConnection
                ' allows only one open reader unless multiple active result sets are enabled.
                reader = command.ExecuteReader()
                While reader.Read()
                    ' A contract is billed for a month only if its ContractDate is on or before
                    ' the first of that month, so a contract dated the 10th starts billing the
                    ' following month.
                    If DateDiff(DateInterval.Day, CDate(reader("ContractDate")), CurrentMonth) >= 0 Then
                        results.Add(New BillingEntry With {
                            .BillPeriod = billPeriod, .BillToContractID = reader("BillToContractId"), .ContractId = reader("ID"), .CustomerId = reader("CustomerId"), .CustomerName = reader("CustomerName"),
                            .Description = CurrentMonth.ToString("(MMMM yyyy) ") & reader("InvoiceDesc"), .ItemDate = CurrentMonth, .PriceEach = reader("BillAmount"), .QBItemName = reader("QBItemName")
                        })

                        ' Only monthly contracts get a discount line, and only when the partner
                        ' agreement has a positive percent and its enable flag is set. The line is
                        ' negative: BillAmount 200 with DiscPercent 0.1 gives PriceEach -20 and
                        ' "10.00% off".
                        Dim DiscPercent As Double = reader("DiscPercent")
                        Dim Enabled As Boolean = (DiscPercent > 0 And reader("DiscPercentEnable"))
                        If Enabled Then
                            results.Add(New BillingEntry With {
                                    .BillPeriod = billPeriod, .BillToContractID = reader("BillToContractId"), .ContractId = reader("ID"), .CustomerId = reader("CustomerId"), .CustomerName = reader("CustomerName"),
                                    .Description = "Partner Discount (" & reader("DiscName") & ") (" & FormatNumber(DiscPercent * 100, 2) & "% off)", .ItemDate = CurrentMonth, .PriceEach = reader("BillAmount") * DiscPercent * -1, .QBItemName = reader("QBItemName")
                                })
                        End If

                    End If
                End While
                reader.Close()
                CurrentMonth = CurrentMonth.AddMonths(1)
            End While

            ' Quarterly contracts
            command.Parameters("BillPeriodName").Value = "Quarterly"
            ' Both bounds move to the first month of their quarter. Month 5 gives Floor(4/3)*3+1 =
            ' 4, so a start in month 5 begins with the quarter that opens in month 4.
            Dim CurQtr As New Date(StartDate.Year, Math.Floor((StartDate.Month - 1) / 3) * 3 + 1, 1)
            Dim EndQtr As New Date(EndDate.Year, Math.Floor((EndDate.Month - 1) / 3) * 3 + 1, 1)
            While CurQtr.Subtract(EndQtr).TotalDays <= 0
                ' Quarter number 1 to 4 comes from the quarter's first month. Month 4 gives
                ' Floor(3/3+1) = 2, so the key is "<year>-2Qtr" and the description uses "2nd
                ' Quarter".
                Dim q As Double = Math.Floor((CurQtr.Month - 1) / 3 + 1)
                Dim billPeriod As String = CurQtr.Year & "-" & q & "Qtr"
                command.Parameters("BillPeriod").Value = billPeriod
                reader = command.ExecuteReader()
                While reader.Read()
                    ' Same rule as monthly: the contract must be dated on or before the quarter's
                    ' first day. Quarterly contracts get no discount line.
                    If DateDiff(DateInterval.Day, CDate(reader("ContractDate")), CurQtr) >= 0 Then
                        results.Add(New BillingEntry With {
                            .BillPeriod = billPeriod, .BillToContractID = reader("BillToContractId"), .ContractId = reader("ID"), .CustomerId = reader("CustomerId"), .CustomerName = reader("CustomerName"),
                            .Description = "(" & {"1st Quarter", "2nd Quarter", "3rd Quarter", "4th Quarter"}(q - 1) & " " & CurQtr.Year & ") " & reader("InvoiceDesc"), .ItemDate = CurQtr, .PriceEach = reader("BillAmount"), .QBItemName = reader("QBItemName")
                        })
                    End If
                End While
                reader.Close()
                CurQtr = CurQtr.AddMonths(3)
            End While

            ' Annual contracts
            command.Parameters("BillPeriodName").Value = "Annually"
            ' Annual contracts are queried once; only StartDate's year is used for the skip key,
            ' the stored BillPeriod and the anniversary below.
            command.Parameters("BillPeriod").Value = CStr(StartDate.Year)
            reader = command.ExecuteReader()
            While reader.Read()
                Dim contractDate As Date = reader("ContractDate")
                ' The anniversary is the contract's month and day placed in StartDate's year. It
                ' is billed only if it falls on or after StartDate and on or before the rounded
                ' EndDate, and it becomes the line's ItemDate. A range covering one month
                ' therefore bills only contracts whose anniversary falls in that month.
                Dim calcd As New Date(StartDate.Year, contractDate.Month, contractDate.Day)
                If DateDiff(DateInterval.Day, calcd, StartDate) <= 0 AndAlso DateDiff(DateInterval.Day, calcd, EndDate.RoundToDay(False)) >= 0 Then
                    results.Add(New BillingEntry With {
                            .BillPeriod = StartDate.Year, .BillToContractID = reader("BillToContractId"), .ContractId = reader("ID"), .CustomerId = reader("CustomerId"), .CustomerName = reader("CustomerName"),
                            .Description = "(" & StartDate.Year & ") " & reader("InvoiceDesc"), .ItemDate = calcd, .PriceEach = reader("BillAmount"), .QBItemName = reader("QBItemName")
                    })
                End If
            End While
            reader.Close()

            ' Inserts start only after every reader is closed. The transaction makes the batch
            ' all-or-nothing: an exception before Commit leaves none of this job's contract rows.
            Using tran As SqlClient.SqlTransaction = connection.BeginTransaction()
                Dim insert As New SqlClient.SqlCommand("
                    INSERT INTO tmpBilling (ItemType, CustomerID, ContractID, CustomerName, Description, Qty, PriceEach, PriceExt, BillPeriod, QBItemName, UserName, BillToContractID, Source, ItemDate)
                    VALUES ('Contract', @CustomerId, @ContractId, @CustomerName, @Description, 1, @PriceEach, @PriceEach, @BillPeriod, @QBItemName, @UserName, @BillToContractId, 'CONTRACT', @ItemDate)
                    ", connection, tran)
                With insert.Parameters
                    .Add(New SqlClient.SqlParameter("BillPeriod", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("BillToContractId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("ContractId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("CustomerId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("CustomerName", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("Description", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("ItemDate", SqlDbType.DateTime))
                    .Add(New SqlClient.SqlParameter("PriceEach", SqlDbType.Float))
                    .Add(New SqlClient.SqlParameter("QBItemName", SqlDbType.VarChar))
                    ' UserName is set once for the batch; the other parameters are reset for each
                    ' entry in the loop below.
                    .Add(New SqlClient.SqlParameter("UserName", SqlDbType.VarChar)).Value = UserName
                End With
                For Each i As BillingEntry In results
                    insert.Parameters("BillPeriod").Value = i.BillPeriod
                    insert.Parameters("BillToContractId").Value = i.BillToContractID
                    insert.Parameters("ContractId").Value = i.ContractId
                    insert.Parameters("CustomerId").Value = i.CustomerId
                    insert.Parameters("CustomerName").Value = i.CustomerName
                    insert.Parameters("Description").Value = i.Description
                    insert.Parameters("ItemDate").Value = i.ItemDate
                    insert.Parameters("PriceEach").Value = i.PriceEach
                    insert.Parameters("QBItemName").Value = i.QBItemName
                    insert.ExecuteNonQuery()
                Next
                tran.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads billable drug/alcohol tests that have a contract, are dated up to EndDate and are not
    ''' yet an ItemID on a 'Drug/Alcohol Test' invoice line. Each test is priced through
    ''' Logic.ContactTaskType from the test type's mapped task type and the customer. All of them
    ''' are then inserted in one transaction with Source 'DRUG' and Qty 1.
    ''' </summary>
    Private Sub _AddDrugTesting(ByVal UserName As String, ByVal EndDate As Date)
        Dim results As New List(Of BillingEntry)
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()

            ' Unmapped test types yield ContactTaskTypeID 0 and the name 'Test Not Mapped to
            ' Task', so they still appear in the grid with that name in their description.
            Dim q As String = "SELECT ServiceContract.ID, ISNULL(ServiceContract.BillToContractID,0) AS BillToContractID, ServiceContract.CustomerID,Customer.Name AS CustomerName, DrugAlcoholTest.ID AS DAID,
                    DrugAlcoholTest.DriverName, DrugAlcoholTest.Notes, DrugAlcoholTest.TestDate, ISNULL(DrugAlcoholTestType.ContactTaskTypeID,0) AS ContactTaskTypeID,
                    ISNULL(DrugAlcoholTestType.Name,'Test Not Mapped to Task') AS DrugTestName, ISNULL(DrugAlcoholTest.OverageFee,0) AS OverageFee, ISNULL(Vendor.Name,'') AS VendorName,ISNULL(Driver.Location,'') AS Location ,ISNULL(DrugAlcoholTestReason.Name,'') AS TestReason
                FROM DrugAlcoholTest LEFT JOIN ServiceContract ON DrugAlcoholTest.ContractID = ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
                LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID LEFT JOIN Vendor ON DrugAlcoholTest.CollectionFacilityID=Vendor.ID LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID
                LEFT JOIN DrugAlcoholTestReason ON DrugAlcoholTest.TestReasonID=DrugAlcoholTestReason.ID
                WHERE DrugAlcoholTest.ContractID>0 AND DrugAlcoholTest.TestDate <= @EndDate AND Billable=1 AND DrugAlcoholTest.ID NOT IN (SELECT ItemID FROM InvoiceItems WHERE ItemType = 'Drug/Alcohol Test')"


            Dim command As New SqlClient.SqlCommand(q, connection)
            command.CommandTimeout = 120
            command.Parameters.AddWithValue("EndDate", EndDate)
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()
            While reader.Read()
                ' A BillToContractID of 0 (the query turns NULL into 0) falls back to the test's
                ' own contract ID. The description is the test name, the reason, then the driver
                ' name (or the notes when the driver name is empty), then the test date in
                ' M/d/yyyy.
                results.Add(New BillingEntry With {
                    .BillToContractID = If(CInt(reader("BillToContractID")) = 0, reader("ID"), reader("BillToContractID")),
                    .CustomerId = reader("CustomerID"),
                    .ContractId = reader("ID"),
                    .CustomerName = reader("CustomerName"),
                    .Description = CStr(reader("DrugTestName")) & " - " & CStr(reader("TestReason")) & ": " & If(String.IsNullOrEmpty(reader("DriverName")), reader("Notes"), reader("DriverName")) & " - " & CDate(reader("TestDate")).ToString("M/d/yyyy"),
                    .PriceEach = Logic.ContactTaskType.GetRate(reader("ContactTaskTypeId"), reader("CustomerId")),
                    .ItemId = reader("DAID"),
                    .QBItemName = Logic.ContactTaskType.GetQBItemName(reader("ContactTaskTypeId")),
                    .ItemDate = reader("TestDate"),
                    .Location = reader("Location")
                })
            End While
            reader.Close()

            ' ItemID stores the test's ID, and because Source is 'DRUG', _CreateInvoices uses it
            ' to write the invoice ID back to DrugAlcoholTest.
            Using tran As SqlClient.SqlTransaction = connection.BeginTransaction()
                Dim insert As New SqlClient.SqlCommand("
                    INSERT INTO tmpBilling (ItemType, CustomerID, ContractID, CustomerName, Description, Qty, PriceEach, PriceExt, ItemID, QBItemName, UserName, BillToContractID, Source, ItemDate,Location)
                    VALUES ('Drug/Alcohol Test', @CustomerId, @ContractId, @CustomerName, @Description, 1, @PriceEach, @PriceEach, @ItemId, @QBItemName, @UserName, @BillToContractId, 'DRUG', @ItemDate, @Location)
                    ", connection, tran)
                With insert.Parameters
                    .Add(New SqlClient.SqlParameter("BillToContractId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("ContractId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("CustomerId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("CustomerName", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("Description", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("ItemDate", SqlDbType.DateTime))
                    .Add(New SqlClient.SqlParameter("ItemId", SqlDbType.BigInt))
                    .Add(New SqlClient.SqlParameter("PriceEach", SqlDbType.Float))
                    .Add(New SqlClient.SqlParameter("QBItemName", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("Location", SqlDbType.VarChar))
                    .Add(New SqlClient.SqlParameter("UserName", SqlDbType.VarChar)).Value = UserName
                End With
                For Each i As BillingEntry In results
                    insert.Parameters("BillToContractId").Value = i.BillToContractID
                    insert.Parameters("ContractId").Value = i.ContractId
                    insert.Parameters("CustomerId").Value = i.CustomerId
                    insert.Parameters("CustomerName").Value = i.CustomerName
                    insert.Parameters("Description").Value = i.Description
                    insert.Parameters("ItemDate").Value = i.ItemDate
                    insert.Parameters("ItemId").Value = i.ItemId
                    insert.Parameters("PriceEach").Value = i.PriceEach
                    insert.Parameters("QBItemName").Value = i.QBItemName
                    insert.Parameters("Location").Value = i.Location
                    insert.ExecuteNonQuery()
                Next
                tran.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Adds one 'Out of Network Collection Fee' line for each test dated up to EndDate with a
    ''' non-zero OverageFee that is billable or flagged DPQ. Tests are left out when their contract
    ''' is marked ClientDoesnotPayOutOfNetworkFees, or when they already have an invoice line of
    ''' either overage ItemType. Qty is 1 and the fee is both PriceEach and PriceExt. ItemID is the
    ''' test ID, the same as on the test's own line, which is why every exclusion check also filters
    ''' by ItemType.
    ''' </summary>
    Private Sub _AddOverageFee(ByVal UserName As String, ByVal EndDate As Date)
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' Source is 'DRUG', so invoicing a fee line also sets DrugAlcoholTest.InvoiceID for
            ' that test. The description falls back to Notes when DriverName is empty or NULL, and
            ' a BillToContractID of 0 or NULL falls back to the contract ID.
            Dim command As New SqlClient.SqlCommand("
                WITH src AS (
                    SELECT ServiceContract.ID, ServiceContract.BillToContractID AS BillToContractID, ServiceContract.CustomerID, Customer.Name AS CustomerName,
                        DrugAlcoholTest.ID AS DAID, DrugAlcoholTest.DriverName, DrugAlcoholTest.Notes, DrugAlcoholTest.TestDate, ISNULL(DrugAlcoholTestType.ContactTaskTypeID,0) AS ContactTaskTypeID,
                        ISNULL(DrugAlcoholTestType.Name,'Test Not Mapped to Task') AS DrugTestName,
                        ISNULL(DrugAlcoholTest.OverageFee,0) AS OverageFee,
                        ISNULL(Vendor.Name,'') AS VendorName,ISNULL(Driver.Location,'') AS Location
                    FROM DrugAlcoholTest LEFT JOIN ServiceContract ON DrugAlcoholTest.ContractID = ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
                    LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID LEFT JOIN Vendor ON DrugAlcoholTest.CollectionFacilityID=Vendor.ID
                    LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID
                    WHERE ISNULL(OverageFee, 0) <> 0 AND DrugAlcoholTest.TestDate <= @EndDate AND (Billable=1 OR DPQ=1) AND ISNULL(ServiceContract.ClientDoesnotPayOutOfNetworkFees,0)=0
                        AND DrugAlcoholTest.ID NOT IN (SELECT ItemID FROM InvoiceItems WHERE ItemType = '3rd Party Collection Overage' OR ItemType='Out of Network Collection Fee')
                )
                INSERT INTO tmpBilling (
                    ItemType, CustomerID, ContractID, CustomerName,
                    Description,
                    Qty, PriceEach, PriceExt, ItemID, QBItemName, UserName,
                    BillToContractID, Source, ItemDate, Location)
                SELECT
                    'Out of Network Collection Fee', CustomerId, ID, CustomerName,
                    'Out of Network Collection Fee (' + VendorName + '): ' + ISNULL(NULLIF(DriverName, ''), Notes) + 
	                ' ('+DrugTestName+')' +
                    ' - ' + FORMAT(TestDate, 'M/d/yyyy') AS Description,
                    1, OverageFee, OverageFee, DAID, @OutOfNetworkCollectionFee, @UserName,
                    ISNULL(NULLIF(BillToContractID, 0), ID), 'DRUG', TestDate,Location
                FROM src
                ", connection)
            command.Parameters.AddWithValue("EndDate", EndDate)
            command.Parameters.AddWithValue("UserName", UserName)
            ' The QBItemName comes from the form field set in BillingNavigator_Load, not from the
            ' test type.
            command.Parameters.AddWithValue("OutOfNetworkCollectionFee", OutOfNetworkCollectionFee)
            command.CommandTimeout = 120
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Walks the grid in its current order inside one transaction. Consecutive ticked rows with the
    ''' same bill-to customer (column 15) and bill-to contract (column 13) go on one Invoice, with
    ''' lines numbered from 1. When either value changes, the previous invoice gets Subtotal and
    ''' Total equal to its summed PriceExt with Tax 0, and a new invoice is opened. An exception
    ''' disposes the transaction uncommitted, so nothing is saved.
    ''' </summary>
    Private Sub _CreateInvoices()
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Using tran As SqlClient.SqlTransaction = connection.BeginTransaction()
                ' One command is reused for every statement. All parameters are declared here
                ' once, and before each statement only the ones it needs are reassigned.
                Dim command As New SqlClient.SqlCommand("", connection, tran)
                command.CommandTimeout = 300
                With command.Parameters
                    .AddWithValue("BillPeriod", "")
                    .AddWithValue("ContractId", 0)
                    .AddWithValue("CustomerId", 0)
                    .AddWithValue("Description", "")
                    .AddWithValue("DueDate", dtDue.Value)
                    .AddWithValue("EditedBy", Logic.User.current.username)
                    .AddWithValue("InvoiceDate", New Date(dtInvoice.Value.Year, dtInvoice.Value.Month, dtInvoice.Value.Day))
                    .AddWithValue("InvoiceId", 0)
                    .AddWithValue("ItemId", 0)
                    .AddWithValue("ItemType", "")
                    .AddWithValue("PriceEach", 0.0)
                    .AddWithValue("PriceExt", 0.0)
                    .AddWithValue("QBItemName", "")
                    .AddWithValue("Qty", 0.0)
                    .AddWithValue("RowNumber", 0)
                    .AddWithValue("SourceId", 0)
                    .AddWithValue("Subtotal", 0.0)
                End With

                Dim InvoiceId As Integer = 0
                ' LastCustomer starts at 0, so the first ticked row always opens an invoice and
                ' there is no earlier invoice to close.
                Dim LastCustomer As Integer = 0
                Dim LastContract As Integer = 0
                Dim NewInvoice As Boolean = False
                Dim RowNumber As Integer = 1
                Dim Subtotal As Double = 0.0
                Dim Total As Double = 0.0

                For Each r As DataGridViewRow In gvBilling.Rows
                    If CType(r.Cells(0).Value, Boolean) = False Then
                        Continue For
                    End If
                    If CInt(r.Cells(15).Value) <> LastCustomer OrElse CInt(r.Cells(13).Value) <> LastContract Then
                        ' Contract changed, update the previous invoice with subtotal
                        NewInvoice = True
                        ' Closes the previous invoice only once a row has been written; InvoiceId
                        ' still holds that invoice's ID at this point.
                        If LastCustomer > 0 Then
                            command.CommandText = "UPDATE Invoice SET Subtotal=@Subtotal, Tax=0.0, Total=@Subtotal WHERE ID=@InvoiceId"
                            command.Parameters("Subtotal").Value = Subtotal
                            command.Parameters("InvoiceId").Value = InvoiceId
                            command.ExecuteNonQuery()
                        End If

                        ' Create the new invoice
                        command.CommandText = "
                            INSERT INTO Invoice (CustomerID, InvoiceDate, ContractID, PONumber, DueDate, Subtotal, Tax, Total, Paid, EnteredBy, EnteredDate, EditedBy, EditedDate)
                            VALUES (@CustomerId, @InvoiceDate, @ContractId, '', @DueDate, 0, 0, 0, 0, @EditedBy, GETDATE(), @EditedBy, GETDATE());
                            SELECT @@IDENTITY;"
                        ' The invoice header takes the bill-to customer and contract, not the
                        ' line's own. SELECT @@IDENTITY returns the last identity generated on
                        ' this connection, which is read as the new InvoiceId.
                        command.Parameters("CustomerId").Value = CInt(r.Cells(15).Value)
                        command.Parameters("ContractId").Value = CInt(r.Cells(13).Value)
                        InvoiceId = CInt(command.ExecuteScalar())

                        ' Row numbers and the subtotal restart for every invoice.
                        RowNumber = 1
                        Subtotal = 0.0
                        Total = 0.0
                    End If

                    ' Add invoice detail
                    command.CommandText = "
                        INSERT INTO InvoiceItems (InvoiceID, Row, Description, Qty, PriceEach, PriceExt, ContractID, ItemType, BillPeriod, ItemID, QBItemName)
                        VALUES (@InvoiceId, @RowNumber, @Description, @Qty, @PriceEach, @PriceExt, @ContractId, @ItemType, @BillPeriod, @ItemId, @QBItemName);"
                    command.Parameters("InvoiceId").Value = InvoiceId
                    command.Parameters("RowNumber").Value = RowNumber
                    ' Description is the grid text, plus " (location)" when column 18 is not
                    ' empty, plus " (customer name)" when the line's own contract (column 5)
                    ' differs from the bill-to contract (column 13). A line for contract 12 billed
                    ' under contract 7 therefore carries its own customer's name.
                    command.Parameters("Description").Value = r.Cells(6).Value & If(r.Cells(18).Value <> "", " (" & r.Cells(18).Value & ")", "") & If(r.Cells(5).Value <> r.Cells(13).Value, " (" & r.Cells(3).Value & ")", "")
                    command.Parameters("Qty").Value = r.Cells(7).Value
                    command.Parameters("PriceEach").Value = r.Cells(8).Value
                    command.Parameters("PriceExt").Value = r.Cells(9).Value
                    ' Each line keeps its own ContractID while the header holds the bill-to
                    ' contract. _AddContractBilling's skip check finds contract lines by this
                    ' ContractID, ItemType 'Contract' and BillPeriod.
                    command.Parameters("ContractId").Value = r.Cells(5).Value
                    command.Parameters("ItemType").Value = r.Cells(1).Value
                    command.Parameters("BillPeriod").Value = r.Cells(10).Value
                    ' ItemID and ItemType together are what the loaders check against InvoiceItems
                    ' to leave invoiced items out of the next refresh.
                    command.Parameters("ItemId").Value = r.Cells(11).Value
                    command.Parameters("QBItemName").Value = r.Cells(12).Value
                    command.ExecuteNonQuery()
                    RowNumber += 1
                    Subtotal += r.Cells(9).Value
                    ' Source decides the write-back. 'DRUG' rows, both test and overage fee lines,
                    ' stamp DrugAlcoholTest.InvoiceID; 'TASK' rows with a positive ItemID stamp
                    ' CustomerContactTask.InvoiceId; 'CONTRACT' rows have no source row to update.
                    If r.Cells(16).Value = "DRUG" Then
                        command.CommandText = "UPDATE DrugAlcoholTest SET InvoiceID=@InvoiceId WHERE ID=@SourceId"
                        command.Parameters("SourceId").Value = r.Cells(11).Value
                        command.ExecuteNonQuery()
                    ElseIf r.Cells(16).Value = "TASK" And Logic.Conversion.ToInteger(r.Cells(11).Value) > 0 Then
                        command.CommandText = "UPDATE CustomerContactTask SET InvoiceId=@InvoiceId WHERE ID=@SourceId"
                        command.Parameters("SourceId").Value = r.Cells(11).Value
                        command.ExecuteNonQuery()
                    End If

                    ' Recorded after each written row, so the comparison above only ever looks at
                    ' the previous ticked row.
                    LastCustomer = r.Cells(15).Value
                    LastContract = r.Cells(13).Value
                Next

                ' NewInvoice is true once any row was ticked. The last invoice is never closed
                ' inside the loop, so its subtotal is written here; the InvoiceId parameter still
                ' holds that invoice from the last line insert or write-back.
                If NewInvoice Then
                    ' Update subtotal on last invoice
                    command.CommandText = "UPDATE Invoice SET Subtotal=@Subtotal, Tax=0.0, Total=@Subtotal WHERE ID=@InvoiceId"
                    command.Parameters("Subtotal").Value = Subtotal
                    command.ExecuteNonQuery()
                End If

                ' End the transaction
                tran.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs as the last queued job. The WaitOnOtherThreads call comes first because the bill-to
    ''' update and the grid load both read rows the other queued jobs insert. It fills
    ''' BillToCustomer and BillToCustomerID for this user's rows from the customer of the bill-to
    ''' contract, then loads the rows into the grid.
    ''' </summary>
    Private Sub _FillGridView(ByVal threadPool As Logic.ThreadPool, ByVal UserName As String)
        threadPool.WaitOnOtherThreads()

        ' Update the billtocustomer and billtocustomerid fields
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim updateCommand As New SqlClient.SqlCommand("
                UPDATE tmpBilling SET BillToCustomer=Customer.Name, BillToCustomerID=Customer.ID
                FROM tmpBilling
                LEFT JOIN ServiceContract ON tmpBilling.BillToContractID = ServiceContract.ID
                LEFT JOIN Customer ON ServiceContract.CustomerID = Customer.ID
                WHERE ISNULL(UserName,'') = @UserName
                ", connection)
            updateCommand.Parameters.AddWithValue("UserName", UserName)
            updateCommand.ExecuteNonQuery()
        End Using

        ' Invoke runs the block synchronously on the UI thread, where the grid has to be touched;
        ' the database read runs inside it as well.
        Me.Invoke(New MethodInvoker(
            Sub()
                Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                    connection.Open()
                    ' Location is shown only for contracts with LocationOnInvoice set. RowNumber
                    ' orders rows by bill-to customer, bill-to contract, customer, contract, item
                    ' type and description, which keeps each bill-to group together. Rows for
                    ' contract IDs 1 and 205 are left out.
                    Dim updateCommand As New SqlClient.SqlCommand("SELECT tmpBilling.ItemDate,tmpBilling.ItemType,tmpBilling.CustomerID,tmpBilling.CustomerName,tmpBilling.ContractID,tmpBilling.Description,tmpBilling.Qty,tmpBilling.PriceEach,tmpBilling.PriceExt,tmpBilling.BillPeriod,tmpBilling.ItemID,tmpBilling.QBItemName,tmpBilling.BillToContractID,tmpBilling.BillToCustomer,tmpBilling.BillToCustomerID,tmpBilling.Source,CASE WHEN isnull(servicecontract.LocationOnInvoice,0)=1 then ISNULL(tmpBilling.Location,'') else '' end AS Location,ISNULL(tmpBilling.Category,'') AS Category,ISNULL(tmpBilling.ContactID,0) AS ContactID,
                    ROW_NUMBER() OVER(ORDER BY tmpBilling.BillToCustomer,tmpBilling.BillToContractID,tmpBilling.CustomerName,tmpBilling.CustomerID,tmpBilling.ContractID,tmpBilling.ItemType,tmpBilling.Description) RowNumber,ServiceContract.Status
                    FROM tmpBilling left join ServiceContract on tmpBilling.ContractID=ServiceContract.ID WHERE ISNULL(UserName,'')=@UserName AND NOT ContractID IN (1,205)", connection)
                    updateCommand.Parameters.AddWithValue("UserName", UserName)
                    Dim SRR As SqlClient.SqlDataReader = updateCommand.ExecuteReader
                    Do While SRR.Read = True
                        Dim ID As Date = SRR.Item("ItemDate")
                        ' Values go in by column: 0 tick (unticked), 1 ItemType, 2 CustomerID, 3
                        ' CustomerName, 4 Status, 5 ContractID, 6 Description, 7 Qty, 8 PriceEach,
                        ' 9 PriceExt, 10 BillPeriod, 11 ItemID, 12 QBItemName, 13
                        ' BillToContractID, 14 BillToCustomer, 15 BillToCustomerID, 16 Source, 17
                        ' RowNumber, 18 Location, 19 Category, 20 ContactID. _CreateInvoices reads
                        ' cells by these indexes.
                        Dim index As Integer = gvBilling.Rows.Add(False, SRR.Item("ItemType"), SRR.Item("CustomerID"), SRR.Item("CustomerName"), SRR.Item("Status"), SRR.Item("ContractID"), SRR.Item("Description"), SRR.Item("Qty"), SRR.Item("PriceEach"), SRR.Item("PriceExt"), SRR.Item("BillPeriod"), SRR.Item("ItemID"), SRR.Item("QBItemName"), SRR.Item("BillToContractID"), SRR.Item("BillToCustomer"), SRR.Item("BillToCustomerID"), SRR.Item("Source"), SRR.Item("RowNumber"), SRR.Item("Location"), SRR.Item("Category"), SRR.Item("ContactID"))
                        ' Age counts days from the item date to today. Sixty days or more, or an
                        ' inactive contract, highlights the row red; 30 to 59 days highlights it
                        ' yellow. Items dated in the future give a negative count and stay plain.
                        If DateDiff("d", ID, Today) >= 60 Or SRR.Item("Status") = "Inactive" Then
                            gvBilling.Rows(index).HighlightRed()
                        ElseIf DateDiff("d", ID, Today) >= 30 Then
                            gvBilling.Rows(index).HighlightYellow()
                        End If
                    Loop


                End Using
                gvBilling.AutoResizeCells(True)
            End Sub
        ))
    End Sub

    ''' <summary>
    ''' Runs on the UI thread: clears the grid and this user's tmpBilling rows, then queues the
    ''' jobs. The four loaders only insert rows, each tagged with UserName. _FillGridView is queued
    ''' last and is given the pool so it can wait on them.
    ''' </summary>
    Private Sub _RefreshGridView()
        Dim UserName = Logic.User.current.username
        ' The start is rounded with RoundToDay(False) and the end with RoundToDay(True); only
        ' _AddContractBilling uses the start.
        Dim dtStartDate As Date = dtStart.Value.RoundToDay(False)
        Dim dtEndDate As Date = dtEnd.Value.RoundToDay(True)

        gvBilling.Rows.Clear()
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' Only this user's staged rows are removed, so other users' previews in the same table
            ' stay intact.
            Dim command As New SqlClient.SqlCommand("DELETE FROM tmpBilling WHERE UserName=@UserName", connection)
            command.Parameters.AddWithValue("UserName", UserName)
            command.ExecuteNonQuery()
        End Using


        ' The handler runs off the UI thread, so the message and the Close are posted to the UI
        ' thread with BeginInvoke. Abort is called right after posting, without waiting for the
        ' message to appear.
        _threadPool.onError =
            Sub(ex As Exception)
                Me.BeginInvoke(
                    Sub()
                        Me.HandleException("Error refreshing billing.", ex)
                        Me.Close()
                    End Sub
                )
                _threadPool.Abort()
            End Sub
        ' UserName and the dates are locals captured by each lambda, so every job uses the values
        ' read when the refresh started.
        _threadPool.Enqueue(Sub() _AddContactInfo(UserName, dtEndDate))
        _threadPool.Enqueue(Sub() _AddContractBilling(UserName, dtStartDate, dtEndDate))
        _threadPool.Enqueue(Sub() _AddDrugTesting(UserName, dtEndDate))
        _threadPool.Enqueue(Sub() _AddOverageFee(UserName, dtEndDate))
        _threadPool.Enqueue(Sub() _FillGridView(_threadPool, UserName))
        _threadPool.StartAll()
    End Sub

    ''' <summary>
    ''' Looks up the QBItemName of task type 37, falling back to the field's starting literal when
    ''' it is NULL. It then sets the pickers: start is the first of next month, end is the last day
    ''' of next month, the invoice date is the start, and the due date is the 15th of that month.
    ''' Opened in month 4, this gives start month 5 day 1, end month 5 day 31 and due month 5 day
    ''' 15.
    ''' </summary>
    Private Sub BillingNavigator_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim ItemIDCommand As New SqlClient.SqlCommand("SELECT ISNULL(QBItemName,'GARVINEX:Out of Network Collection Fee') FROM ContactTaskType WHERE ID=37", connection)
            OutOfNetworkCollectionFee = ItemIDCommand.ExecuteScalar
        End Using
        dtStart.Value = DateAdd(DateInterval.Month, 1, Now.Date).Month & "/1/" & DateAdd(DateInterval.Month, 1, Now.Date).Year
        ' One month after the start, minus one day, lands on the last day of the start's month
        ' whatever its length.
        dtEnd.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dtStart.Value))

        dtInvoice.Value = dtStart.Value
        dtDue.Value = dtInvoice.Value.Month & "/15/" & dtInvoice.Value.Year
    End Sub

    ''' <summary>
    ''' Ticks only the rows highlighted in the grid and leaves every other row's tick as it was.
    ''' </summary>
    Private Sub btnSelectHighlighted_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectHighlighted.Click
        For i As Integer = 0 To gvBilling.SelectedRows.Count - 1
            gvBilling.SelectedRows(i).Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Unticks only the highlighted rows, the counterpart of btnSelectHighlighted_Click.
    ''' </summary>
    Private Sub btnDeSelectHighlighted_Click(sender As Object, e As EventArgs) Handles btnDeSelectHighlighted.Click
        For i As Integer = 0 To gvBilling.SelectedRows.Count - 1
            gvBilling.SelectedRows(i).Cells(0).Value = False
        Next
    End Sub
End Class
