' Drives the billing, sales, FMCSA import, card-fee and clearinghouse screens end to end. Each
' test seeds its own rows through Scalar, tagged with a short GUID slice so names and report
' numbers stay unique. It then opens the screen from the MDI menu with FromMenu, clicks buttons
' inside Answering, and checks the grid or the database. Each Finally deletes child rows before
' the parents they point at, and MakeContract and DropContract pair up for the contract-based
' tests. The automatic FMCSA tests put a shell script named PowerShell.exe first on PATH and
' restore PATH afterwards.
Imports Xunit

'The billing, sales, FMCSA and import screens of the Financial/Safety menus, as the signed-in admin uses them.
Partial Public Class ScreenTests

    'A customer with one active monthly contract, for the screens that find a contract by its customer.
    Private Shared Function MakeContract(name As String) As Integer
        ' SCOPE_IDENTITY returns the new customer's ID in the same batch, and it is passed
        ' straight on as @p0 of the contract insert.
        Dim customerId = Scalar("INSERT INTO Customer (Name, InActive) VALUES (@p0, 0); SELECT SCOPE_IDENTITY()", name)
        ' The contract is Active, dated 2025-01-01, with BillAmount 250, and the billing test
        ' expects an invoice total of exactly this 250. CInt turns the identity value Scalar
        ' returns into the ID that callers compare with grid cells.
        Return CInt(Scalar("INSERT INTO ServiceContract (CustomerID, Status, ContractDate, BillPeriodID, BillAmount) VALUES (@p0, 'Active', @p1, 1, 250); SELECT SCOPE_IDENTITY()", customerId, New Date(2025, 1, 1)))
    End Function

    ''' <summary>
    ''' Deletes in dependency order: invoice items before their invoices, then tmpBilling rows, then
    ''' the customer. The customer's ID is read from the contract row, so that statement must run
    ''' before the contract itself is deleted.
    ''' </summary>
    Private Shared Sub DropContract(contractId As Integer)
        Scalar("DELETE FROM InvoiceItems WHERE InvoiceID IN (SELECT ID FROM Invoice WHERE ContractID=@p0); DELETE FROM Invoice WHERE ContractID=@p0; DELETE FROM tmpBilling WHERE ContractID=@p0;
                DELETE FROM Customer WHERE ID=(SELECT CustomerID FROM ServiceContract WHERE ID=@p0); DELETE FROM ServiceContract WHERE ID=@p0", contractId)
    End Sub

    'The screen the MDI's menu item opens, as the signed-in admin.
    Private Shared Function FromMenu(Of T As Form)(item As Func(Of GUI.MDI, ToolStripMenuItem)) As T
        ' The default MDI instance from My.Forms is shown first, so the menu click has a visible
        ' parent to open the child screen in.
        Dim mdi = GUI.My.MyProject.Forms.MDI
        mdi.Show()
        item(mdi).PerformClick()
        ' Single throws unless exactly one form of type T is open, so each test must dispose its
        ' screen (the Using blocks do) before another test opens the same type.
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    <Fact>
    Public Sub BillingNavigatorListsAContractsMonthAndInvoicesIt()
        ' A six-character GUID slice keeps the customer name unique across runs.
        Dim contractId = MakeContract("Billing Test " & Guid.NewGuid().ToString("N").Substring(0, 6))
        Try
            Using frm = FromMenu(Of GUI.BillingNavigator)(Function(m) m.optFinancial_BillingNavigator)
                ' The range covers March 2026, which is why the row's description below carries
                ' "(March 2026)".
                frm.dtStart.Value = New Date(2026, 3, 1)
                frm.dtEnd.Value = New Date(2026, 3, 31)
                'the navigator fills its grid from background tasks: wait until they are done
                Dim pool = CType(GetType(GUI.BillingNavigator).GetField("_threadPool", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), Logic.ThreadPool)
                ' Spins DoEvents instead of sleeping, so work the background tasks post back to
                ' the form runs on this thread while the test waits.
                Dim finish = Sub()
                                 While pool.IsBusy()
                                     Application.DoEvents()
                                 End While
                             End Sub
                ' Refresh and the wait run together inside Answering, and the test expects
                ' Answering to return Nothing here.
                Assert.Null(Answering(Sub()
                                          frm.btnRefresh.PerformClick()
                                          finish()
                                      End Sub))
                ' Column 5 holds the contract ID; Assert.Single also fails if the contract shows
                ' twice for the month.
                Dim row = Assert.Single(frm.gvBilling.Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells(5).Value) = contractId))
                Assert.Equal("(March 2026) Monthly Compliance Management", row.Cells(6).Value)
                ' Ticking column 0 chooses this row for Create Invoices.
                row.Cells(0).Value = True
                Assert.Null(Answering(Sub()
                                          frm.btnCreateInvoices.PerformClick()
                                          finish()
                                      End Sub))
            End Using
            ' Checked after the form is disposed: the invoice total must equal the contract's
            ' BillAmount of 250.
            Assert.Equal(250.0, CDbl(Scalar("SELECT Total FROM Invoice WHERE ContractID=@p0", contractId)))
        Finally
            ' Runs even when an assertion fails, removing the invoices the screen created along
            ' with the contract.
            DropContract(contractId)
        End Try
    End Sub

    <Fact>
    Public Sub SalesNavigatorListsAProspectAndOpensIt()
        Dim name = "Sales Test " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The prospect is inserted as Active so the status filter chosen below includes it.
        Dim prospectId = CInt(Scalar("INSERT INTO Prospect (Name, Status, City, State) VALUES (@p0, 'Active', 'Baton Rouge', 'LA'); SELECT SCOPE_IDENTITY()", name))
        Try
            Using frm = FromMenu(Of GUI.SalesNavigator)(Function(m) m.optSalesNavigator)
                frm.ddlStatus.SelectedItem = "Active"
                Assert.Null(Answering(Sub() frm.btnSearch.PerformClick()))
                ' Column 0 is the prospect ID and column 1 its name.
                Dim row = Assert.Single(frm.gvSales.Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells(0).Value) = prospectId))
                Assert.Equal(name, row.Cells(1).Value)
                ' OnCellDoubleClick is protected on DataGridView, so it is invoked through
                ' reflection with column 1 and the found row's index, as a user double-click would
                ' raise it.
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.gvSales, {New DataGridViewCellEventArgs(1, row.Index)})
                ' The entry window is opened outside the Using block, so it is closed explicitly
                ' to leave no second ProspectEntry open for later tests.
                Dim entry = Application.OpenForms.OfType(Of GUI.ProspectEntry).Single()
                Assert.Equal(name, entry.txtName.Text)
                entry.Close()
            End Using
        Finally
            Scalar("DELETE FROM Prospect WHERE ID=@p0", prospectId)
        End Try
    End Sub

    'The Sold By column names the employee who sold the prospect, not the one it is assigned to.
    <Fact>
    Public Sub SalesNavigatorShowsTheSellerInSoldBy()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Two distinct employees, so the assigned and sold-by columns can only both match if each
        ' reads its own foreign key.
        Dim assignedId = Scalar("INSERT INTO Employee (UserName, FirstName, LastName, Inactive) VALUES (@p0, 'Ada', 'Assigned', 0); SELECT SCOPE_IDENTITY()", "asg" & tag)
        Dim sellerId = Scalar("INSERT INTO Employee (UserName, FirstName, LastName, Inactive) VALUES (@p0, 'Sam', 'Seller', 0); SELECT SCOPE_IDENTITY()", "sld" & tag)
        Dim prospectId = CInt(Scalar("INSERT INTO Prospect (Name, Status, AssignedToID, SoldByID) VALUES (@p0, 'Active', @p1, @p2); SELECT SCOPE_IDENTITY()", "Sold Test " & tag, assignedId, sellerId))
        Try
            Using frm = FromMenu(Of GUI.SalesNavigator)(Function(m) m.optSalesNavigator)
                frm.ddlStatus.SelectedItem = "Active"
                Assert.Null(Answering(Sub() frm.btnSearch.PerformClick()))
                Dim row = Assert.Single(frm.gvSales.Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells(0).Value) = prospectId))
                ' Columns are looked up through their designer fields rather than fixed indexes;
                ' names show as "Last, First".
                Assert.Equal("Assigned, Ada", row.Cells(frm.colAssignedTo.Index).Value)
                Assert.Equal("Seller, Sam", row.Cells(frm.colSoldBy.Index).Value)
            End Using
        Finally
            ' The prospect is deleted before the employees it references.
            Scalar("DELETE FROM Prospect WHERE ID=@p0; DELETE FROM Employee WHERE ID IN (@p1, @p2)", prospectId, assignedId, sellerId)
        End Try
    End Sub

    'The LiveMVR navigator bills each contract's enrolled drivers on one contact, a line a driver.
    <Fact>
    Public Sub LiveMVRNavigatorBillsAContractsEnrolledDriversOnOneContact()
        Dim contractId = MakeContract("LiveMVR Test " & Guid.NewGuid().ToString("N").Substring(0, 6))
        ' Maps service item 30 onto the contract and adds two LiveMVR drivers licensed in LA and
        ' TX.
        Scalar("INSERT INTO ContractServiceMap (ServiceContractID, ServiceItemID, Checked) VALUES (@p0, 30, 1);
                INSERT INTO Driver (ContractID, FirstName, LastName, DLNumber, DLState, LiveMVR) VALUES (@p0, 'Ann', 'Able', 'A1', 'LA', 1), (@p0, 'Bo', 'Baker', 'B2', 'TX', 1)", contractId)
        Try
            Using frm = FromMenu(Of GUI.BillingNavigator_LiveMVR)(Function(m) m.optFinancial_BillingNavigatorLiveMVR)
                ' Controls.Find searches nested containers; taking element 0 assumes the name
                ' exists and throws otherwise.
                Dim find = Function(name As String) frm.Controls.Find(name, True)(0)
                Assert.Null(Answering(Sub() CType(find("btnRefresh"), Button).PerformClick()))
                Dim grid = CType(find("dgItems"), DataGridView)
                ' Both of the contract's drivers must appear and start ticked in column 0, with
                ' column 1 holding the contract ID.
                Assert.Equal(2, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) CInt(r.Cells(1).Value) = contractId AndAlso CBool(r.Cells(0).Value)))
                ' Every other contract's row is unticked so Create Contacts works only on this
                ' contract's drivers.
                grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells(1).Value) <> contractId).ToList().ForEach(Sub(r) r.Cells(0).Value = False)
                CType(find("dtInvoice"), DateTimePicker).Value = New Date(2026, 3, 31)
                Assert.Null(Answering(Sub() CType(find("btnCreateContacts"), Button).PerformClick()))
            End Using
            ' MIN and MAX of the task states, joined with a space, give "LA TX" only if both
            ' drivers got a task on the billing contact; TaskID 51 selects those tasks.
            Assert.Equal("LA TX", Scalar("SELECT MIN(t.MVRState) + ' ' + MAX(t.MVRState) FROM CustomerContactTask t JOIN CustomerContact c ON t.ContactID=c.ID WHERE c.ContractID=@p0 AND c.Source='LiveMVR Billing' AND t.TaskID=51", contractId))
            ' Exactly one contact for the contract: the drivers share it rather than getting one
            ' each.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM CustomerContact WHERE ContractID=@p0", contractId)))
        Finally
            ' Tasks go before their contacts, and the drivers and the service map go before
            ' DropContract removes the contract.
            Scalar("DELETE FROM CustomerContactTask WHERE ContactID IN (SELECT ID FROM CustomerContact WHERE ContractID=@p0); DELETE FROM CustomerContact WHERE ContractID=@p0;
                    DELETE FROM Driver WHERE ContractID=@p0; DELETE FROM ContractServiceMap WHERE ServiceContractID=@p0", contractId)
            DropContract(contractId)
        End Try
    End Sub

    'A driver whose Terminated flag is empty is listed as not terminated.
    <Fact>
    Public Sub LiveMVRNavigatorListsADriverWithNoTerminatedFlag()
        Dim contractId = MakeContract("LiveMVR Test " & Guid.NewGuid().ToString("N").Substring(0, 6))
        ' Same setup as the billing test, but with one driver whose Terminated is explicitly NULL.
        Scalar("INSERT INTO ContractServiceMap (ServiceContractID, ServiceItemID, Checked) VALUES (@p0, 30, 1);
                INSERT INTO Driver (ContractID, FirstName, LastName, DLNumber, DLState, LiveMVR, Terminated) VALUES (@p0, 'Cy', 'Cole', 'C3', 'LA', 1, NULL)", contractId)
        Try
            Using frm = FromMenu(Of GUI.BillingNavigator_LiveMVR)(Function(m) m.optFinancial_BillingNavigatorLiveMVR)
                Assert.Null(Answering(Sub() CType(frm.Controls.Find("btnRefresh", True)(0), Button).PerformClick()))
                Dim row = Assert.Single(CType(frm.Controls.Find("dgItems", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells(1).Value) = contractId))
                ' Column 9 must hold an empty string for the NULL flag.
                Assert.Equal("", row.Cells(9).Value)
            End Using
        Finally
            Scalar("DELETE FROM Driver WHERE ContractID=@p0; DELETE FROM ContractServiceMap WHERE ServiceContractID=@p0", contractId)
            DropContract(contractId)
        End Try
    End Sub

    <Fact>
    Public Sub FMCSAProcessorSavesTheCarrierProfilesScoresInspectionsAndCrashes()
        ' The report number ties the inspection and the crash together and lets cleanup find every
        ' row this test wrote.
        Dim report = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A random inspection ID of at least 100000000, so repeated runs are unlikely to reuse
        ' one.
        Dim inspId = CStr(CLng(Rnd() * 900000000) + 100000000)
        ' Builds the six unit slots the XML carries; only slot 1 is filled, as unit T12 with
        ' company number 12, and the rest are empty tags.
        Dim units = String.Concat(Enumerable.Range(1, 6).Select(Function(n) $"<UNIT_NUMBER{n}>{If(n = 1, "T12", "")}</UNIT_NUMBER{n}><UNIT_TYPE{n}>{If(n = 1, "TRUCK TRACTOR", "")}</UNIT_TYPE{n}><VEH_ST_LICENSE{n}></VEH_ST_LICENSE{n}><UNIT_VIN{n}></UNIT_VIN{n}><COMPANY_NUMBER{n}>{If(n = 1, "12", "")}</COMPANY_NUMBER{n}>"))
        ' Carries one BASICS run dated 27-FEB-26 with two percentiles, one inspection with a
        ' single 393.9 violation on unit 1, and one crash, both under the same report number.
        Dim xml = $"<RPT_REG_CARRIER_PROFILE_XML>
  <G_RPT_REG_CP_INSP_VIOL_SUM><CS_DRIVER_OOS_PRC_TOTAL>5.1</CS_DRIVER_OOS_PRC_TOTAL><CS_VEHICLE_OOS_PRC_TOTAL>20.4</CS_VEHICLE_OOS_PRC_TOTAL><CS_HM_OOS_PRC_TOTAL>0</CS_HM_OOS_PRC_TOTAL></G_RPT_REG_CP_INSP_VIOL_SUM>
  <LIST_G_RPT_REG_CP_BASICS><G_RPT_REG_CP_BASICS><LIST_G_BASICS_RUNDATE><G_BASICS_RUNDATE><BASICS_RUNDATE>27-FEB-26</BASICS_RUNDATE><LIST_G_BASICS_CODE>
    <G_BASICS_CODE><BASICS_CODE>UNSAFE_DRIVING</BASICS_CODE><BASICS_PERCENTILE>41</BASICS_PERCENTILE></G_BASICS_CODE>
    <G_BASICS_CODE><BASICS_CODE>VEHICLE_MAINT</BASICS_CODE><BASICS_PERCENTILE>77</BASICS_PERCENTILE></G_BASICS_CODE>
  </LIST_G_BASICS_CODE></G_BASICS_RUNDATE></LIST_G_BASICS_RUNDATE></G_RPT_REG_CP_BASICS></LIST_G_RPT_REG_CP_BASICS>
  <G_RPT_REG_CP_INSP><G_RPT_REG_CP_INSP_ID><INSP_DATE>2026-03-10</INSP_DATE><INSPECTION_ID>{inspId}</INSPECTION_ID><INSP_LEVEL_CODE>2</INSP_LEVEL_CODE><INSP_TIME>1015</INSP_TIME>
    <REPORT_STATE>LA</REPORT_STATE><REPORT_NUMBER1>{report}</REPORT_NUMBER1><COUNTY_NAME1>EAST BATON ROUGE</COUNTY_NAME1><LOCATION1>I-10 MM 155</LOCATION1><HM>N</HM><TOTAL_VIOL>1</TOTAL_VIOL><TOTAL_OOS>0</TOTAL_OOS>
    <DRIVER_FIRST_NAME1>PAT</DRIVER_FIRST_NAME1><DRIVER_MI1></DRIVER_MI1><DRIVER_LAST_NAME>DRIVER</DRIVER_LAST_NAME><DRIVER_LICENSE></DRIVER_LICENSE><DRIVER_LICENSE_STATE></DRIVER_LICENSE_STATE><DRIVER_DOB></DRIVER_DOB>
    {units}
    <LIST_G_RPT_REG_CP_INSP_VIOL_DETAIL><G_VIOL><VIOL_UNIT>1</VIOL_UNIT><VIOL_CAT>393.9</VIOL_CAT><VIOL_OOS>N</VIOL_OOS><POST_CRASH_FLAG>N</POST_CRASH_FLAG></G_VIOL></LIST_G_RPT_REG_CP_INSP_VIOL_DETAIL>
  </G_RPT_REG_CP_INSP_ID></G_RPT_REG_CP_INSP>
  <G_RPT_REG_CP_CRASH><G_RPT_REG_CP_CRASH_ID><REPORT_DATE>2026-03-12</REPORT_DATE><RPT_REG_CP_CRASH_ID>77</RPT_REG_CP_CRASH_ID><REPORT_TIME>0830</REPORT_TIME><STATE1>LA</STATE1><CITY1>BATON ROUGE</CITY1>
    <COUNTY>EAST BATON ROUGE</COUNTY><LOCATION>US-61</LOCATION><REPORT_NUMBER>{report}</REPORT_NUMBER><INJURIES1>1</INJURIES1><FATALITIES1>0</FATALITIES1><TOW_AWAY>YES</TOW_AWAY>
    <SEQ_OF_EVENTS1>COLLISION</SEQ_OF_EVENTS1><SEQ_OF_EVENTS2></SEQ_OF_EVENTS2><SEQ_OF_EVENTS3></SEQ_OF_EVENTS3><SEQ_OF_EVENTS4></SEQ_OF_EVENTS4><HAZMAT_FLAG>NO</HAZMAT_FLAG>
    <DRIVER_FIRST_NAME>PAT</DRIVER_FIRST_NAME><DRIVER_MI></DRIVER_MI><DRIVER_LAST_NAME>DRIVER</DRIVER_LAST_NAME><DRIVER_LIC_NUMBER></DRIVER_LIC_NUMBER><DRIVER_LIC_STATE></DRIVER_LIC_STATE><DRIVER_BDAY></DRIVER_BDAY>
    <VEH_LIC_NUMBER></VEH_LIC_NUMBER><VEH_LIC_STATE></VEH_LIC_STATE>
  </G_RPT_REG_CP_CRASH_ID></G_RPT_REG_CP_CRASH>
</RPT_REG_CARRIER_PROFILE_XML>"
        ' Written to the temp folder under the report number, so the name is unique; it is deleted
        ' in Finally.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), report & ".xml")
        IO.File.WriteAllText(file, xml)
        Try
            Using frm = FromMenu(Of GUI.FMCSAProcessor)(Function(m) m.optFMCSAImportManual)
                ' Chooses the seeded contract whose list value is 1; every assertion below filters
                ' on ContractID=1.
                frm.cmbContract.SelectedItem = frm.cmbContract.Items.Cast(Of GUI.ListItem).First(Function(i) i.Value = 1)
                frm.dtStartDate.Value = New Date(2026, 1, 1)
                frm.txtISSScore.Text = "60"
                frm.txtFileNameXML.Text = file
                frm.chkDisableEmail.Checked = True
                ' Unlike the other clicks, the result of Answering is not checked here; the
                ' database checks below decide the test.
                Answering(Sub() frm.btnProcessXML.PerformClick())
            End Using
            ' The inspection row is found by contract and report number, and its ID leads to the
            ' violation row.
            Dim inspection = CLng(Scalar("SELECT ID FROM RoadsideInspection WHERE ContractID=1 AND InspectionReportNo=@p0", report))
            Assert.Equal("393.9", Scalar("SELECT Category FROM Violations WHERE RoadsideInspectionID=@p0", inspection))
            ' The crash's city and state are stored joined with a space.
            Assert.Equal("BATON ROUGE LA", Scalar("SELECT CityState FROM Accident WHERE ContractID=1 AND CrashReportNo=@p0", report))
            ' The run date 27-FEB-26 becomes ScoreDate 2026-02-27, and the VEHICLE_MAINT
            ' percentile 77 is expected in Score5, read back as text.
            Assert.Equal("77", Scalar("SELECT Score5 FROM SafetyScore WHERE ContractID=1 AND ScoreDate=@p0", New Date(2026, 2, 27)))
        Finally
            ' Violations are removed through their inspections before the inspection rows; the
            ' score row is found by its date.
            Scalar("DELETE FROM Violations WHERE RoadsideInspectionID IN (SELECT ID FROM RoadsideInspection WHERE InspectionReportNo=@p0); DELETE FROM RoadsideInspection WHERE InspectionReportNo=@p0; DELETE FROM Accident WHERE CrashReportNo=@p0; DELETE FROM SafetyScore WHERE ContractID=1 AND ScoreDate=@p1", report, New Date(2026, 2, 27))
            IO.File.Delete(file)
        End Try
    End Sub

    'The inspections text file names carriers by DOT number: a row goes to the active contract whose customer has that number,
    'a row of a carrier no active contract has is left out.
    <Fact>
    Public Sub FMCSAInspectionsFileTakesOnlyTheRowsOfAContractsDOTNumber()
        Dim report = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Builds a 33-column CSV row. Choose supplies the first eight columns (inspection ID,
        ' quoted report number, an empty column, quoted DOT number, date, level, state, time). It
        ' returns Nothing past its list, which If turns into an empty column.
        Dim line = Function(dot As String, no As String) String.Join(",", Enumerable.Range(0, 33).Select(Function(i) If(Choose(i + 1, "5551234", """" & no & """", "", """" & dot & """", """03/10/2026""", "2", """LA""", """1015"""), "")))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), report & ".txt")
        ' The header names only the first five columns; row A uses DOT 1234567 and row B uses
        ' 7654321.
        IO.File.WriteAllLines(file, {"INSPECTION_ID,REPORT_NUMBER,X,DOT_NUMBER,INSP_DATE", line("1234567", report & "A"), line("7654321", report & "B")})
        Try
            ' Opened and shown directly, not through the MDI menu.
            Using frm As New GUI.FMCSAProcessor()
                frm.Show()
                frm.dtStartDate.Value = New Date(2026, 1, 1)
                frm.txtFileNameInspections.Text = file
                Assert.Null(Answering(Sub() frm.btnProcessInspections.PerformClick()))
            End Using
            ' Row A is expected under contract 1, whose customer must carry DOT 1234567 in the
            ' seeded data.
            Assert.Equal(1L, CLng(Scalar("SELECT ContractID FROM RoadsideInspection WHERE InspectionReportNo=@p0", report & "A")))
            ' No row for B, because its DOT belongs to no active contract, so Scalar returns
            ' Nothing.
            Assert.Null(Scalar("SELECT ID FROM RoadsideInspection WHERE InspectionReportNo=@p0", report & "B"))
        Finally
            ' LIKE with the report prefix removes the A and B rows, whichever were stored.
            Scalar("DELETE FROM RoadsideInspection WHERE InspectionReportNo LIKE @p0", report & "%")
            IO.File.Delete(file)
        End Try
    End Sub

    'The same file with every column quoted, a comma inside a quoted column and a short line between the rows.
    <Fact>
    Public Sub FMCSAInspectionsFileTakesQuotedColumnsWithCommasAndGoesPastAShortLine()
        Dim report = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Like the previous row builder, but every column is quoted, including the inspection ID.
        ' Column 14 holds a unit type that may contain a comma, such as "TRUCK, TRACTOR".
        Dim line = Function(no As String, unitType As String) String.Join(",", Enumerable.Range(0, 33).Select(Function(i) If(Choose(i + 1, """5551234""", """" & no & """", "", """1234567""", """03/10/2026""", "2", """LA""", """1015""", "", "", "", "", "", "", """" & unitType & """"), "")))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), report & ".txt")
        ' Between A and B sits a two-column line for report C; B after it must still be read.
        IO.File.WriteAllLines(file, {"INSPECTION_ID,REPORT_NUMBER,X,DOT_NUMBER,INSP_DATE", line(report & "A", "TRUCK, TRACTOR"), """5551234"",""" & report & "C""", line(report & "B", "TRAILER")})
        Try
            Using frm As New GUI.FMCSAProcessor()
                frm.Show()
                frm.dtStartDate.Value = New Date(2026, 1, 1)
                frm.txtFileNameInspections.Text = file
                Assert.Null(Answering(Sub() frm.btnProcessInspections.PerformClick()))
            End Using
            ' The comma stays inside the value, so the quoted column was not split.
            Assert.Equal("TRUCK, TRACTOR", Scalar("SELECT InspectionVehicleType1 FROM RoadsideInspection WHERE InspectionReportNo=@p0", report & "A"))
            ' B's state is stored, so the short line did not end the import.
            Assert.Equal("LA", Scalar("SELECT InspectionState FROM RoadsideInspection WHERE InspectionReportNo=@p0", report & "B"))
        Finally
            Scalar("DELETE FROM RoadsideInspection WHERE InspectionReportNo LIKE @p0", report & "%")
            IO.File.Delete(file)
        End Try
    End Sub

    'The crashes text file: a crash with a blank VIN after one whose VIN is a contract's vehicle is linked to no vehicle.
    <Fact>
    Public Sub FMCSAAccidentsFileLinksACrashWithNoVINToNoVehicle()
        Dim report = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim vin = "V" & report
        ' A vehicle of contract 1 whose VIN is unique to this run; its ID is what crash A must
        ' link to.
        Dim vehicleId = CLng(Scalar("INSERT INTO Vehicle (ContractID, Unit, VIN) VALUES (1, 'T12', @p0); SELECT SCOPE_IDENTITY()", vin))
        ' Builds a 22-column CSV row. The first five columns come from Choose (quoted report
        ' number, sequence 1, DOT 1234567, date, city and state), column 14 holds the VIN, and all
        ' others are empty.
        Dim line = Function(no As String, vinNo As String) String.Join(",", Enumerable.Range(0, 22).Select(Function(i) If(Choose(i + 1, """" & no & """", """1""", """1234567""", """03/12/2026""", """BATON ROUGE LA"""), If(i = 14, """" & vinNo & """", ""))))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), report & ".txt")
        ' A comes first with the vehicle's VIN, then B with a blank VIN, so B shows whether A's
        ' match carries over.
        IO.File.WriteAllLines(file, {"REPORT_NUMBER,SEQ_NO,DOT_NUMBER,REPORT_DATE", line(report & "A", vin), line(report & "B", "")})
        Try
            Using frm As New GUI.FMCSAProcessor()
                frm.Show()
                frm.dtStartDate.Value = New Date(2026, 1, 1)
                frm.txtFileNameAccidents.Text = file
                Assert.Null(Answering(Sub() frm.btnProcessAccidents.PerformClick()))
            End Using
            Assert.Equal(vehicleId, CLng(Scalar("SELECT VehicleID FROM Accident WHERE CrashReportNo=@p0", report & "A")))
            ' VehicleID 0 for B means no vehicle was linked.
            Assert.Equal(0L, CLng(Scalar("SELECT VehicleID FROM Accident WHERE CrashReportNo=@p0", report & "B")))
        Finally
            Scalar("DELETE FROM Accident WHERE CrashReportNo LIKE @p0; DELETE FROM Vehicle WHERE ID=@p1", report & "%", vehicleId)
            IO.File.Delete(file)
        End Try
    End Sub

    'The automatic FMCSA pass runs its request and download scripts through PowerShell.exe: a new folder, put first on PATH,
    'holds a stand-in that runs the given shell lines and exits without error. Returns the folder.
    Private Shared Function _PowerShellStandIn(lines As String) As String
        ' A new GUID-named folder per call, which the caller deletes with its contents.
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(bin)
        ' Writes a /bin/sh script with the given lines followed by exit 0. Each given line must
        ' end in vbLf, because exit 0 is appended directly after them.
        IO.File.WriteAllText(IO.Path.Combine(bin, "PowerShell.exe"), "#!/bin/sh" & vbLf & lines & "exit 0" & vbLf)
        ' WaitForExit ensures the file is executable before anything runs it.
        Process.Start("chmod", "+x " & IO.Path.Combine(bin, "PowerShell.exe")).WaitForExit()
        ' Prepended with the Unix ':' separator, so a lookup of PowerShell.exe on PATH finds this
        ' script first; callers save PATH beforehand and restore it.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return bin
    End Function

    'A contract that fails in the automatic FMCSA pass (here: it has no FMCSA start date) leaves its error in the pass's log.
    <Fact>
    Public Sub FMCSAAutoProcessLogsTheErrorOfAContractThatFails()
        Dim contractId = MakeContract("FMCSA Auto Test " & Guid.NewGuid().ToString("N").Substring(0, 6))
        ' DOTNumber is set and FMCSAAutoEnabled is on with credentials, but FMCSAStartDate is
        ' NULL, the case the pass is expected to log as an error.
        Scalar("UPDATE Customer SET DOTNumber='7654321' WHERE ID=(SELECT CustomerID FROM ServiceContract WHERE ID=@p0);
                UPDATE ServiceContract SET FMCSAAutoEnabled=1, FMCSAStartDate=NULL, TCSFMCSAUserName='fleet', TCSFMCSAPassword='pw' WHERE ID=@p0", contractId)
        'a stand-in for PowerShell.exe that reports no error
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Given no lines, so every script call just exits 0.
        Dim bin = _PowerShellStandIn("")
        ' The highest log ID before the run; ISNULL gives 0 on an empty log, so the checks below
        ' see only rows this run wrote.
        Dim lastLog = CLng(Scalar("SELECT ISNULL(MAX(ID),0) FROM FMCSALog"))
        Try
            Using frm = FromMenu(Of GUI.FMCSAAutoProcess)(Function(m) m.optFMCSAImport)
                Assert.Null(Answering(Sub() CType(frm.Controls.Find("btnDoProcess", True)(0), Button).PerformClick()))
            End Using
            ' The pass must log its Get XML Data step under this contract's ID.
            Assert.Equal(CStr(contractId), Scalar("SELECT ContractID FROM FMCSALog WHERE ID>@p0 AND Process='Get XML Data'", lastLog))
            ' The error row's Result must mention Date.
            Assert.Contains("Date", CStr(Scalar("SELECT Result FROM FMCSALog WHERE ID>@p0 AND Process='Process Error'", lastLog)))
        Finally
            ' PATH goes back to its saved value before the folder is deleted.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(bin, True)
            DropContract(contractId)
        End Try
    End Sub

    'The automatic pass stores the inspections of the contract's own downloaded file, one with 22 violations too, and none of
    'the file of a carrier whose DOT number only starts with the contract's; a script that writes much error output ends.
    <Fact>
    Public Sub FMCSAAutoProcessStoresTheInspectionsOfTheContractsOwnFile()
        ' A six-digit DOT number (100000 to 999999), so appending a 7 still gives a number that
        ' begins with it.
        Dim dot = CStr(New Random().Next(100000, 999999))
        Dim report = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim contractId = MakeContract("FMCSA Auto Test " & report)
        Scalar("UPDATE Customer SET DOTNumber=@p1 WHERE ID=(SELECT CustomerID FROM ServiceContract WHERE ID=@p0);
                UPDATE ServiceContract SET FMCSAAutoEnabled=1, FMCSAStartDate='2026-01-01', TCSFMCSAUserName='fleet', TCSFMCSAPassword='pw' WHERE ID=@p0", contractId, dot)
        'the stand-in for PowerShell.exe writes 70000 characters of error output for the KillIE script, nothing for the others
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' The case pattern matches any call whose arguments mention KillIE.ps1 and writes 70000
        ' 'x' characters to standard error; other calls fall through to exit 0.
        Dim bin = _PowerShellStandIn("case ""$*"" in *KillIE.ps1*) head -c 70000 /dev/zero | tr '\0' x >&2;; esac" & vbLf)
        ' Builds one inspection element with a random inspection ID, empty unit slots and the
        ' given number of 392.2 violations on unit D.
        Dim inspection = Function(no As String, violations As Integer) $"<G_RPT_REG_CP_INSP_ID><INSP_DATE>2026-03-10</INSP_DATE><INSPECTION_ID>{CLng(Rnd() * 900000000) + 100000000}</INSPECTION_ID><INSP_LEVEL_CODE>2</INSP_LEVEL_CODE><INSP_TIME>1015</INSP_TIME>
            <REPORT_STATE>LA</REPORT_STATE><REPORT_NUMBER1>{no}</REPORT_NUMBER1><COUNTY_NAME1></COUNTY_NAME1><LOCATION1></LOCATION1><HM>N</HM><TOTAL_VIOL>{violations}</TOTAL_VIOL><TOTAL_OOS>0</TOTAL_OOS>
            <DRIVER_FIRST_NAME1>PAT</DRIVER_FIRST_NAME1><DRIVER_MI1></DRIVER_MI1><DRIVER_LAST_NAME>DRIVER</DRIVER_LAST_NAME><DRIVER_LICENSE></DRIVER_LICENSE><DRIVER_LICENSE_STATE></DRIVER_LICENSE_STATE><DRIVER_DOB></DRIVER_DOB>
            {String.Concat(Enumerable.Range(1, 6).Select(Function(n) $"<UNIT_NUMBER{n}></UNIT_NUMBER{n}><UNIT_TYPE{n}></UNIT_TYPE{n}><VEH_ST_LICENSE{n}></VEH_ST_LICENSE{n}><UNIT_VIN{n}></UNIT_VIN{n}><COMPANY_NUMBER{n}></COMPANY_NUMBER{n}>"))}
            <LIST_G_RPT_REG_CP_INSP_VIOL_DETAIL>{String.Concat(Enumerable.Repeat("<G_VIOL><VIOL_UNIT>D</VIOL_UNIT><VIOL_CAT>392.2</VIOL_CAT><VIOL_OOS>N</VIOL_OOS><POST_CRASH_FLAG>N</POST_CRASH_FLAG></G_VIOL>", violations))}</LIST_G_RPT_REG_CP_INSP_VIOL_DETAIL></G_RPT_REG_CP_INSP_ID>"
        ' The downloads folder lives inside the PATH folder, so deleting that folder removes these
        ' files too.
        Dim downloads = IO.Path.Combine(bin, "downloads")
        IO.Directory.CreateDirectory(downloads)
        ' The contract's own file, named by its DOT number, holds report A with 22 violations.
        IO.File.WriteAllText(IO.Path.Combine(downloads, dot & "_profile.xml"), $"<RPT_REG_CARRIER_PROFILE_XML><G_RPT_REG_CP_INSP>{inspection(report & "A", 22)}</G_RPT_REG_CP_INSP></RPT_REG_CARRIER_PROFILE_XML>")
        ' This file's DOT number is the contract's followed by 7, and its report B must not be
        ' stored.
        IO.File.WriteAllText(IO.Path.Combine(downloads, dot & "7_profile.xml"), $"<RPT_REG_CARRIER_PROFILE_XML><G_RPT_REG_CP_INSP>{inspection(report & "B", 1)}</G_RPT_REG_CP_INSP></RPT_REG_CARRIER_PROFILE_XML>")
        ' Points the pass at these files; it is reset to an empty setting in Finally.
        GUI.My.MySettings.Default.DownloadsFolder = downloads
        Try
            Dim started = Date.Now
            Using frm = FromMenu(Of GUI.FMCSAAutoProcess)(Function(m) m.optFMCSAImport)
                Assert.Null(Answering(Sub() CType(frm.Controls.Find("btnDoProcess", True)(0), Button).PerformClick()))
            End Using
            ' The pass must end within 120 seconds despite the large error output of the KillIE
            ' call.
            Assert.True((Date.Now - started).TotalSeconds < 120)
            Dim stored = CLng(Scalar("SELECT ID FROM RoadsideInspection WHERE ContractID=@p0 AND InspectionReportNo=@p1", contractId, report & "A"))
            ' All 22 violations are stored for inspection A.
            Assert.Equal(22, CInt(Scalar("SELECT COUNT(*) FROM Violations WHERE RoadsideInspectionID=@p0", stored)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM RoadsideInspection WHERE InspectionReportNo=@p0", report & "B")))
        Finally
            GUI.My.MySettings.Default.DownloadsFolder = ""
            Environment.SetEnvironmentVariable("PATH", path)
            ' Violations go before their inspections, then the folder and the contract are
            ' removed.
            Scalar("DELETE FROM Violations WHERE RoadsideInspectionID IN (SELECT ID FROM RoadsideInspection WHERE InspectionReportNo LIKE @p0); DELETE FROM RoadsideInspection WHERE InspectionReportNo LIKE @p0", report & "%")
            IO.Directory.Delete(bin, True)
            DropContract(contractId)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerCCFeesFindTheCustomersContractAndRecordTheFee()
        Dim name = "Fee Test " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim contractId = MakeContract(name)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        ' A header row and two data rows: one for the contract's customer name with amount 200,
        ' and one with " Unknown" appended that matches no customer.
        WriteXlsx(file, {New String() {"Date", "Customer", "Amount"}, New String() {"03/10/2026", name, "200"}, New String() {"03/10/2026", name & " Unknown", "100"}})
        Try
            Using frm = FromMenu(Of GUI.ProcessCustomerCCFees)(Function(m) m.optFinancial_ProcessCustomerCCFees)
                frm.txtFileName.Text = file
                ' A rate of 0.03 on 200 gives 6, which the grid shows as -6.0.
                frm.txtRate.Text = "0.03"
                Answering(Sub() frm.btnProcess.PerformClick())
                ' Only the matched customer's row is listed; the unknown one is left out.
                Dim row = Assert.Single(frm.dgResults.Rows.Cast(Of DataGridViewRow))
                ' Column 3 is the contract found by customer name, and column 5 is the fee.
                Assert.Equal(contractId, CInt(row.Cells(3).Value))
                Assert.Equal(-6.0, CDbl(row.Cells(5).Value))
                frm.ddlType.SelectedIndex = 1
                Assert.Null(Answering(Sub() frm.btnGenerate.PerformClick()))
            End Using
            ' The fee lands as a task price of -6.0 on a contact with source Process CC Fees,
            ' dated by the file's 03/10/2026.
            Assert.Equal(-6.0, CDbl(Scalar("SELECT t.Price FROM CustomerContactTask t JOIN CustomerContact c ON t.ContactID=c.ID WHERE c.Source='Process CC Fees' AND c.StartTime=@p0", New Date(2026, 3, 10))))
        Finally
            ' Contacts are found by source and date, since the test never reads their IDs.
            Scalar("DELETE FROM CustomerContactTask WHERE ContactID IN (SELECT ID FROM CustomerContact WHERE Source='Process CC Fees' AND StartTime=@p0); DELETE FROM CustomerContact WHERE Source='Process CC Fees' AND StartTime=@p0", New Date(2026, 3, 10))
            DropContract(contractId)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub DACHQueryImportUpdatesTheQueryAndItsDriversStatus()
        Dim key = "Q" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A driver on contract 1, linked below to a Pending query under a unique key.
        Dim driverId = CLng(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName) VALUES (1, 'Dana', 'Query'); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO DriverDACHQuery (QueryKey, DriverID, QueryStatus) VALUES (@p0, @p1, 'Pending')", key, driverId)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), key & ".xlsx")
        Dim header = {"Query Key", "First", "Last", "Country", "State", "Number", "Employer", "DBA", "DOT", "Status", "Result", "Conducted By", "Type", "Submitted", "Completed"}
        ' The sheet starts with a title and two blank rows, putting the header on the fourth row
        ' and the query on the fifth.
        WriteXlsx(file, {New String() {"Clearinghouse queries"}, New String() {""}, New String() {""}, header,
                  New String() {key, "Dana", "Query", "US", "LA", "D1234", "Bayou Freight LLC", "", "1234567", "Canceled", "", "admin", "Pre-Employment", "03/09/2026", ""}})
        Try
            Using frm = FromMenu(Of GUI.DACHQueryFileImport)(Function(m) m.optSC_DACHQueryFileImport)
                frm.Controls.Find("txtFileName", True)(0).Text = file
                Answering(Sub() CType(frm.Controls.Find("btnImport", True)(0), Button).PerformClick())
            End Using
            ' The query keeps the file's spelling, Canceled.
            Assert.Equal("Canceled", Scalar("SELECT QueryStatus FROM DriverDACHQuery WHERE QueryKey=@p0", key))
            ' The driver's status is expected with the other spelling, Cancelled.
            Assert.Equal("Cancelled", Scalar("SELECT DPQDACHStatus FROM Driver WHERE ID=@p0", driverId))
        Finally
            ' The query row goes before the driver it points at.
            Scalar("DELETE FROM DriverDACHQuery WHERE QueryKey=@p0; DELETE FROM Driver WHERE ID=@p1", key, driverId)
            IO.File.Delete(file)
        End Try
    End Sub

    'A query completed with the driver prohibited mails the notice naming the driver, who has no middle name or suffix.
    <Fact>
    Public Sub DACHQueryImportMailsTheProhibitedNoticeByTheDriversName()
        Dim key = "Q" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The key in the last name makes the mail subject unique to this run.
        Dim last = "Barred" & key
        Dim driverId = CLng(Scalar("INSERT INTO Driver (ContractID, FirstName, LastName, SSN) VALUES (1, 'Dana', @p0, '123456789'); SELECT SCOPE_IDENTITY()", last))
        Scalar("INSERT INTO DriverDACHQuery (QueryKey, DriverID, QueryStatus) VALUES (@p0, @p1, 'Pending')", key, driverId)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), key & ".xlsx")
        Dim header = {"Query Key", "First", "Last", "Country", "State", "Number", "Employer", "DBA", "DOT", "Status", "Result", "Conducted By", "Type", "Submitted", "Completed"}
        ' Completed with result Driver Prohibited.
        WriteXlsx(file, {New String() {"Clearinghouse queries"}, New String() {""}, New String() {""}, header,
                  New String() {key, "Dana", last, "US", "LA", "D1234", "Bayou Freight LLC", "", "1234567", "Completed", "Driver Prohibited", "admin", "Pre-Employment", "03/09/2026", "03/10/2026"}})
        Try
            Using frm = FromMenu(Of GUI.DACHQueryFileImport)(Function(m) m.optSC_DACHQueryFileImport)
                frm.Controls.Find("txtFileName", True)(0).Text = file
                Answering(Sub() CType(frm.Controls.Find("btnImport", True)(0), Button).PerformClick())
            End Using
            ' Exactly one sent mail whose subject contains " - Last, Dana", the name in
            ' last-comma-first order.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailSubject LIKE @p0", $"% - {last}, Dana%")))
        Finally
            ' Mails are matched by the unique last name, then the query and the driver are
            ' removed.
            Scalar("DELETE FROM AutomationServer_EmailsSent WHERE EmailSubject LIKE @p2; DELETE FROM DriverDACHQuery WHERE QueryKey=@p0; DELETE FROM Driver WHERE ID=@p1", key, driverId, $"%{last}%")
            IO.File.Delete(file)
        End Try
    End Sub
End Class
