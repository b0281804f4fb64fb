' Opens screens through the MDI's menu items as a signed-in user and checks what each job leaves
' behind: report text, database rows, list entries, menu states or windows that close themselves.
' Rows a test needs are inserted with plain SQL through Scalar and deleted in a Finally block.
' Names carry a random suffix so they cannot meet rows from other runs. FromMenu shows the MDI,
' clicks an item and returns the one open form of the expected type. LastReport turns the newest
' report queue window's result into text. The constructor sets the report setup the report screens
' print with, so every test starts with it in place.
Imports System.Data.SqlClient
Imports Xunit

'Jobs the MDI's menus start, as the signed-in admin: reports through the report queue, a safety score found by the search,
'vendor entry, CC fee contacts, a new staff user.
Public Class MenuJobTests

    ''' <summary>
    ''' This runs before each test: it signs in as admin only when no user is current, registers the
    ''' forms, and sets GUI.JR.CAMSReportingSetup from the connection string and short fixed company
    ''' texts.
    ''' </summary>
    Public Sub New()
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
        GUI.JR.CAMSReportingSetup = New ReportingClass.SetupClass(Logic.Database.ConnectionString, "Co", "Addr", "City", "") 'as the MDI at sign-in
    End Sub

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

    ''' <summary>
    ''' Shows the MDI taken from the registry and clicks the item the lambda picks from it; Single
    ''' throws if the click left no open form of type T, or more than one.
    ''' </summary>
    Private Shared Function FromMenu(Of T As Form)(item As Func(Of GUI.MDI, ToolStripMenuItem)) As T
        Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
        mdi.Show()
        item(mdi).PerformClick()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    'The text of the report the newest report window shows; the window is closed.
    Private Shared Function LastReport() As String
        ' Last picks the most recently opened ReportProcessQueue, and Using disposes it once its
        ' result is read. Code page 1252 maps each byte to one character, so a PDF's opening bytes
        ' read as '%PDF' and the report text can be searched with Contains.
        Using queue = Application.OpenForms.OfType(Of ReportingClass.ReportProcessQueue).Last()
            Return Text.Encoding.GetEncoding(1252).GetString(ReportingClass.Reporting.StreamToByteArray(queue.ReportResult))
        End Using
    End Function

    <Fact>
    Public Sub DocumentLogReportTakesTheWholeEndDay()
        ' MIN(ID) picks the lowest contract that has a customer; the screen's dropdown must hold
        ' it, or Single throws.
        Dim contractId = CInt(Scalar("SELECT MIN(ID) FROM ServiceContract WHERE CustomerID IS NOT NULL"))
        Dim doc = "Log " & Guid.NewGuid().ToString("N").Substring(0, 8) & ".pdf"
        ' The document is stamped with the current time of day, so it appears only if the report's
        ' end date of today covers the whole day rather than stopping at its start.
        Dim id = Scalar("INSERT INTO DocumentsNew (ContractID, DocName, EnteredBy, EnteredDate) VALUES (@p0, @p1, 'admin', GETDATE()); SELECT SCOPE_IDENTITY()", contractId, doc)
        Try
            ' Using closes the screen after Print; the report window it opened stays open for
            ' LastReport.
            Using frm = FromMenu(Of GUI.DocumentLogReportScreen)(Function(m) m.optDocMgrLogReport)
                frm.ddlServiceContract.SelectedItem = frm.ddlServiceContract.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = contractId)
                frm.btnPrint.PerformClick() 'the dates as the screen opens: today to today
            End Using
            Assert.Contains(doc, LastReport())
        Finally
            ' The document row is removed whether the assertion passed or not.
            Scalar("DELETE FROM DocumentsNew WHERE ID=@p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub LiveMvrListingNamesEachDriver()
        Dim contractId = CInt(Scalar("SELECT MIN(ID) FROM ServiceContract WHERE Status='Active' AND CustomerID IS NOT NULL"))
        Dim last = "Mvr" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The driver is put on an active contract with LiveMVR 1 and Terminated 0, and is deleted
        ' in Finally.
        Dim id = Scalar("INSERT INTO Driver (ContractID, FirstName, LastName, LiveMVR, Terminated) VALUES (@p0, 'Liv', @p1, 1, 0); SELECT SCOPE_IDENTITY()", contractId, last)
        Try
            Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
            mdi.Show()
            mdi.optReport_LiveMVR.PerformClick()
            ' The listing must name the driver as 'Last, First', for example 'Mvr1a2b3c, Liv'.
            Assert.Contains(last & ", Liv", LastReport())
        Finally
            Scalar("DELETE FROM Driver WHERE ID=@p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub ClientResidualServicesReportRunsWithTheProgramsReportSetup()
        ' The report runs with the setup the constructor made; the click must return an empty text
        ' through Closing, and the result must start with %PDF.
        Using frm = FromMenu(Of GUI.ClientResidualServicesReportScreen)(Function(m) m.ClientResidualServicesReportToolStripMenuItem)
            Assert.Equal("", CompanySettingsTests.Closing(Sub() frm.btnPrint.PerformClick()))
        End Using
        Assert.StartsWith("%PDF", LastReport())
    End Sub

    <Fact>
    Public Sub ClientValuationReportRunsWithTheProgramsReportSetup()
        Using frm = FromMenu(Of GUI.ClientValuationReportScreen)(Function(m) m.optReports_ClientValuation)
            Assert.Equal("", CompanySettingsTests.Closing(Sub() frm.btnPrint.PerformClick()))
        End Using
        Assert.StartsWith("%PDF", LastReport())
    End Sub

    <Fact>
    Public Sub SearchNavigatorOpensASafetyScoreRow()
        Dim notes = "Score " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A new active contract under the lowest customer id holds the score, and the random notes
        ' text makes the search find only this score.
        Dim contractId = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES ((SELECT MIN(ID) FROM Customer), 'Active'); SELECT SCOPE_IDENTITY()"))
        Dim id = CInt(Scalar("INSERT INTO SafetyScore (ContractID, ScoreDate, Notes) VALUES (@p0, GETDATE(), @p1); SELECT SCOPE_IDENTITY()", contractId, notes))
        Try
            Using nav = FromMenu(Of GUI.SearchNavigator)(Function(m) m.optServiceContracts_Navigator)
                nav.chkSafetyScores.Checked = True
                nav.txtQuery.Text = notes
                nav.btnSearch.PerformClick()
                ' The loop polls for up to 20 seconds for the search to put rows in the grid.
                Dim until = Now.AddSeconds(20)
                While nav.gvResults.Rows.Count = 0 AndAlso Now < until
                    Application.DoEvents()
                End While
                'a double click on the row
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(nav.gvResults, {New DataGridViewCellEventArgs(0, 0)})
            End Using
            ' The double click must leave exactly one SafetyScoreEntry open, and it must show the
            ' inserted score's id.
            Using entry = Application.OpenForms.OfType(Of GUI.SafetyScoreEntry).Single()
                Assert.Equal(CStr(id), entry.txtScoreID.Text)
            End Using
            ' The score window opens over the contract entry window, which is fetched from the
            ' registry and closed.
            CType(GUI.FormRegistry.Get("ServiceContractEntry_OBDAVIO"), Form).Close()
        Finally
            ' The score is deleted before the contract it belongs to.
            Scalar("DELETE FROM SafetyScore WHERE ID=@p0; DELETE FROM ServiceContract WHERE ID=@p1", id, contractId)
        End Try
    End Sub

    <Fact>
    Public Sub VendorEntryClearsWhatTheChosenVendorLacksAndSavesEmptyBoxesReadably()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Vendor A has an obviVioId, a state and a contact state, so selecting it first fills the
        ' boxes that Vendor B then has to clear.
        Dim first = Scalar("INSERT INTO Vendor (Name, obviVioId, State, ContactState) VALUES (@p0, @p1, 'TX', 'CO'); SELECT SCOPE_IDENTITY()", "Vendor A " & tag, "OV" & tag)
        Dim second = Scalar("INSERT INTO Vendor (Name, State) VALUES (@p0, ''); SELECT SCOPE_IDENTITY()", "Vendor B " & tag) 'no state as Save stores it, no contact state
        Try
            Using frm = FromMenu(Of GUI.VendorEntry)(Function(m) m.optVendorNetwork_VendorEntry)
                ' Selecting A and then B checks that the boxes A filled are emptied, not carried
                ' over, when B lacks those values.
                frm.ddlVendor.SelectedItem = frm.ddlVendor.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = CInt(first))
                frm.ddlVendor.SelectedItem = frm.ddlVendor.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = CInt(second))
                ' An empty name is saved as well.
                frm.txtName.Text = ""
                Assert.Equal("", CompanySettingsTests.Closing(Sub() frm.btnSaveCustomer.PerformClick())) 'the vendor list reads it back
            End Using
            ' B's Name and obviVioId must be empty strings, and State + '|' + ContactState must
            ' give '|'; a NULL in either state would make the whole expression NULL under SQL
            ' Server's default concatenation.
            Assert.Equal(New Object() {"", "", "|"}, {Scalar("SELECT Name FROM Vendor WHERE ID=@p0", second), Scalar("SELECT obviVioId FROM Vendor WHERE ID=@p0", second), Scalar("SELECT State + '|' + ContactState FROM Vendor WHERE ID=@p0", second)})
        Finally
            Scalar("DELETE FROM Vendor WHERE ID=@p0 OR ID=@p1", first, second)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerCCFeesGenerateEachContactOnItsRowsContract()
        ' This contract is new and is deleted in Finally along with any contacts and tasks made on
        ' it.
        Dim contractId = CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status) VALUES ((SELECT MIN(ID) FROM Customer), 'Active'); SELECT SCOPE_IDENTITY()"))
        Try
            Using frm = FromMenu(Of GUI.ProcessCustomerCCFees)(Function(m) m.optFinancial_ProcessCustomerCCFees)
                frm.dgResults.ColumnCount = 7 'a row as Process leaves one whose customer's contract it found
                ' Cells in order: the tick, 2, the customer name, the contract id as a Long, a
                ' date text, an amount of -6.0 and the status text.
                frm.dgResults.Rows.Add(True, 2, "Fee Customer", CLng(contractId), "03/10/2026", -6.0, "Fee Calculated")
                frm.ddlType.SelectedIndex = 1
                ' Closing is given DialogResult.Yes for the prompt the Generate click raises, and
                ' must return 'Confirm Generation;'.
                Assert.Equal("Confirm Generation;", CompanySettingsTests.Closing(Sub() frm.btnGenerate.PerformClick(), DialogResult.Yes))
            End Using
            ' Exactly one contact with Source 'Process CC Fees' must exist on the row's contract.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM CustomerContact WHERE ContractID=@p0 AND Source='Process CC Fees'", contractId)))
        Finally
            ' Tasks go before their contacts, and contacts go before the contract.
            Scalar("DELETE FROM CustomerContactTask WHERE ContactID IN (SELECT ID FROM CustomerContact WHERE ContractID=@p0); DELETE FROM CustomerContact WHERE ContractID=@p0; DELETE FROM ServiceContract WHERE ID=@p0", contractId)
        End Try
    End Sub

    <Fact>
    Public Sub UserMadeAsAnOBDAVIOEmployeeIsListedInGoogleAPISetup()
        Dim name = "staff" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Try
            Using frm = FromMenu(Of GUI.UserEntry_OBDAVIO)(Function(m) m.optAdministrative_UserEntry)
                ' Controls.Find with searchAllChildren True reaches boxes nested inside panels or
                ' tabs; (0) takes the first match.
                frm.Controls.Find("txtUserName", True)(0).Text = name
                frm.Controls.Find("txtLastName", True)(0).Text = name
                ' '1' marks the user as an OBDAVIO employee, which the test name ties to being
                ' listed in the Google API setup screen.
                frm.Controls.Find("txtOBDAVIOEmployee", True)(0).Text = "1"
                Assert.Equal("", CompanySettingsTests.Closing(Sub() frm.btnSave.PerformClick()))
            End Using
            Using setup = FromMenu(Of GUI.GoogleAPIConnectionSetup)(Function(m) m.GoogleAPISetupToolStripMenuItem1)
                ' Users are matched by text that starts with the new user name.
                Assert.Contains(setup.ddlUser.Items.Cast(Of Object), Function(i) i.ToString().StartsWith(name))
            End Using
        Finally
            Scalar("DELETE FROM Employee WHERE UserName=@p0", name)
        End Try
    End Sub

    'A user without a screen's permission who opens it as its menu item does gets no window and no error.
    <Fact>
    Public Sub ScreensCloseForAUserWithoutTheirPermission()
        Dim name = "noperm" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The new employee gets no UserPermission rows, and the password is stored as
        ' Logic.User.PasswordHash gives it, so Login with 'pw' succeeds.
        Scalar("INSERT INTO Employee (UserName, FirstName, LastName, Password, Inactive) VALUES (@p0, 'No', 'Rights', @p1, 0)", name, Logic.User.PasswordHash("pw"))
        CType(GUI.FormRegistry.Get("MDI"), Form).Show()
        Try
            Assert.True(Logic.User.Login(name, "pw"))
            ' Each screen is fetched by its registry name and shown as its menu item does; one
            ' DoEvents lets it close itself, and IsDisposed must then be true, with the screen
            ' name as the failure message.
            For Each screen In {"AutomationServerSettings", "ClientContactTaskTypeEntry", "ClientWebMessagesEntry", "ContractEndReasonEntry", "DriverWebAccountEdit", "DrugAndAlcoholTestTypeEntry", "ClientContactEntry",
                                  "ClientWebAccountEntry", "ClientContactTypeEntry", "CommodityHauledEntry", "ProspectActionEntry", "ClientEntry_OBDAVIO", "DriverEntry",
                                  "HOSMassUpdate", "SafetyScoreEntry", "SearchNavigator", "ServiceItemEntry", "WebAppEntry"}
                Dim frm = CType(GUI.FormRegistry.Get(screen), Form)
                GUI.FormExtensions.ShowNormal(frm)
                Application.DoEvents()
                Assert.True(frm.IsDisposed, screen)
            Next
        Finally
            ' Admin is signed back in before the employee is deleted, so the tests that follow run
            ' as admin.
            Assert.True(Logic.User.Login("admin", "admin"))
            Scalar("DELETE FROM Employee WHERE UserName=@p0", name)
        End Try
    End Sub

    'The client carrier type item opens the entry of the carrier types (a sales lead's carrier type), not of the client types.
    <Fact>
    Public Sub ClientCarrierTypeItemOpensTheCarrierTypes()
        Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
        mdi.Show()
        ' The click must open a LookupEntry; Last takes the newest one, and its list must include
        ' 'Private Fleet'.
        mdi.optAdministrative_ClientCarrierTypeEntry.PerformClick()
        Using frm = Application.OpenForms.OfType(Of GUI.LookupEntry).Last()
            Assert.Contains("Private Fleet", frm.ddlSelect.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        End Using
    End Sub

    'A user who holds the Employee Permission Detail report's permission alone gets that report's menu item, and not the
    'Employee Activity one.
    <Fact>
    Public Sub EmployeeActivityReportItemFollowsItsOwnPermission()
        Dim name = "detperm" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim userId = Scalar("INSERT INTO Employee (UserName, FirstName, LastName, Password, Inactive) VALUES (@p0, 'Detail', 'Only', @p1, 0); SELECT SCOPE_IDENTITY()", name, Logic.User.PasswordHash("pw"))
        ' INSERT … SELECT grants the one permission found by its name; if no name matches, no row
        ' is added and the Enabled check below fails.
        Scalar("INSERT INTO UserPermission (UserID, PermissionID) SELECT @p0, ID FROM Permission WHERE Name='Report - Employee Permission Detail'", userId)
        Dim mdi = CType(GUI.FormRegistry.Get("MDI"), GUI.MDI)
        mdi.Show()
        Try
            Assert.True(Logic.User.Login(name, "pw"))
            ' The menu is refreshed from the new user's permission function, since the login alone
            ' does not change the items' Enabled state here.
            mdi.UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc())
            Assert.False(mdi.optReports_EmployeeReports_EmployeeActivityReport.Enabled)
            Assert.True(mdi.optReports_EmployeeReports_PermissionsDetail.Enabled)
        Finally
            Assert.True(Logic.User.Login("admin", "admin"))
            ' The menu is put back to admin's permissions for the tests that follow.
            mdi.UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc())
            ' The user's permissions are deleted before the employee row.
            Scalar("DELETE FROM UserPermission WHERE UserID=@p0; DELETE FROM Employee WHERE ID=@p0", userId)
        End Try
    End Sub
End Class
