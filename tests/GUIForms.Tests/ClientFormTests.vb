' Drives the client and client contact windows the way a user would: each test signs in as the
' admin if no one is signed in, gets a window from the form registry or constructs it, fills its
' tab controls, clicks Save and checks the stored rows through the Logic classes or direct SQL.
' Windows held as Object are called late-bound, so LoadNew and LoadById resolve at run time.
' Windows that fill themselves in the background are polled with _WaitFor, which pumps the message
' loop so their results reach the controls. Tests that insert rows by SQL delete them in a Finally
' block, so a failed assertion still cleans up.
Imports Xunit
Imports GUI

'The client contact window (C#) with its contact page, opened through My.Forms as the Search Navigator does; the client
'window (C#) with its client and prices-by-state pages, opened as the MDI's menu does.
Public Class ClientFormTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It signs in only
    ''' when no user is current, so later tests reuse that session. A refused login fails the test
    ''' here. Register runs before any window is fetched from FormRegistry.
    ''' </summary>
    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    ''' <summary>
    ''' The True argument makes Find search the whole control tree, including tab pages and user
    ''' controls, and the first match is taken. It throws IndexOutOfRangeException when no control
    ''' has the name, and InvalidCastException when the match is not a T.
    ''' </summary>
    Private Shared Function _Find(Of T As Control)(frm As Form, name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    'Lets the window's thread pool finish and hand its results to the window.
    Private Shared Sub _WaitFor(done As Func(Of Boolean))
        ' Polls for at most 20 seconds. Each pass pumps queued window messages, sleeps 20 ms and
        ' then checks done, so at least one pass always runs. On timeout it returns without error,
        ' and the assertion that follows reports the failure.
        Dim until = Date.Now.AddSeconds(20)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop Until done() OrElse Date.Now > until
    End Sub

    <Fact>
    Public Sub ClientIsRefusedWithoutNameThenSavedWithItsPricesByState()
        ' The window is held as Object so that LoadNew and LoadById bind at run time. The same
        ' reference is cast to Form for Show and Close.
        Dim entry As Object = GUI.FormRegistry.Get("ClientEntry_OBDAVIO")
        Dim frm = CType(entry, Form)
        frm.Show()
        entry.LoadNew()
        Dim info = _Find(Of GUI.ClientEntry_ContractInfo_OBDAVIO)(frm, "tabContractInfo_Contents")
        Dim btnSave = _Find(Of Button)(frm, "btnSave")
        ' Waits until the client type list has items and Save has been turned off, which shows
        ' that the new client's load has reached the controls. Only after that is the disabled
        ' Save a meaningful check.
        _WaitFor(Function() info.ddlClientType.Items.Count > 0 AndAlso Not btnSave.Enabled)
        Assert.False(btnSave.Enabled)

        ' The random six-character suffix makes the name unique across runs, so the First lookup
        ' below finds this client and not one left by an earlier run.
        Dim name = "Client Tab Lines " & Guid.NewGuid().ToString("N").Substring(0, 6)
        info.txtName.Text = name
        info.txtCity.Text = "Lafayette"
        ' A name is enough to turn Save on. The city is set so it can be compared after the save.
        Assert.True(btnSave.Enabled)
        btnSave.PerformClick()
        Dim byState = _Find(Of GUI.ClientEntry_PricingByState)(frm, "tabPricingByState_Contents")
        ' The test treats the prices-by-state tab's Save Prices button turning on as the sign that
        ' the client save has completed.
        _WaitFor(Function() byState.btnSavePrices.Enabled)
        ' ListAll is read as id-to-name pairs, and the new client's id is found by its unique
        ' name.
        Dim client = Logic.Customer.ListAll().First(Function(c) c.Value = name).Key
        Assert.Equal("Lafayette", New Logic.Customer(client).city)

        ' Adds a row with the first task in the column's list, state TX, an empty third cell and
        ' the price typed as "12". SavePrices must report success.
        byState.gvPrices.Rows.Add(byState.colTask.Items(0), "TX", "", "12")
        Assert.True(byState.SavePrices())
        ' Clearing the grid and reloading the client makes the row checked below come from the
        ' database, not from what was typed. The test waits for two rows before reading the first.
        byState.gvPrices.Rows.Clear()
        entry.LoadById(client)
        _WaitFor(Function() byState.gvPrices.Rows.Count = 2)
        Dim shown = byState.gvPrices.Rows(0)
        ' The price comes back as the Double 12.0 although it was entered as the text "12", which
        ' shows it was parsed and stored. State and price are compared as one tuple, so a mismatch
        ' shows both.
        Assert.Equal(Tuple.Create(Of Object, Object)("TX", 12.0), Tuple.Create(shown.Cells("colState").Value, shown.Cells("colPrice").Value))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ClientContactIsRefusedWithoutShortDescriptionThenSavedAndReopened()
        Dim entry As Object = GUI.FormRegistry.Get("ClientContactEntry")
        Dim frm = CType(entry, Form)
        frm.Show()
        ' LoadNew(1) starts a contact under contract 1. A new contact shows NO in the hourly box
        ' and keeps Save off until a short description is given.
        entry.LoadNew(1)
        Dim info = _Find(Of GUI.ClientContactEntry_ContactInfo)(frm, "tabContactInfo_Contents")
        Dim btnSave = _Find(Of Button)(frm, "btnSave")
        Assert.Equal("NO", info.txtHourly.Text)
        Assert.False(btnSave.Enabled)

        info.txtShortDescription.Text = "Quarterly file review"
        info.txtLocation.Text = "Client office"
        info.txtTravelTime.Value = 1.5
        ' The short description alone turns Save on. Location and travel time are filled so their
        ' round trip can be checked after reopening.
        Assert.True(btnSave.Enabled)
        btnSave.PerformClick()
        ' The saved contact's id is read from the shared _ContactId after the click. The window is
        ' closed first, so the second instance has to load the contact from the database.
        Dim id = CInt(GUI.ClientContactEntry._ContactId)
        Assert.True(id > 0)
        frm.Close()

        ' A separate shown form is passed as the owner of the reopened contact window.
        Dim contractWindow As New Form
        contractWindow.Show()
        Dim reopened As Object = GUI.FormRegistry.Get("ClientContactEntry")
        reopened.LoadById(id)
        CType(reopened, Form).ShowModal(contractWindow)
        Dim shown = _Find(Of GUI.ClientContactEntry_ContactInfo)(CType(reopened, Form), "tabContactInfo_Contents")
        Assert.Equal("Quarterly file review", shown.txtShortDescription.Text)
        Assert.Equal("Client office", shown.txtLocation.Text)
        Assert.Equal(1.5, shown.txtTravelTime.Value)
        ' Reopening by id alone sets the shared _ContractId back to 1, the contract stored with
        ' the contact.
        Assert.Equal(1L, GUI.ClientContactEntry._ContractId)
        CType(reopened, Form).Close()
        contractWindow.Close()
    End Sub

    <Fact>
    Public Sub ScheduledComplianceCheckIsSavedOnItsDayAtTheContactsTimes()
        Dim entry As Object = GUI.FormRegistry.Get("ClientContactEntry")
        Dim frm = CType(entry, Form)
        frm.Show()
        entry.LoadNew(1)
        Dim info = _Find(Of GUI.ClientContactEntry_ContactInfo)(frm, "tabContactInfo_Contents")
        info.txtShortDescription.Text = "Visit with a check to follow"
        ' The contact runs 14:30 to 15:00 on one day. The compliance check is set for another day
        ' at 08:15.
        info.dtStart.Value = New Date(2026, 5, 4, 14, 30, 0)
        info.dtEnd.Value = New Date(2026, 5, 4, 15, 0, 0)
        info.chkComplianceScheduled.Checked = True
        info.dtComplianceCheck.Value = New Date(2026, 6, 9, 8, 15, 0)
        _Find(Of Button)(frm, "btnSave").PerformClick()
        frm.Close()

        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' The scheduled check is saved as its own contact row, with short description
            ' SCHEDULED, under contract 1. MAX(ID) picks the newest such row, the one this test
            ' just made.
            Dim cmd As New System.Data.SqlClient.SqlCommand("SELECT MAX(ID) FROM CustomerContact WHERE ShortDescription='SCHEDULED' AND ContractID=1", cn)
            Dim check As New Logic.CustomerContact(CInt(cmd.ExecuteScalar()))
            ' Expected values: the check's day combined with the contact's start and end times, so
            ' 08:15 is dropped and 14:30 to 15:00 is kept. The contact type is expected to be 7.
            Assert.Equal(New Date(2026, 6, 9, 14, 30, 0), check.startTime)
            Assert.Equal(New Date(2026, 6, 9, 15, 0, 0), check.endTime)
            Assert.Equal(7, check.contactTypeID)
        End Using
    End Sub

    'The task page's Driver category lists each driver of the contract, one without a suffix too.
    <Fact>
    Public Sub TaskDriverListShowsADriverWithNoSuffix()
        Dim last = "Nosuffix" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim driverId As Long
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' Suffix is stored as NULL, the case the driver list has to handle. SCOPE_IDENTITY is
            ' cast to BIGINT so CLng can convert the scalar directly.
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO Driver (ContractID, FirstName, LastName, MiddleName, Suffix) VALUES (1, 'Nell', @last, 'J', NULL); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", cn)
            cmd.Parameters.AddWithValue("last", last)
            driverId = CLng(cmd.ExecuteScalar())
        End Using
        ' The Finally block deletes the driver even when the assertion fails, so it does not stay
        ' in contract 1's driver list.
        Try
            Dim entry As Object = GUI.FormRegistry.Get("ClientContactEntry")
            Dim frm = CType(entry, Form)
            frm.Show()
            entry.LoadNew(1)
            Dim tasks = _Find(Of GUI.ClientContactEntry_TaskInfo)(frm, "tabTaskInfo_Contents")
            ' Choosing the Driver category fills ddlItem with the contract's drivers. The expected
            ' text is last name, comma, first and middle name, with nothing appended for the
            ' missing suffix.
            tasks.ddlCategory.SelectedItem = "Driver"
            Assert.Contains(last & ", Nell J", tasks.ddlItem.Items.Cast(Of Object).Select(Function(i) i.ToString()))
            frm.Close()
        Finally
            Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand("DELETE FROM Driver WHERE ID=" & driverId, cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub

    'A contact's task without a price override leaves the override blank when chosen; a task added to the list shows its
    'task's name, and one whose task is not listed is added without a name.
    <Fact>
    Public Sub TaskWithoutPriceOverrideLeavesItBlankAndAnAddedTaskShowsItsName()
        Dim contactId As Long
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' Inserts a contact and one task with a NULL price override directly, so the window
            ' loads a task whose override was never set.
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO CustomerContact (ContractID, ShortDescription) VALUES (1, 'Task price'); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", cn)
            contactId = CLng(cmd.ExecuteScalar())
            cmd.CommandText = "INSERT INTO CustomerContactTask (ContactID, TaskID, Qty, Category, ItemDesc, Notes, Price) VALUES (" & contactId & ", 3, 1, '', '', '', NULL)"
            cmd.ExecuteNonQuery()
        End Using
        Try
            Dim entry As Object = GUI.FormRegistry.Get("ClientContactEntry")
            Dim frm = CType(entry, Form)
            frm.Show()
            entry.LoadById(contactId)
            Dim tasks = _Find(Of GUI.ClientContactEntry_TaskInfo)(frm, "tabTaskInfo_Contents")
            ' Making a cell of the first row current selects that task and fills the override box,
            ' where NULL must show as empty text.
            _WaitFor(Function() tasks.gvTasks.Rows.Count > 0)
            tasks.gvTasks.CurrentCell = tasks.gvTasks.Rows(0).Cells("colQty")
            Assert.Equal("", tasks.txtPriceOverride.Text)

            ' Task 2 is expected to show its task's name. Task -1 matches no listed task and is
            ' added with a Nothing name.
            tasks.AddTask(New Logic.CustomerContactTask With {.TaskID = 2})
            tasks.AddTask(New Logic.CustomerContactTask With {.TaskID = -1})
            ' Skip(1) passes over the row loaded from the database, and the IsNewRow filter drops
            ' the grid's blank entry line, leaving the two added rows in order.
            Dim added = tasks.gvTasks.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Skip(1).ToList()
            Assert.Equal({"Driver File Review", Nothing}, added.Select(Function(r) r.Cells("colTask").Value))
            tasks.hasChanged = False 'the added tasks are not kept, so closing asks nothing
            frm.Close()
        Finally
            ' The task rows are deleted before the contact row they belong to.
            Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand("DELETE FROM CustomerContactTask WHERE ContactID=" & contactId & "; DELETE FROM CustomerContact WHERE ID=" & contactId, cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub

    'The client web account window's contract tree, for the admin: a contract whose owner contract is not active is
    'listed on its own, and Select All / Select None reach the contracts listed under their owner.
    <Fact>
    Public Sub WebAccountContractTreeListsContractsWithAnInactiveOwnerAndSelectsThoseUnderAnOwner()
        Dim ids As New List(Of Long)
        Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New System.Data.SqlClient.SqlCommand("", cn)
            cmd.Parameters.AddWithValue("o", 0L)
            cmd.Parameters.AddWithValue("s", "")
            ' Makes four contracts, each with its own customer: ids(0) is pending with no owner,
            ' ids(1) is active with no owner, ids(2) is owned by the pending ids(0), and ids(3) is
            ' owned by the active ids(1).
            For Each status In {"Pending", "Active", "Active", "Active"}
                ' NULLIF turns the 0 placeholder into a NULL owner. The first SCOPE_IDENTITY links
                ' the contract to the customer just inserted, and the last one returns the
                ' contract's id, so ids holds contract ids.
                cmd.CommandText = "INSERT INTO Customer (Name, OwnerContractId) VALUES ('Web Tree Freight', NULLIF(@o, 0)); INSERT INTO ServiceContract (CustomerID, Status) VALUES (SCOPE_IDENTITY(), @s); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)"
                ' Picks the owner by how many ids exist before this insert. With 2 ids the owner
                ' is ids(0), with 3 ids it is ids(1), and otherwise it is 0, meaning no owner.
                cmd.Parameters("o").Value = If(ids.Count = 2, ids(0), If(ids.Count = 3, ids(1), 0L))
                cmd.Parameters("s").Value = status
                ids.Add(CLng(cmd.ExecuteScalar()))
            Next
        End Using
        Try
            Using frm As New GUI.ClientWebAccountEntry()
                frm.Show()
                ' Flattens the tree to its top-level nodes plus their direct children. node finds
                ' a contract by the " - id" that ends its text, and Single fails if no node or
                ' several nodes match.
                Dim nodes = frm.lstContracts.Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode)))
                Dim node = Function(id As Long) nodes.Single(Function(n) n.Text.EndsWith(" - " & id))
                ' ids(2) must be at the top level because its owner, ids(0), is not active. ids(3)
                ' must sit under its active owner, ids(1).
                Assert.Null(node(ids(2)).Parent)
                Assert.Same(node(ids(1)), node(ids(3)).Parent)
                ' The contracts tab is selected before the buttons are clicked. Select All must
                ' then check the child node, and Select None must clear it.
                frm.tabs.SelectedTab = frm.TabPage3
                frm.btnSelectAll.PerformClick()
                Assert.True(node(ids(3)).Checked)
                frm.btnSelectNone.PerformClick()
                Assert.False(node(ids(3)).Checked)
            End Using
        Finally
            ' Customers are found through their contracts, so the Customer delete must run in the
            ' batch before the ServiceContract rows it reads are deleted.
            Using cn As New System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand("DELETE FROM Customer WHERE ID IN (SELECT CustomerID FROM ServiceContract WHERE ID IN (" & String.Join(",", ids) & ")); DELETE FROM ServiceContract WHERE ID IN (" & String.Join(",", ids) & ")", cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub
End Class
