Imports System.Data.SqlClient
Imports Xunit

'A driver's employment history: the driver's tab opens the history window for a new row, which saves it and the tab lists it;
'the row, saved with the driver's release document, is reopened with that release chosen and e-mails the SPH request with it.
Public Class EmploymentHistoryTests

    <Fact>
    Public Sub NewEmploymentHistoryRowIsSavedForTheDriverAndListed()
        Assert.True(Logic.User.Login("admin", "admin"))
        Dim driverId, releaseId, employerId As Integer
        Dim employerEmail = "safety" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@redriver.example"
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("INSERT INTO Driver (FirstName, LastName, MiddleName, Suffix, SSN, ContractID) VALUES ('Ann', 'Hauler', '', '', '123456789', 1); SELECT CAST(SCOPE_IDENTITY() AS int)", conn)
            conn.Open()
            driverId = CInt(cmd.ExecuteScalar())
            cmd.CommandText = "INSERT INTO DocumentsNew (ContractID, ItemID, CategoryID, FileType, DocName, DocSize, Deleted) VALUES (1, @id, 3, 'pdf', 'SPH release', 8, 0); SELECT CAST(SCOPE_IDENTITY() AS int)"
            cmd.Parameters.AddWithValue("@id", driverId)
            releaseId = CInt(cmd.ExecuteScalar())
            cmd.CommandText = "INSERT INTO OBDAVIODocumentsDriver.dbo.Documents (DocumentID, DocBlob, DocSize, FileType) VALUES (@doc, @blob, 8, 'pdf')"
            cmd.Parameters.AddWithValue("@doc", releaseId)
            cmd.Parameters.AddWithValue("@blob", Text.Encoding.ASCII.GetBytes("%PDF-1.4"))
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO Employer (LegalName, DBAName, Address1, Address2, City, State, Zip, Phone1, Phone2, Fax, PrimaryContact, Email, Website, PreferredContactMethod, ThirdPartyProviderSource)
                VALUES ('Red River Freight', 'Red River Freight', '', '', '', 'TX', '', '', '', '', '', @mail, '', '', ''); SELECT CAST(SCOPE_IDENTITY() AS int)"
            cmd.Parameters.AddWithValue("@mail", employerEmail)
            employerId = CInt(cmd.ExecuteScalar())
        End Using
        GUI.FormsRegistration.Register()
        CType(GUI.FormRegistry.Get("MDI"), Form).Show() 'the window opens inside it, as in the program
        Dim host As New Form()
        Dim tab As New GUI.DriverEntry_EmploymentHistory()
        host.Controls.Add(tab)
        host.Show()
        tab.UpdatePerPermissions(Function(p) True)
        tab.SetValues(New Logic.Driver(driverId))
        DirectCast(tab.Controls.Find("btnNew", True)(0), Button).PerformClick()

        Dim history = GUI.My.MyProject.Forms.DriverEmploymentHistory
        Dim employer = DirectCast(history.Controls.Find("cmbEmployer", True)(0), ComboBox)
        employer.SelectedItem = employer.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = employerId)
        history.Controls.Find("txtPosition", True)(0).Text = "Driver"
        Dim release = DirectCast(history.Controls.Find("cmbDocSig", True)(0), ComboBox)
        release.SelectedItem = release.Items.OfType(Of GUI.ListItem).Single(Function(i) i.Value = releaseId)
        history.SaveItem()
        Dim historyId = history.Controls.Find("txtID", True)(0).Text
        Assert.NotEqual("", historyId)
        Assert.Equal(releaseId, DirectCast(release.SelectedItem, GUI.ListItem).Value)

        DirectCast(history.Controls.Find("TabControl1", True)(0), TabControl).SelectedIndex = 1 'SPH Investigation
        DirectCast(history.Controls.Find("btnSendEmailFirst", True)(0), Button).PerformClick()
        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT EmailBody FROM AutomationServer_EmailsSent WHERE EmailTo=@to AND AttachmentName='SPHRelease.pdf'", conn)
            cmd.Parameters.AddWithValue("@to", employerEmail)
            conn.Open()
            Assert.Contains($"SPHSubmittalForm.aspx?did={driverId}&pid={historyId}", CStr(cmd.ExecuteScalar()))
        End Using

        Using conn As New SqlConnection(Logic.Database.ConnectionString), cmd As New SqlCommand("SELECT CompanyName FROM DriverEmploymentHistory WHERE DriverID=@id", conn)
            cmd.Parameters.AddWithValue("@id", driverId)
            conn.Open()
            Assert.Equal("Red River Freight", cmd.ExecuteScalar())
        End Using
        tab.RefreshGrid()
        Assert.Equal(1, DirectCast(tab.Controls.Find("gvEmploymentHistory", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        history.Close()
        host.Close()
        Logic.User.Logout()
    End Sub

End Class
