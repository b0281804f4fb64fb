' Drives four process screens through the MDI menu as the admin user: task assignment, the two
' vendor bill checks and the automation server's email queue. Each test inserts the rows it needs,
' opens its screen with Open and clicks the screen's button. It then checks the grid, label or
' database, and deletes its rows and temporary files in Finally. Bill files are CSV files written
' to the temp folder by BillFile.
Imports Xunit

'Task assignment, the obviVio and SuperVision bill checks and the automation server test, opened from the MDI's menu
'as the signed-in admin.
Public Class ProcessScreenTests

    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    ''' <summary>
    ''' Shows the MDI default instance, clicks the menu item the selector picks and returns the one
    ''' open form of type T. Single throws if the click opened none or if another form of that type
    ''' is still open.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(item As Func(Of GUI.MDI, ToolStripMenuItem)) As T
        Dim mdi = GUI.My.MyProject.Forms.MDI
        mdi.Show()
        item(mdi).PerformClick()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>
    ''' Parameters are named p0, p1 and so on in argument order; a batch ending in SELECT
    ''' SCOPE_IDENTITY() returns the new row's ID, which callers pass through CInt.
    ''' </summary>
    Private Shared Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function BillFile(ParamArray lines As String()) As String
        ' The "N" format gives 32 hexadecimal digits with no dashes, so each call gets a new file
        ' name; the caller deletes the file.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    <Fact>
    Public Sub TaskAssignmentGivesTheSelectedTasksRevenueToTheEmployee()
        Dim contactId = CInt(Scalar("INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime) VALUES (1, 0, @p0, @p0); SELECT SCOPE_IDENTITY()", Now))
        ' One task of quantity 1 at 25, on a visit whose EmployeeID is 0.
        Dim taskId = CInt(Scalar("INSERT INTO CustomerContactTask (ContactID, Qty, Price, ItemDesc) VALUES (@p0, 1, 25, 'Audit'); SELECT SCOPE_IDENTITY()", contactId))
        Try
            Using frm = Open(Of GUI.TaskAssignmentsEntry)(Function(m) m.optAdmin_TaskAssignment)
                frm.ddlEmployee.SelectedItem = frm.ddlEmployee.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = Logic.User.current.id)
                Dim row = frm.grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID").Value) = taskId)
                ' ClearSelection drops any rows the grid selected on load, so only the new task's
                ' row is selected when Assign is clicked.
                frm.grid.ClearSelection()
                row.Selected = True
                frm.btnAssign.PerformClick()
                Assert.Equal(Logic.User.current.id, CInt(Scalar("SELECT RevenueAssignmentID FROM CustomerContactTask WHERE ID=@p0", taskId)))
            End Using
        Finally
            ' The task is deleted before the visit it belongs to.
            Scalar("DELETE FROM CustomerContactTask WHERE ID=@p0; DELETE FROM CustomerContact WHERE ID=@p1", taskId, contactId)
        End Try
    End Sub

    <Fact>
    Public Sub ObviVioBillListsTheOrdersNotFoundHere()
        ' Next(99999999) returns 0 to 99999998, so the ID lies from 900000000 to 999999998 and
        ' orderId + 1 stays below a billion.
        Dim orderId = 900000000L + New Random().Next(99999999)
        Dim testId = CInt(Scalar("INSERT INTO DrugAlcoholTest (obviVioId, Billable) VALUES (@p0, 1); SELECT SCOPE_IDENTITY()", orderId))
        ' For order 900001234 the file holds a quoted 900001234 line and a quoted 900001235 line.
        ' Only the second has no DrugAlcoholTest row, so it must be the single Order Not Found
        ' result, with the ID as its description.
        Dim path = BillFile("""" & orderId & """,Drug screen,45.00", """" & (orderId + 1) & """,Drug screen,45.00")
        Try
            Using frm = Open(Of GUI.i3InvoiceProcess)(Function(m) m.optVendorNetwork_ProcessI3Bill)
                frm.txtFileName.Text = path
                frm.btnProcess.PerformClick()
                Dim results = CType(frm.grid.DataSource, DataTable)
                Assert.Equal(1, results.Rows.Count)
                Assert.Equal("Order Not Found", results.Rows(0)("Category"))
                Assert.Equal(CStr(orderId + 1), results.Rows(0)("Description"))
            End Using
        Finally
            Scalar("DELETE FROM DrugAlcoholTest WHERE ID=@p0", testId)
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub SuperVisionBillListsTheReportsNoClientIsBilledFor()
        ' Same scheme as the order ID above, in the range 800000000 to 899999998.
        Dim reportId = 800000000L + New Random().Next(99999999)
        Dim id = CInt(Scalar("INSERT INTO SuperVision_MVRReport (reportId, DoNotBill) VALUES (@p0, 1); SELECT SCOPE_IDENTITY()", reportId))
        Dim path = BillFile("MVR," & reportId)
        Try
            Using frm = Open(Of GUI.SupervisionInvoiceProcess)(Function(m) m.optVendorNetwork_ProcessSuperVision)
                frm.txtFileName.Text = path
                ' The file's only line is MVR then the report ID; index 1 of cmbColumn is chosen
                ' before processing.
                frm.cmbColumn.SelectedIndex = 1
                frm.btnProcess.PerformClick()
                ' The report row was inserted with DoNotBill set, so the one result row must carry
                ' that category.
                Assert.Equal("Marked Do Not Bill", CType(frm.grid.DataSource, DataTable).Rows.Cast(Of DataRow).Single()("Category"))
            End Using
        Finally
            Scalar("DELETE FROM SuperVision_MVRReport WHERE id=@p0", id)
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub AutoServerTestQueuesATestEmailForTheAutomationServer()
        ' Eight hexadecimal characters make the address unique per run, so the count and the
        ' cleanup touch only this test's queue rows.
        Dim address = Guid.NewGuid().ToString("N").Substring(0, 8) & "@fleet.example"
        Try
            Using frm = Open(Of GUI.AutoServerTest)(Function(m) m.AutoServerTestToolStripMenuItem)
                frm.txtEmailTo.Text = address
                frm.btnQueue.PerformClick()
                ' The row must still be unsent (EmailSent=0), and the status label must speak of
                ' emails waiting.
                Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailTo=@p0 AND EmailSent=0", address)))
                Assert.Contains("emails waiting", frm.lblStatus.Text)
            End Using
        Finally
            Scalar("DELETE FROM AutomationServer_EmailsSent WHERE EmailTo=@p0", address)
        End Try
    End Sub
End Class
