Imports Logic

'The menu's screens that work through local data: task revenue assignment (Administrative), the bills from obviVio and
'SuperVision checked against the tests and MVRs they charge for (Vendor Network), the automation server check (Dev).
Public Class TaskAssignmentsEntry
    Inherits GridScreen
    Friend ReadOnly dtStart As DateTimePicker = AddToBar("From:", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today.AddDays(-30)})
    Friend ReadOnly dtEnd As DateTimePicker = AddToBar("To:", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100, .Value = Today})
    Friend ReadOnly ddlEmployee As ComboBox = AddToBar("Assign To:", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200})
    Friend btnAssign As Button

    Public Sub New()
        Text = "Task Assignment Entry"
        grid.MultiSelect = True
        ddlEmployee.Items.Add(New ListItem("(contract manager)", 0))
        ddlEmployee.Items.AddRange(Employee.ListActive().Select(Function(e) New ListItem(e.Value, e.Key)).ToArray())
        ddlEmployee.SelectedIndex = 0
        AddButton("Refresh", Sub() RefreshTasks())
        btnAssign = AddButton("Assign Selected", Sub() AssignSelected())
        RefreshTasks()
    End Sub

    'The client contacts' tasks in the range with the employee their revenue counts for (none: the contract manager,
    'as the contract manager revenue report reads RevenueAssignmentID).
    Friend Sub RefreshTasks()
        Fill("SELECT CustomerContactTask.ID, CustomerContact.StartTime AS [Date], ISNULL(Customer.Name,'') AS Client, CustomerContact.ContractID," &
             " ISNULL(ContactTaskType.Name,'') AS Task, CustomerContactTask.ItemDesc AS Description, CustomerContactTask.Qty, CustomerContactTask.Price," &
             " CustomerContactTask.RevenueAssignment AS [Assigned To] FROM CustomerContactTask" &
             " LEFT JOIN CustomerContact ON CustomerContactTask.ContactID=CustomerContact.ID LEFT JOIN ContactTaskType ON CustomerContactTask.TaskID=ContactTaskType.ID" &
             " LEFT JOIN ServiceContract ON CustomerContact.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID" &
             " WHERE CustomerContact.StartTime>=@start AND CustomerContact.StartTime<@end ORDER BY CustomerContact.StartTime, Client",
             New SqlParameter("start", dtStart.Value.Date), New SqlParameter("end", dtEnd.Value.Date.AddDays(1)))
    End Sub

    Friend Sub AssignSelected()
        If grid.SelectedRows.Count = 0 Then
            MessageError.ShowDialog("Tasks Required", "Select the tasks to assign.")
            Return
        End If
        Dim employee = CType(ddlEmployee.SelectedItem, ListItem)
        For Each row As DataGridViewRow In grid.SelectedRows
            Query("UPDATE CustomerContactTask SET RevenueAssignmentID=@employee, RevenueAssignment=@name WHERE ID=@id",
                  New SqlParameter("employee", employee.Value), New SqlParameter("name", If(employee.Value = 0, "", employee.Text)),
                  New SqlParameter("id", CType(row.DataBoundItem, DataRowView)("ID")))
        Next
        RefreshTasks()
    End Sub
End Class

'A vendor's bill file (CSV) checked line by line against what was ordered here, like VendorFileProcess: each line
'whose key (in the chosen column) finds nothing, or finds something no client is billed for, is listed.
Public MustInherit Class BillFileProcess
    Inherits GridScreen
    Friend ReadOnly txtFileName As TextBox = AddToBar("Bill File:", New TextBox With {.Width = 300})
    Friend ReadOnly cmbColumn As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 40}
    Friend btnProcess As Button

    Protected Sub New(title As String, keyLabel As String)
        Text = title
        AddButton("Browse...", Sub() _Browse())
        AddToBar(keyLabel & " Column:", cmbColumn)
        For c = Asc("A") To Asc("Z")
            cmbColumn.Items.Add(Chr(c))
        Next
        cmbColumn.SelectedIndex = 0
        btnProcess = AddButton("Process", Sub() Process())
    End Sub

    Private Sub _Browse()
        Using dlg As New OpenFileDialog With {.Filter = "CSV files (*.csv)|*.csv"}
            If dlg.ShowDialog() = DialogResult.OK Then txtFileName.Text = dlg.FileName
        End Using
    End Sub

    ''' <summary>What is wrong with the bill line of this key (Nothing: it matches an item billed here).</summary>
    Protected MustOverride Function Check(key As String) As String

    Friend Sub Process()
        If Not IO.File.Exists(txtFileName.Text) Then
            MessageError.ShowDialog("File Not Found", "The file cannot be found.")
            Return
        End If
        Dim results As New DataTable
        results.Columns.Add("Row", GetType(Integer))
        results.Columns.Add("Category")
        results.Columns.Add("Description")
        Dim row = 0
        Using parser As New FileIO.TextFieldParser(txtFileName.Text) With {.TextFieldType = FileIO.FieldType.Delimited, .Delimiters = {",", vbTab}, .HasFieldsEnclosedInQuotes = True}
            While Not parser.EndOfData
                Dim data = parser.ReadFields()
                row += 1
                Dim key = If(cmbColumn.SelectedIndex < data.Length, data(cmbColumn.SelectedIndex).Trim().Replace("'", ""), "")
                If key = "" Then Continue While
                Dim problem = Check(key)
                If problem IsNot Nothing Then results.Rows.Add(row, problem, key)
            End While
        End Using
        grid.DataSource = results
    End Sub
End Class

Public Class i3InvoiceProcess
    Inherits BillFileProcess

    Public Sub New()
        MyBase.New("Process Bill From obviVio", "Order ID")
    End Sub

    'The line's obviVio order is a drug/alcohol test here, billable as VendorFileProcess counts it.
    Protected Overrides Function Check(key As String) As String
        Dim id As Long
        If Not Long.TryParse(key, id) Then Return "Invalid Order ID"
        Dim found = Query("SELECT ISNULL(Billable,0) AS Billable, ISNULL(DPQ,0) AS DPQ FROM DrugAlcoholTest WHERE obviVioId=@id", New SqlParameter("id", id))
        If found.Rows.Count = 0 Then Return "Order Not Found"
        If Not found.Rows.Cast(Of DataRow).Any(Function(r) CInt(r("Billable")) = 1 OrElse CBool(r("DPQ"))) Then Return "Not Billable"
        Return Nothing
    End Function
End Class

Public Class SupervisionInvoiceProcess
    Inherits BillFileProcess

    Public Sub New()
        MyBase.New("Process Bill From SuperVision", "Report ID")
    End Sub

    'The line's SuperVision report was received here (SuperVision_MVRReport) and is billed on to its client.
    Protected Overrides Function Check(key As String) As String
        Dim id As Long
        If Not Long.TryParse(key, id) Then Return "Invalid Report ID"
        Dim found = Query("SELECT ISNULL(DoNotBill,0) AS DoNotBill FROM SuperVision_MVRReport WHERE reportId=@id", New SqlParameter("id", id))
        If found.Rows.Count = 0 Then Return "Report Not Found"
        If found.Rows.Cast(Of DataRow).All(Function(r) CBool(r("DoNotBill"))) Then Return "Marked Do Not Bill"
        Return Nothing
    End Function
End Class

'Whether the automation server runs (its log, as the MDI's status reads it) and a test e-mail through its queue.
Public Class AutoServerTest
    Inherits GridScreen
    Friend ReadOnly txtEmailTo As TextBox = AddToBar("Email To:", New TextBox With {.Width = 200})
    Friend btnQueue As Button
    Friend ReadOnly lblStatus As Label = AddToBar("", New Label With {.AutoSize = True, .Margin = New Padding(12, 6, 0, 0)})

    Public Sub New()
        Text = "Auto Server Test"
        btnQueue = AddButton("Queue Test Email", Sub() QueueTestEmail())
        AddButton("Refresh", Sub() RefreshLog())
        RefreshLog()
    End Sub

    Friend Sub RefreshLog()
        Dim log = Query("SELECT TOP 100 ID, LogDate, CountEmails, CountIssues, CountIssuesClose FROM AutomationServer_Log ORDER BY ID DESC")
        grid.DataSource = log
        Dim waiting = Query("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSent=0 AND EmailTo<>''").Rows(0)(0)
        lblStatus.Text = If(log.Rows.Count = 0, "Never ran", "Last ran " & Conversion.ToString(log.Rows(0)("LogDate"))) & "; emails waiting: " & Conversion.ToString(waiting)
    End Sub

    Friend Sub QueueTestEmail()
        If txtEmailTo.Text.Trim() = "" Then
            MessageError.ShowDialog("Email Required", "Enter the address to send the test email to.")
            Return
        End If
        Call New AutomationServer_EmailsSent With {.EmailTo = txtEmailTo.Text.Trim(), .EmailSubject = "Automation server test",
            .EmailBody = "Test email queued by " & User.current.username & " at " & Now.ToString()}.Create()
        RefreshLog()
    End Sub
End Class
