' Tests the screens the main menu opens, as the signed-in admin: lookup and vendor entry, the
' calendar report, the QB sync tabs and the Google sign-in window. It also covers driver import
' from a workbook, vendor geocoding, incident points, drug pool profiles and hours of service.
' Dialogs that a click raises are answered by Answering, which presses Yes on each YesNoPrompt and
' cancels any other dialog, returning its text. A Nothing result therefore means no message other
' than a question appeared. Rows are made through Scalar with GUID-based names or IDs and removed
' in Finally blocks, and WriteXlsx builds the workbook the import test loads.
Imports Xunit

'The screens that only the main menu opens, as the signed-in admin uses them.
Public Class ScreenTests

    Public Sub New()
        Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    'Answers the modal dialog the action opens: Yes to a question; any other dialog (an error) is closed and kept.
    Friend Shared Function Answering(action As Action) As String
        Dim other As String = Nothing
        ' A Windows Forms timer ticks on the UI thread while a modal dialog's own message loop
        ' runs, so dialogs opened inside action() get answered. Each tick handles only the first
        ' modal form it finds, and setting DialogResult closes that form.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms
                                       If Not frm.Modal Then Continue For
                                       If TypeOf frm Is GUI.YesNoPrompt Then
                                           frm.DialogResult = DialogResult.Yes
                                       Else
                                           ' The kept text is the dialog's title plus the texts of
                                           ' its direct child controls. A later non-prompt dialog
                                           ' overwrites an earlier one, so only the last is
                                           ' returned.
                                           other = frm.Text & ": " & String.Join(" ", frm.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                           frm.DialogResult = DialogResult.Cancel
                                       End If
                                       Exit For
                                   Next
                               End Sub
        timer.Start()
        action()
        ' The timer stops once action returns, so dialogs opened later in a test are not answered.
        timer.Stop()
        Return other
    End Function

    ''' <summary>
    ''' Returns the Name, or Nothing when no ProspectAction row has the ID, which is how the delete
    ''' step is checked.
    ''' </summary>
    Private Shared Function MakeName(id As Integer) As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT Name FROM ProspectAction WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub LookupEntryAddsEditsDeletesAndRefusesAnEmptyName()
        Using frm As New GUI.ProspectActionEntry()
            frm.Show()
            frm.LoadNew()
            Dim txtName = frm.GroupBox1.Controls("txtName")
            ' A new entry starts with Save disabled while the name is empty.
            Assert.False(frm.btnSave.Enabled)

            txtName.Text = "Cold Call " & Guid.NewGuid().ToString("N").Substring(0, 6)
            Assert.True(frm.btnSave.Enabled)
            ' Nothing means the save raised no dialog but YesNoPrompt questions, each answered
            ' Yes.
            Assert.Null(Answering(Sub() frm.btnSave.PerformClick()))
            ' After the save, txtId shows the ID the database gave the new row.
            Dim id = CInt(frm.txtId.Text)
            Assert.True(id > 0)
            Assert.Equal(txtName.Text, MakeName(id))

            txtName.Text = ""
            Assert.False(frm.btnSave.Enabled)
            ' Renaming saves over the same ID instead of adding a row.
            txtName.Text = "Proposal Sent"
            Assert.Null(Answering(Sub() frm.btnSave.PerformClick()))
            Assert.Equal("Proposal Sent", MakeName(id))

            ' Delete removes the row and resets txtId to 0.
            Assert.Null(Answering(Sub() frm.btnDelete.PerformClick()))
            Assert.Null(MakeName(id))
            Assert.Equal("0", frm.txtId.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReportScreenProducesItsReportThroughTheQueue()
        'what the MDI sets at sign-in (JR is the program's Friend module)
        Type.GetType("GUI.JR, GUI.Controls", True).GetField("CAMSReportingSetup").SetValue(Nothing, New ReportingClass.SetupClass(Logic.Database.ConnectionString, "Co", "Addr", "City", ""))
        ' The random suffix makes finding this text in the report proof that this visit was
        ' printed.
        Dim visit = "Visit " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id As Object
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, ShortDescription) VALUES (1, @emp, @start, @start, @desc); SELECT SCOPE_IDENTITY()", cn)
            cmd.Parameters.AddWithValue("emp", Logic.User.current.id)
            ' The visit starts on a fixed day inside the range given to SetDateRange below.
            cmd.Parameters.AddWithValue("start", New Date(2026, 3, 10, 9, 0, 0))
            cmd.Parameters.AddWithValue("desc", visit)
            id = cmd.ExecuteScalar()
        End Using
        Try
            Using frm As New GUI.CalendarReportScreen()
                frm.SetDateRange(New Date(2026, 3, 1), New Date(2026, 3, 31))
                frm.Show()
                Assert.Null(Answering(Sub() frm.btnPrint.PerformClick()))
                ' LastReport holds the report the print produced; its result stream is read whole
                ' into bytes.
                Dim pdf = ReportingClass.Reporting.StreamToByteArray(frm.LastReport.ReportResult)
                ' The bytes are decoded with code page 1252 so the visit text can be searched for
                ' in the raw PDF.
                Assert.Contains(visit, System.Text.Encoding.GetEncoding(1252).GetString(pdf))
                frm.LastReport.Close()
            End Using
        Finally
            ' Deletes by the ID returned at insert, even when printing failed.
            Using cn As New SqlConnection(Logic.Database.ConnectionString)
                cn.Open()
                Dim cmd As New SqlCommand("DELETE FROM CustomerContact WHERE ID=@id", cn)
                cmd.Parameters.AddWithValue("id", id)
                cmd.ExecuteNonQuery()
            End Using
        End Try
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

    <Fact>
    Public Sub QBSyncSendsANewInvoiceWithItsLinesToQuickBooks()
        ' The lowest service contract ID is used; the invoice's customer is read from that
        ' contract within the same insert.
        Dim contractId = CInt(Scalar("SELECT MIN(ID) FROM ServiceContract"))
        Dim invoiceId = CInt(Scalar("INSERT INTO Invoice (ContractID, CustomerID, InvoiceDate, DueDate, Subtotal, Tax, Total) VALUES (@p0, (SELECT CustomerID FROM ServiceContract WHERE ID=@p0), @p1, @p1, 120, 0, 120); SELECT SCOPE_IDENTITY()", contractId, Today))
        ' One line of 2 at 60 gives PriceExt 120, matching the invoice's Subtotal and Total.
        Scalar("INSERT INTO InvoiceItems (InvoiceID, Row, Qty, Description, PriceEach, PriceExt, ItemType, QBItemName) VALUES (@p0, 1, 2, 'Site visit', 60, 120, 'Item', 'Consulting')", invoiceId)
        Try
            Using frm As New GUI.QBSync()
                ' Showing the form loads its grids; Answering catches any dialog raised while
                ' loading.
                Assert.Null(Answering(Sub() frm.Show()))
                ' Column19 holds the invoice ID and Column17 the send check box. Single throws if
                ' the new invoice is missing or listed twice.
                Dim row = frm.gvInvoices1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(frm.Column19.Index).Value) = invoiceId)
                row.Cells(frm.Column17.Index).Value = True
                ' The success note is a non-prompt dialog, so Answering returns its text.
                Assert.Contains("Created in QB", Answering(Sub() frm.btnSend1.PerformClick()))

                Dim qbid = CStr(Scalar("SELECT QBID FROM Invoice WHERE ID=@p0", invoiceId))
                ' The invoice is read back from QB by the QBID the send stored. The checks cover
                ' its reference number, its one line and the rate in QB's two-decimal form.
                Dim qb As New nsoftware.InQB.Invoice()
                qb.Get(qbid)
                Assert.Equal(CStr(invoiceId), qb.RefNumber)
                Assert.Equal(1, qb.ItemCount)
                Assert.Equal("Consulting", qb.ItemName(0))
                Assert.Equal("60.00", qb.ItemRate(0))
            End Using
        Finally
            Scalar("DELETE FROM InvoiceItems WHERE InvoiceID=@p0; DELETE FROM Invoice WHERE ID=@p0", invoiceId)
        End Try
    End Sub

    'Invoices already in QB whose update flag is set: the update sends their changed lines, a credit memo's as the positive
    'amounts it was created with; one whose flag is empty is not listed.
    <Fact>
    Public Sub QBSyncUpdateSendsTheChangedLinesOfAnInvoiceAndACreditMemo()
        Dim contractId = CInt(Scalar("SELECT MIN(ID) FROM ServiceContract"))
        ' make inserts an invoice for the given total on the same contract and returns its ID; the
        ' -120 one is read back below as a credit memo.
        Dim make = Function(total As Integer) CInt(Scalar("INSERT INTO Invoice (ContractID, CustomerID, InvoiceDate, DueDate, Subtotal, Tax, Total) VALUES (@p0, (SELECT CustomerID FROM ServiceContract WHERE ID=@p0), @p1, @p1, @p2, 0, @p2); SELECT SCOPE_IDENTITY()", contractId, Today, total))
        Dim invoiceId = make(120), memoId = make(-120), unflaggedId = make(50)
        Scalar("INSERT INTO InvoiceItems (InvoiceID, Row, Qty, Description, PriceEach, PriceExt, ItemType, QBItemName) VALUES (@p0, 1, 2, 'Site visit', 60, 120, 'Item', 'Consulting')", invoiceId)
        ' The memo's line has a negative price and extension.
        Scalar("INSERT INTO InvoiceItems (InvoiceID, Row, Qty, Description, PriceEach, PriceExt, ItemType, QBItemName) VALUES (@p0, 1, 2, 'Refund', -60, -120, 'Item', 'Consulting')", memoId)
        Try
            Using frm As New GUI.QBSync()
                Assert.Null(Answering(Sub() frm.Show()))
                ' Only the two new rows are checked for sending; unflaggedId is never sent.
                For Each r In frm.gvInvoices1.Rows.Cast(Of DataGridViewRow).Where(Function(row) {invoiceId, memoId}.Contains(CInt(row.Cells(frm.Column19.Index).Value)))
                    r.Cells(frm.Column17.Index).Value = True
                Next
                Assert.Contains("Created in QB", Answering(Sub() frm.btnSend1.PerformClick()))

                ' Raising prices by a quarter turns 60 into 75 and -60 into -75 and flags both
                ' rows for update. unflaggedId gets a QBID and an empty flag, so it looks already
                ' sent but unchanged.
                Scalar("UPDATE InvoiceItems SET PriceEach=PriceEach*1.25, PriceExt=PriceExt*1.25 WHERE InvoiceID IN (@p0, @p1); UPDATE Invoice SET NeedsUpdated='Y' WHERE ID IN (@p0, @p1); UPDATE Invoice SET QBID='X1', NeedsUpdated='' WHERE ID=@p2", invoiceId, memoId, unflaggedId)
                frm.TabControl1.SelectedTab = frm.TabPage2
                frm.btnRefresh2.PerformClick()
                ' Column6 holds the invoice ID on the update tab; rows are filtered to this test's
                ' three invoices.
                Dim listed = frm.gvInvoices2.Rows.Cast(Of DataGridViewRow).Where(Function(row) {invoiceId, memoId, unflaggedId}.Contains(CInt(row.Cells(frm.Column6.Index).Value))).ToList()
                ' Sorting by distance from invoiceId puts invoiceId first: with invoiceId 500 and
                ' memoId 501, either listing order gives 500, 501. The check fails if unflaggedId
                ' is listed or a flagged one is missing.
                Assert.Equal({invoiceId, memoId}, listed.Select(Function(row) CInt(row.Cells(frm.Column6.Index).Value)).OrderBy(Function(id) Math.Abs(id - invoiceId)))
                ' Column4 is the update check box, set on both listed rows.
                listed.ForEach(Sub(row) row.Cells(frm.Column4.Index).Value = True)
                Assert.Contains("Updated in QB", Answering(Sub() frm.btnUpdate2.PerformClick()))
            End Using
            Dim qbInvoice As New nsoftware.InQB.Invoice()
            qbInvoice.Get(CStr(Scalar("SELECT QBID FROM Invoice WHERE ID=@p0", invoiceId)))
            ' The invoice's rate went from 60.00 to 75.00.
            Assert.Equal("75.00", qbInvoice.ItemRate(0))
            Dim qbMemo As New nsoftware.InQB.Creditmemo()
            qbMemo.Get(CStr(Scalar("SELECT QBID FROM Invoice WHERE ID=@p0", memoId)))
            ' The memo keeps quantity 2 and a positive 75.00 rate although its local price is now
            ' -75.
            Assert.Equal("2", qbMemo.ItemQuantity(0))
            Assert.Equal("75.00", qbMemo.ItemRate(0))
        Finally
            Scalar("DELETE FROM InvoiceItems WHERE InvoiceID IN (@p0, @p1); DELETE FROM Invoice WHERE ID IN (@p0, @p1, @p2)", invoiceId, memoId, unflaggedId)
        End Try
    End Sub

    'An old invoice to remove from QB stays listed when QB fails to remove it, to be tried again.
    <Fact>
    Public Sub QBSyncKeepsAnOldInvoiceToRemoveWhenQuickBooksFailsToRemoveIt()
        ' Adding a million to the highest invoice ID gives an ID no invoice row holds when the
        ' test runs.
        Dim invoiceId = CLng(Scalar("SELECT ISNULL(MAX(ID), 0) + 1000000 FROM Invoice"))
        Scalar("INSERT INTO QBInvoicesToBeDeleted (InvoiceID, QBID) VALUES (@p0, 404)", invoiceId)
        Try
            Using frm As New GUI.QBSync()
                Assert.Null(Answering(Sub() frm.Show()))
                frm.TabControl1.SelectedTab = frm.TabPage3
                ' colInvoice shows the queued InvoiceID and Column1 is the row's check box.
                Dim row = frm.gvInvoices3.Rows.Cast(Of DataGridViewRow).Single(Function(r) CLng(r.Cells(frm.colInvoice.Index).Value) = invoiceId)
                row.Cells(frm.Column1.Index).Value = True
                Assert.Contains("Partial Success", Answering(Sub() frm.btnRemoveFromQB3.PerformClick()))
            End Using
            ' Exactly one queued row must remain after the failed removal.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM QBInvoicesToBeDeleted WHERE InvoiceID=@p0", invoiceId)))
        Finally
            Scalar("DELETE FROM QBInvoicesToBeDeleted WHERE InvoiceID=@p0", invoiceId)
        End Try
    End Sub

    <Fact>
    Public Sub GoogleSignInWindowGetsTheCodeTheWrapperTradesForATokenOfThatAccount()
        ' The window and this code share one wrapper: the window fills it during sign-in, and
        ' afterwards the wrapper trades the result for a token.
        Dim wrapper As New Logic.OauthDesktopWrapper(Logic.OauthProvider.CreateGoogleSmtpProvider())
        Using frm As New GUI.FormOauth With {.OauthWrapper = wrapper}
            frm.Show()
            frm.txtEmail.Text = "dispatch@fleet.example"
            frm.btnSignIn.PerformClick()
            ' DialogResult is read before the Using block disposes the window.
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        ' The token request runs after the window is gone, and the reported email must be the
        ' account typed into the window.
        wrapper.RequestAccessTokenAndUserEmail()
        Assert.NotEqual("", wrapper.Provider.AccessToken)
        Assert.Equal("dispatch@fleet.example", wrapper.Provider.UserEmail)
    End Sub

    'A one-sheet workbook whose cells are the given texts (row by row).
    Private Shared Sub WriteXlsx(path As String, rows As String()())
        ' Column letters come from this string, so a row may hold at most 16 cells; a 17th raises
        ' an index error.
        Dim cols = "ABCDEFGHIJKLMNOP"
        ' Each text becomes an inline-string cell referenced by its column letter and one-based
        ' row number, so the second row's third cell is C2. SecurityElement.Escape replaces &, <,
        ' >, quotes and apostrophes so the XML stays well formed.
        Dim sheet = String.Concat(rows.Select(Function(r, i) "<row r=""" & (i + 1) & """>" & String.Concat(r.Select(Function(v, j) "<c r=""" & cols(j) & (i + 1) &
            """ t=""inlineStr""><is><t>" & System.Security.SecurityElement.Escape(v) & "</t></is></c>")) & "</row>"))
        ' Five parts chained by relationships: the root relation points to the workbook, and the
        ' workbook's one sheet, rId1, points to sheet1.xml. The content types declare both.
        Dim parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<?xml version=""1.0""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<?xml version=""1.0""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<?xml version=""1.0""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<?xml version=""1.0""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<?xml version=""1.0""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & sheet & "</sheetData></worksheet>"}}
        ' ZipFile.Open in Create mode makes a new archive, so the path must not exist yet; each
        ' part is one entry, written through a StreamWriter in UTF-8.
        Using zip = System.IO.Compression.ZipFile.Open(path, System.IO.Compression.ZipArchiveMode.Create)
            For Each part In parts
                Using w As New IO.StreamWriter(zip.CreateEntry(part.Key).Open())
                    w.Write(part.Value)
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ImportDriversTakesTheSheetsDriverColumnsForTheContract()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim dl = "X" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A header row of three driver columns plus Shoe Size, and one driver row with a unique
        ' DLNumber.
        WriteXlsx(file, {New String() {"FirstName", "LastName", "DLNumber", "Shoe Size"}, New String() {"Ima", "Importee", dl, "11"}})
        Dim contractId = CInt(Scalar("SELECT MIN(ID) FROM ServiceContract"))
        Try
            Using frm As New GUI.ImportDrivers()
                frm.Show()
                ' First picks the lowest contract even if its value occurs more than once in the
                ' list.
                frm.ddlContract.SelectedItem = frm.ddlContract.Items.Cast(Of GUI.ListItem).First(Function(i) i.Value = contractId)
                frm.LoadFile(file)
                ' After loading, the result label names Shoe Size, the one header that is not a
                ' driver column.
                Assert.Contains("Shoe Size", frm.lblResult.Text)
                frm.Import()
            End Using
            ' The driver is found by DLNumber under the chosen contract, carrying the sheet's last
            ' name.
            Assert.Equal("Importee", Scalar("SELECT LastName FROM Driver WHERE DLNumber=@p0 AND ContractID=@p1", dl, contractId))
        Finally
            ' Cleanup deletes by DLNumber under any contract.
            Scalar("DELETE FROM Driver WHERE DLNumber=@p0", dl)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateVendorLatLongPlacesAVendorByItsAddress()
        ' The vendor has a street address but no coordinates.
        Dim id = CInt(Scalar("INSERT INTO Vendor (Name, Address1, City, State, Zip) VALUES ('Geo Test Clinic', '100 Main St', 'Baton Rouge', 'LA', '70801'); SELECT SCOPE_IDENTITY()"))
        Try
            ' UpdateVendorLatLong is a shared, parameterless method of the Friend module JR, so it
            ' is called by reflection; Answering reports any error dialog it raises.
            Assert.Null(Answering(Sub() Type.GetType("GUI.JR, GUI.Controls", True).GetMethod("UpdateVendorLatLong").Invoke(Nothing, Nothing)))
            ' The precision argument 3 rounds both values to three decimals before comparing.
            Assert.Equal(30.4492, CDbl(Scalar("SELECT Latitude FROM Vendor WHERE ID=@p0", id)), 3)
            Assert.Equal(-91.1856, CDbl(Scalar("SELECT Longitude FROM Vendor WHERE ID=@p0", id)), 3)
        Finally
            Scalar("DELETE FROM Vendor WHERE ID=@p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub IncidentPointsByContractKeepOnlyThePointsTheContractAssigns()
        Dim code = "Code " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim assigned = CInt(Scalar("INSERT INTO IncidentCodePoint (CodeName, DefaultPoints) VALUES (@p0, 3); SELECT SCOPE_IDENTITY()", code))
        ' Both codes share the random name, the second with a b suffix; only the first is given
        ' points below.
        Dim unassigned = CInt(Scalar("INSERT INTO IncidentCodePoint (CodeName, DefaultPoints) VALUES (@p0, 4); SELECT SCOPE_IDENTITY()", code & "b"))
        Dim contractId = CInt(Scalar("SELECT MIN(ID) FROM ServiceContract"))
        Try
            Using frm As New GUI.IncidentCodePointByClient()
                frm.Show()
                frm.ddlContract.SelectedItem = frm.ddlContract.Items.Cast(Of GUI.ListItem).First(Function(i) i.Value = contractId)
                ' The grid lists codes by ID; AssignedPoints on this row is the only edit.
                Dim row = frm.grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID").Value) = assigned)
                row.Cells("AssignedPoints").Value = 7
                Assert.Contains("saved", Answering(Sub() frm.btnSave.PerformClick()))
            End Using
            ' The save stored 7 for the edited code under the chosen contract.
            Assert.Equal(7, CInt(Scalar("SELECT AssignedPoints FROM IncidentCodePointByContract WHERE ContractID=@p0 AND IncidentID=@p1", contractId, assigned)))
            ' The untouched code has no row for any contract.
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM IncidentCodePointByContract WHERE IncidentID=@p0", unassigned)))
        Finally
            ' Contract rows are deleted before the codes they point to.
            Scalar("DELETE FROM IncidentCodePointByContract WHERE IncidentID IN (@p0, @p1); DELETE FROM IncidentCodePoint WHERE ID IN (@p0, @p1)", assigned, unassigned)
        End Try
    End Sub

    <Fact>
    Public Sub VendorEntryAddsEditsAndDeletesAVendorAndAsksBeforeClosingAnEdit()
        Dim name = "Vendor Test " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm = FromMenu(Of GUI.VendorEntry)(Function(m) m.optVendorNetwork_VendorEntry)
        frm.btnNewCustomer.PerformClick()
        frm.txtName.Text = name
        frm.cmbState.Text = "TX"
        ' The first save adds the vendor; the second, after the city changes, saves over the same
        ' vendor.
        frm.btnSaveCustomer.PerformClick()
        frm.txtCity.Text = "Tyler"
        frm.btnSaveCustomer.PerformClick()
        ' The zip change is left unsaved so Exit has an edit to ask about.
        frm.txtZip.Text = "75701"
        Assert.Null(Answering(Sub() frm.btnExit.PerformClick()))
        ' The YesNoPrompt default instance still holds the message of the question Exit asked.
        Assert.Contains("edited the vendor", GUI.My.MyProject.Forms.YesNoPrompt.lblMessage.Text)
        Assert.True(frm.IsDisposed)
        ' The unique name finds the ID the saves gave the vendor.
        Dim id = CInt(Scalar("SELECT ID FROM Vendor WHERE Name=@p0", name))

        Dim reopened = FromMenu(Of GUI.VendorEntry)(Function(m) m.optVendorNetwork_VendorEntry)
        reopened.LoadVendor(CStr(id))
        Assert.Equal("TX", reopened.cmbState.Text)
        Assert.Equal("Tyler", reopened.txtCity.Text)
        ' State and city came through both saves, while the zip typed before Exit was not stored.
        Assert.Equal("", reopened.txtZip.Text)
        Assert.Null(Answering(Sub() reopened.btnDeleteCustomer.PerformClick()))
        ' The delete question was answered Yes and the row is gone.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Vendor WHERE ID=@p0", id)))
        reopened.Close()
    End Sub

    'The drug pool profile window: a saved profile joins the profile list, and showing only the active profiles while
    'editing keeps its test types.
    <Fact>
    Public Sub DrugRandomizerProfileIsListedOnceSavedAndKeepsItsTestTypes()
        Dim name = "Pool " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Try
            Using frm As New GUI.DrugRandomizerProfileEntry()
                ' LoadNew starts a blank profile before the form is shown.
                frm.LoadNew()
                frm.Show()
                frm.txtName.Text = name
                ' The items whose values are 3 and 4 are chosen; the final query reads back those
                ' two IDs.
                frm.ddlDrugTestType.SelectedItem = frm.ddlDrugTestType.Items.Cast(Of GUI.ListItem).First(Function(i) i.Value = 3)
                frm.ddlAlcoholTestType.SelectedItem = frm.ddlAlcoholTestType.Items.Cast(Of GUI.ListItem).First(Function(i) i.Value = 4)
                Assert.Null(Answering(Sub() frm.btnSave.PerformClick()))
                ' The saved name must appear among the profile list's items.
                Assert.Contains(name, frm.ddlProfile.Items.Cast(Of Object).Select(Function(i) i.ToString()))

                ' The filter is flipped from whatever it started as, and the second save goes
                ' through the same form.
                frm.chkActiveOnly.Checked = Not frm.chkActiveOnly.Checked
                Assert.Null(Answering(Sub() frm.btnSave.PerformClick()))
            End Using
            ' Both IDs are cast to text and joined by a space, so 3 and 4 read back as "3 4"; a
            ' NULL in either makes the whole value NULL and the check fails.
            Assert.Equal("3 4", Scalar("SELECT CAST(DrugTestTypeID AS varchar(10)) + ' ' + CAST(AlcoholTestTypeID AS varchar(10)) FROM DrugRandomizerProfile WHERE Name=@p0", name))
        Finally
            Scalar("DELETE FROM DrugRandomizerProfile WHERE Name=@p0", name)
        End Try
    End Sub

    'Showing all drivers lists a terminated driver whose term date is not known.
    <Fact>
    Public Sub HoursOfServiceListsATerminatedDriverWithNoTermDate()
        ' MakeContract gives the test a contract with a unique name, and cleanup drops it.
        Dim contractId = MakeContract("HOS Test " & Guid.NewGuid().ToString("N").Substring(0, 6))
        ' The driver is terminated, not suspended, and the insert sets no term date.
        Scalar("INSERT INTO Driver (ContractID, FirstName, LastName, Terminated, Suspended) VALUES (@p0, 'Tess', 'Termed', 1, 0)", contractId)
        Try
            Using frm = FromMenu(Of GUI.HoursOfService)(Function(m) m.optServiceContracts_HoursOfService)
                Dim contracts = CType(frm.Controls.Find("ddlContract", True)(0), ComboBox)
                contracts.SelectedItem = contracts.Items.Cast(Of GUI.ListItem).Single(Function(i) i.Value = contractId)
                ' Setting Checked runs the form's change handling at once, inside Answering;
                ' afterwards the form must still be open.
                Assert.Null(Answering(Sub() CType(frm.Controls.Find("chkActiveDrivers", True)(0), CheckBox).Checked = False))
                Assert.False(frm.IsDisposed)
                ' Like matches last name, comma, first name, any text, then (Terminated), so
                ' "Termed, Tess (Terminated)" passes.
                Assert.Contains(CType(frm.Controls.Find("gvSchedule", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) Like "Termed, Tess*(Terminated)")
            End Using
        Finally
            ' The driver rows go before the contract is dropped.
            Scalar("DELETE FROM Driver WHERE ContractID=@p0", contractId)
            DropContract(contractId)
        End Try
    End Sub

End Class
