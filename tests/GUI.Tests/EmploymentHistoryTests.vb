' Runs the driver employment-history window against the live database. Each test first inserts its
' own driver, release document and employer rows with plain ADO.NET. It then drives the window
' through controls found by name and reads back what the window wrote to DriverEmploymentHistory
' and to the AutomationServer_EmailsSent log. Every employer gets a fresh random e-mail address,
' so counting log rows by address sees only the current test's sends. The window is the shared
' default instance under My.MyProject.Forms, so each test closes it before it ends. Each test logs
' in as admin first and logs out last.
Imports System.Data.SqlClient
Imports Xunit

'A driver's employment history: the driver's tab opens the history window for a new row, which saves it and the tab lists it;
'the row, saved with the driver's release document, is reopened with that release chosen and e-mails the SPH request with it.
Public Class EmploymentHistoryTests

    <Fact>
    Public Sub NewEmploymentHistoryRowIsSavedForTheDriverAndListed()
        Assert.True(Logic.User.Login("admin", "admin"))
        ' The driver has an SSN and is on contract 1. The SQL must end by selecting the new id,
        ' because the helper reads it with ExecuteScalar.
        Dim seeded = _DriverWithReleaseAndEmployer("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, SSN, ContractID) VALUES ('Ann', 'Hauler', '', '', '123456789', 1); SELECT CAST(SCOPE_IDENTITY() AS int)", "Red River Freight")
        Dim driverId = seeded.DriverId, releaseId = seeded.ReleaseId, employerId = seeded.EmployerId, employerEmail = seeded.Email
        GUI.FormsRegistration.Register()
        CType(GUI.FormRegistry.Get("MDI"), Form).Show() 'the window opens inside it, as in the program
        Dim host As New Form()
        Dim tab As New GUI.DriverEntry_EmploymentHistory()
        host.Controls.Add(tab)
        host.Show()
        ' Grants every permission, so no button on the tab is held back by rights.
        tab.UpdatePerPermissions(Function(p) True)
        tab.SetValues(New Logic.Driver(driverId))
        ' btnNew opens the history window's default instance, which the next line reads.
        DirectCast(tab.Controls.Find("btnNew", True)(0), Button).PerformClick()

        Dim history = GUI.My.MyProject.Forms.DriverEmploymentHistory
        Dim employer = DirectCast(history.Controls.Find("cmbEmployer", True)(0), ComboBox)
        ' Items are matched by ListItem.Value. Single fails the test unless the seeded employer is
        ' listed exactly once.
        employer.SelectedItem = employer.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = employerId)
        history.Controls.Find("txtPosition", True)(0).Text = "Driver"
        Dim release = DirectCast(history.Controls.Find("cmbDocSig", True)(0), ComboBox)
        release.SelectedItem = release.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = releaseId)
        ' After the save, txtID holds the new row's id; an empty box means nothing was inserted.
        history.SaveItem()
        Dim historyId = history.Controls.Find("txtID", True)(0).Text
        Assert.NotEqual("", historyId)
        ' The chosen release document is still selected after the save.
        Assert.Equal(releaseId, DirectCast(release.SelectedItem, GUI.ListItem).Value)

        DirectCast(history.Controls.Find("TabControl1", True)(0), TabControl).SelectedIndex = 1 'SPH Investigation
        DirectCast(history.Controls.Find("btnSendEmailFirst", True)(0), Button).PerformClick()
        ' The sent e-mail is found by the unique employer address and the PDF attachment name. Its
        ' body must link the submittal page with both the driver id and the new history id.
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo=@to AND AttachmentName='SPHRelease.pdf'", conn)
            cmd.Parameters.AddWithValue("@to", employerEmail)
            conn.Open()
            Assert.Contains($"SPHSubmittalForm.aspx?did={driverId}&pid={historyId}", CStr(cmd.ExecuteScalar()))
        End Using

        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT CompanyName FROM DriverEmploymentHistory WHERE DriverID=@id", conn)
            cmd.Parameters.AddWithValue("@id", driverId)
            conn.Open()
            ' The company name is copied from the employer chosen in the combo box.
            Assert.Equal("Red River Freight", cmd.ExecuteScalar())
        End Using
        tab.RefreshGrid()
        ' Only real rows are counted, so the grid's new-row placeholder is left out; exactly one
        ' row is expected after the reload.
        Assert.Equal(1, DirectCast(tab.Controls.Find("gvEmploymentHistory", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        history.Close()
        host.Close()
        Logic.User.Logout()
    End Sub

    'Inserts a new driver (driverSql inserts it, returning its id) with a release document on file, and a new employer
    'of that name with its own e-mail address.
    Private Shared Function _DriverWithReleaseAndEmployer(driverSql As String, employerName As String) As (DriverId As Integer, ReleaseId As Integer, EmployerId As Integer, Email As String)
        Dim driverId, releaseId, employerId As Integer
        ' Eight random hex characters make the address unique to this call.
        Dim employerEmail = "safety" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@history.example"
        ' One command object serves every insert. Its parameters pile up across statements, so
        ' each name is used only once, and the unused leftovers are ignored by later statements.
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand(driverSql, conn)
            conn.Open()
            driverId = CInt(cmd.ExecuteScalar())
            ' The document row is filed under the new driver's id, with ItemID set to that id, on
            ' contract 1.
            cmd.CommandText = "INSERT INTO DocumentsNew (ContractID, ItemID, CategoryID, FileType, DocName, DocSize, Deleted) VALUES (1, @id, 3, 'pdf', 'SPH release', 8, 0); SELECT CAST(SCOPE_IDENTITY() AS int)"
            cmd.Parameters.AddWithValue("@id", driverId)
            releaseId = CInt(cmd.ExecuteScalar())
            ' The file content lives in a separate database, keyed by the same DocumentID. The 8
            ' bytes of "%PDF-1.4" match DocSize 8.
            cmd.CommandText = "INSERT INTO OBDAVIODocumentsDriver.dbo.Documents (DocumentID, DocBlob, DocSize, FileType) VALUES (@doc, @blob, 8, 'pdf')"
            cmd.Parameters.AddWithValue("@doc", releaseId)
            cmd.Parameters.AddWithValue("@blob", Text.Encoding.ASCII.GetBytes("%PDF-1.4"))
            cmd.ExecuteNonQuery()
            ' @name fills both LegalName and DBAName.
            cmd.CommandText = "INSERT INTO Employer (LegalName, DBAName, Address1, Address2, City, State, Zip, Phone1, Phone2, Fax, PrimaryContact, Email, Website, PreferredContactMethod, ThirdPartyProviderSource)
                VALUES (@name, @name, '', '', '', 'TX', '', '', '', '', '', @mail, '', '', ''); SELECT CAST(SCOPE_IDENTITY() AS int)"
            cmd.Parameters.AddWithValue("@name", employerName)
            cmd.Parameters.AddWithValue("@mail", employerEmail)
            employerId = CInt(cmd.ExecuteScalar())
        End Using
        Return (driverId, releaseId, employerId, employerEmail)
    End Function

    'Saves through the history window a row of a new driver (as _DriverWithReleaseAndEmployer seeds it) at the new employer,
    'with the driver's release document chosen; the window is left on its SPH Investigation page.
    Private Shared Function _SavedHistoryRow(driverSql As String, employerName As String) As (History As GUI.DriverEmploymentHistory, Email As String, HistoryId As Integer, Remove As Action)
        ' Seeds the rows, then opens the history window directly for the driver instead of going
        ' through the driver tab.
        Dim seeded = _DriverWithReleaseAndEmployer(driverSql, employerName)
        Dim driverId = seeded.DriverId, releaseId = seeded.ReleaseId, employerId = seeded.EmployerId, employerEmail = seeded.Email
        GUI.FormsRegistration.Register()
        Dim history = GUI.My.MyProject.Forms.DriverEmploymentHistory
        history.Show()
        history.SetDriverID(driverId)
        Dim employer = DirectCast(history.Controls.Find("cmbEmployer", True)(0), ComboBox)
        employer.SelectedItem = employer.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = employerId)
        history.Controls.Find("txtPosition", True)(0).Text = "Driver"
        Dim release = DirectCast(history.Controls.Find("cmbDocSig", True)(0), ComboBox)
        release.SelectedItem = release.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = releaseId)
        history.SaveItem()
        ' CInt throws if the save left txtID empty, so a failed save stops the test here.
        Dim historyId = CInt(history.Controls.Find("txtID", True)(0).Text)
        DirectCast(history.Controls.Find("TabControl1", True)(0), TabControl).SelectedIndex = 1 'SPH Investigation
        ' The returned delegate deletes the history row first, because that row refers to both the
        ' driver and the employer.
        Return (history, employerEmail, historyId,
                Sub()
                    Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("DELETE FROM DriverEmploymentHistory WHERE ID=@h; DELETE FROM DocumentsNew WHERE ID=@r; DELETE FROM Driver WHERE ID=@d; DELETE FROM Employer WHERE ID=@e", conn)
                        cmd.Parameters.AddWithValue("@h", historyId)
                        cmd.Parameters.AddWithValue("@r", releaseId)
                        cmd.Parameters.AddWithValue("@d", driverId)
                        cmd.Parameters.AddWithValue("@e", employerId)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                    End Using
                End Sub)
    End Function

    'A driver without an SSN gets no SPH request, so neither Send Email records its attempt as made.
    <Fact>
    Public Sub SphRequestNotSentForADriverWithoutSsnRecordsNoAttempt()
        Assert.True(Logic.User.Login("admin", "admin"))
        ' The SSN column is left out of the insert, so the driver has no SSN.
        Dim row = _SavedHistoryRow("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, ContractID) VALUES ('Ned', 'Nossn', '', '', 1); SELECT CAST(SCOPE_IDENTITY() AS int)", "No Ssn Freight")
        Dim history = row.History
        DirectCast(history.Controls.Find("btnSendEmailFirst", True)(0), Button).PerformClick()
        DirectCast(history.Controls.Find("btnSendEmailFinal", True)(0), Button).PerformClick()
        Assert.False(DirectCast(history.Controls.Find("chkFirstAttempt", True)(0), CheckBox).Checked)
        Assert.False(DirectCast(history.Controls.Find("chkFinalAttempt", True)(0), CheckBox).Checked)
        history.Close()
        ' Bit flags are cast to int and added to the count of e-mails logged to the employer. Any
        ' attempt flag or any sent mail makes the sum non-zero; for example, a first attempt alone
        ' gives 1.
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT CAST(FirstAttemptMade AS int) + CAST(FinalAttemptMade AS int) + (SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailTo=@to) FROM DriverEmploymentHistory WHERE ID=@h", conn)
            cmd.Parameters.AddWithValue("@to", row.Email)
            cmd.Parameters.AddWithValue("@h", row.HistoryId)
            conn.Open()
            Assert.Equal(0, CInt(cmd.ExecuteScalar()))
        End Using
        row.Remove()
        Logic.User.Logout()
    End Sub

    'A driver with no contract and no middle name gets the SPH request, and its first attempt is recorded.
    <Fact>
    Public Sub SphRequestIsSentForADriverWithoutAContract()
        Assert.True(Logic.User.Login("admin", "admin"))
        ' ContractID and MiddleName are left out, so both are null for this driver.
        Dim row = _SavedHistoryRow("INSERT INTO Driver (FirstName, LastName, SSN) VALUES ('Nia', 'Nocontract', '123456789'); SELECT CAST(SCOPE_IDENTITY() AS int)", "No Contract Freight")
        Dim history = row.History
        ' A WinForms Timer ticks on the UI thread, and those ticks still run while a modal box's
        ' message loop is active. Setting DialogResult closes the box, so PerformClick returns.
        Using closer As New Timer With {.Interval = 50, .Enabled = True} 'an error box is closed
            AddHandler closer.Tick, Sub() Application.OpenForms.OfType(Of Form).Where(Function(x) x.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Cancel)
            DirectCast(history.Controls.Find("btnSendEmailFirst", True)(0), Button).PerformClick()
        End Using
        ' The first attempt is marked even though an error box may have appeared during the send.
        Assert.True(DirectCast(history.Controls.Find("chkFirstAttempt", True)(0), CheckBox).Checked)
        history.Close()
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT COUNT(*) FROM AutomationServer_EmailsSent WHERE EmailTo=@to", conn)
            cmd.Parameters.AddWithValue("@to", row.Email)
            conn.Open()
            ' Exactly one e-mail went to this employer's unique address.
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
        row.Remove()
        Logic.User.Logout()
    End Sub

    'An employer with empty columns fills the form with blanks, and a history row whose driver is gone still opens.
    <Fact>
    Public Sub EmployerWithEmptyColumnsAndHistoryOfARemovedDriverLoad()
        Assert.True(Logic.User.Login("admin", "admin"))
        Dim employerId, historyId As Integer
        ' Address2, Email and Website are left out of the insert, so they are null.
        ' ThirdPartyProviderSource is set to 'Verifier'.
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("INSERT INTO Employer (LegalName, DBAName, Address1, City, State, Zip, Phone1, Phone2, Fax, PrimaryContact, PreferredContactMethod, ThirdPartyProviderSource)
                VALUES ('Blank Ridge Haulers', 'Blank Ridge Haulers', '', '', 'TX', '', '', '', '', '', '', 'Verifier'); SELECT CAST(SCOPE_IDENTITY() AS int)", conn)
            conn.Open()
            employerId = CInt(cmd.ExecuteScalar())
            ' The history row points to MAX(ID) + 1000, a driver id above every existing one.
            cmd.CommandText = "INSERT INTO DriverEmploymentHistory (DriverID, CompanyName, Address, City, State, Zip, Phone, Fax, ContactName) VALUES ((SELECT MAX(ID) + 1000 FROM Driver), 'Gone Co', '', '', '', '', '', '', ''); SELECT CAST(SCOPE_IDENTITY() AS int)"
            historyId = CInt(cmd.ExecuteScalar())
        End Using
        GUI.FormsRegistration.Register()
        Dim history = GUI.My.MyProject.Forms.DriverEmploymentHistory
        history.Show()
        Dim dialogs = 0
        ' Each modal box found on a tick is counted before it is closed.
        Using closer As New Timer With {.Interval = 50, .Enabled = True} 'an error box is counted and closed
            AddHandler closer.Tick, Sub()
                                        For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) x.Modal).ToList()
                                            dialogs += 1
                                            f.DialogResult = DialogResult.Cancel
                                        Next
                                    End Sub
            Dim employer = DirectCast(history.Controls.Find("cmbEmployer", True)(0), ComboBox)
            employer.SelectedItem = employer.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = employerId)
            ' Null columns show as empty text, and the set column shows its value.
            Assert.Equal({"", "", "", "Verifier"}, {"txtAddress2", "txtEmail", "txtWebsite", "txtThirdParty"}.Select(Function(n) history.Controls.Find(n, True)(0).Text))
            history.LoadEmploymentHistory(CStr(historyId))
            Assert.Equal(CStr(historyId), history.Controls.Find("txtID", True)(0).Text)
        End Using
        ' Zero boxes means neither the employer fill nor the history load raised an error.
        Assert.Equal(0, dialogs)
        history.Close()
        ' These two rows were made by the test itself, so it removes them directly.
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("DELETE FROM DriverEmploymentHistory WHERE ID=@h; DELETE FROM Employer WHERE ID=@e", conn)
            cmd.Parameters.AddWithValue("@h", historyId)
            cmd.Parameters.AddWithValue("@e", employerId)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Logic.User.Logout()
    End Sub

End Class
