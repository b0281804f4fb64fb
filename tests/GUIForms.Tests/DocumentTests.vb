' Checks that the document windows save uploaded files, list them in their trees and give the same
' bytes back. Each window is reached through GUI.FormRegistry after registration, as the
' application opens it. Every test makes its own rows and temp files, so the tests do not depend
' on each other. The constructor signs in only when no user is current and registers the forms
' again, so all tests share one login. _TempFile makes the files to upload, and _DocNodes flattens
' a window's three-level document tree to its leaf nodes so a saved document can be found by id.
Imports System.Data.SqlClient
Imports Xunit

'The document managers and the registration document window, against the SQL stand-in (contract 1 is seeded).
Public Class DocumentTests

    Public Sub New()
        ' Login goes inside Assert.True, so a failed sign-in stops the test at once instead of
        ' failing later inside a form.
        If Logic.User.current Is Nothing Then Assert.True(Logic.User.Login("admin", "admin"))
        GUI.FormsRegistration.Register()
    End Sub

    Private Shared Function _TempFile(name As String, content As String) As String
        ' The 32-digit "N" GUID prefix makes each path unique, while the path still ends with the
        ' given name, which later checks match by suffix through EndsWith or "*-license.txt".
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & "-" & name)
        IO.File.WriteAllText(path, content)
        Return path
    End Function

    Private Shared Function _DocNodes(tree As TreeView) As List(Of TreeNode)
        ' Only third-level nodes come back: top nodes and their children are skipped. So a
        ' document must sit under root, then category, then subcategory to be found.
        Return tree.Nodes.Cast(Of TreeNode).SelectMany(Function(c) c.Nodes.Cast(Of TreeNode)).SelectMany(Function(s) s.Nodes.Cast(Of TreeNode)).ToList()
    End Function

    <Fact>
    Public Sub RegistrationDocumentUploadedThroughTheManagerIsListedInItsWindow()
        Dim reg As New Logic.RegistrationDoc With {.contractID = 1, .typeId = 1, .expDate = New Date(2027, 1, 31)}
        ' The registration document is saved first so that reg.id exists to pass as the manager's
        ' item.
        reg.Save("admin")

        'as the registration window's documents tab does: the manager opened on contract, category and item
        Dim manager As Object = GUI.FormRegistry.Get("DocumentManagerMain_OBDAVIO")
        ' The call goes through Object, so ExternalLoad binds late at run time, the way the
        ' registration window's tab reaches the manager.
        manager.ExternalLoad(1L, 6L, 0L, CLng(reg.id), 0L)
        Dim typed = CType(manager, GUI.DocumentManagerMain_OBDAVIO)
        ' With no file uploaded yet, SaveDocument must refuse and return False.
        Assert.False(typed.SaveDocument())
        typed.UploadFile(_TempFile("ifta.txt", "IFTA permit 2027"))
        Assert.True(typed.SaveDocument())
        ' The id the save assigned is read back from txtDocID; the tree uses it as the node Name.
        Dim docId = CLng(typed.txtDocID.Text)
        Assert.Contains(_DocNodes(typed.tvDocs), Function(n) n.Name = docId.ToString AndAlso n.Text.EndsWith("ifta.txt"))
        ' LoadDocument returns a file path, and the file's text must equal what was uploaded.
        Assert.Equal("IFTA permit 2027", IO.File.ReadAllText(typed.LoadDocument(docId)))

        Dim entry As Object = GUI.FormRegistry.Get("RegistrationDocumentEntry")
        entry.LoadById(reg.id)
        Dim window = CType(entry, GUI.RegistrationDocumentEntry)
        ' _ContractId is Shared, so this reads the value LoadById stored for every instance of the
        ' window.
        Assert.Equal(1L, GUI.RegistrationDocumentEntry._ContractId)
        ' The documents tab is filled explicitly before its tree is searched.
        window.RegistrationDocuments1.LoadDocuments()
        Assert.Contains(_DocNodes(window.RegistrationDocuments1.tvDocs), Function(n) n.Name = docId.ToString)
    End Sub

    <Fact>
    Public Sub DocumentMovedToTheDriverCategoryTakesItsFileToTheDriverStore()
        Dim manager As New GUI.DocumentManagerMain_OBDAVIO()
        manager.ExternalLoad(1L, 9L, 0L, 0L, 0L)
        manager.UploadFile(_TempFile("license.txt", "CDL copy"))
        Assert.True(manager.SaveDocument())
        Dim docId = CLng(manager.txtDocID.Text)

        ' The category list item with Value 3 is picked, and the second save must succeed after
        ' the change.
        manager.ddlCategory.SelectedItem = manager.ddlCategory.Items.Cast(Of GUI.ListItem).First(Function(i) i.Value = 3)
        Assert.True(manager.SaveDocument())
        ' The row is looked up through the Driver document connection string, so it must now exist
        ' in that store, and the file must still load afterward.
        Using cn As New SqlConnection(Logic.Database.DocumentMannagerConnectionString("Driver"))
            cn.Open()
            Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Documents WHERE DocumentID=@ID", cn)
            cmd.Parameters.AddWithValue("@ID", docId)
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
        Assert.Equal("CDL copy", IO.File.ReadAllText(manager.LoadDocument(docId)))
    End Sub

    'Export puts a driver's document and web application pages in the folder named for the driver, who has no middle name or suffix.
    <Fact>
    Public Sub ExportPutsADriversFilesInTheDriversFolder()
        ' A fresh contract and driver keep the export folder unique to this test.
        Dim contractId = DriverEntryTests.NewContract()
        Dim driver As New Logic.Driver With {.contractID = contractId, .firstName = "Ann", .lastName = "Export"}
        driver.Save("admin", 1)
        Dim page As New IO.MemoryStream()
        Using pdf As New PdfSharp.Pdf.PdfDocument()
            pdf.AddPage()
            pdf.Save(page, False)
        End Using
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("INSERT INTO web_DriverApplication (status) VALUES ('completed'); SELECT CAST(SCOPE_IDENTITY() AS int)", cn)
            ' ExecuteScalar runs the application insert and returns its new id, which is bound as
            ' @a before the same command gets its second batch.
            cmd.Parameters.AddWithValue("@a", CInt(cmd.ExecuteScalar()))
            cmd.Parameters.AddWithValue("@d", driver.id)
            cmd.Parameters.AddWithValue("@pdf", page.ToArray())
            ' MiddleName and Suffix are forced to NULL, so the folder name comes from the last and
            ' first names alone.
            cmd.CommandText = "INSERT INTO web_DriverApplicationPdf (appId, pageFileName, pdfData) VALUES (@a, 'Agreement.aspx', @pdf); UPDATE Driver SET MiddleName=NULL, Suffix=NULL, WebAppId=@a WHERE ID=@d"
            cmd.ExecuteNonQuery()
        End Using
        Dim manager As New GUI.DocumentManagerMain_OBDAVIO()
        manager.ExternalLoad(contractId, 3L, 0L, driver.id, 0L)
        manager.UploadFile(_TempFile("license.txt", "CDL copy"))
        Assert.True(manager.SaveDocument())

        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' The form is shown and the export tab selected before its controls are driven, as a user
        ' would do.
        manager.Show()
        manager.TabControl1.SelectedTab = manager.TabPage2
        ' The export location ends in a path separator.
        manager.txtExportLocation.Text = folder & "\"
        ' The export click is expected to leave Closing with nothing to report.
        Assert.Equal("", CompanySettingsTests.Closing(Sub() manager.btnExport.PerformClick()))
        manager.Close()
        ' The expected folder is the last name, an underscore, a space and then the first name,
        ' under a Driver folder.
        Dim driverFolder = IO.Path.Combine(folder, "Driver", "Export_ Ann")
        ' The search is recursive, and exactly one uploaded copy may land anywhere below the
        ' driver's folder.
        Assert.Single(IO.Directory.GetFiles(driverFolder, "*-license.txt", IO.SearchOption.AllDirectories))
        ' The web application pages are expected as one PDF named AllAppDocs- followed by the
        ' driver id.
        Assert.True(IO.File.Exists(IO.Path.Combine(driverFolder, "Web Application", "AllAppDocs-" & driver.id & ".pdf")))
    End Sub

    <Fact>
    Public Sub OldDocumentManagerUploadsListsAndSavesAnItemsFile()
        Dim manager As Object = GUI.FormRegistry.Get("DocumentManager")
        ' Random.Next excludes its upper bound, so ids run from 100000 to 899999. A random item
        ' makes it likely the list starts empty.
        Dim customerId = New Random().Next(100000, 900000)
        manager.LoadFor("Customer", customerId)
        Dim typed = CType(manager, GUI.DocumentManager)
        Assert.Equal(0, typed.lstDocs.Items.Count)
        ' Upload returns the new document's id, which SaveTo then uses.
        Dim id As Integer = manager.Upload(_TempFile("contract.txt", "signed contract"))
        Assert.Equal(1, typed.lstDocs.Items.Count)

        ' GetTempFileName creates an empty file, which SaveTo must overwrite with the stored
        ' content.
        Dim copy = IO.Path.GetTempFileName()
        typed.SaveTo(id, copy)
        Assert.Equal("signed contract", IO.File.ReadAllText(copy))
    End Sub

    <Fact>
    Public Sub OnsiteContractTemplateSavesTheUsersTemplate()
        Dim frm = CType(GUI.FormRegistry.Get("OnsiteContractReportTemplateEntry"), Form)
        frm.Show()
        ' Find with searchAllChildren True reaches controls nested in containers; the first match
        ' is used.
        frm.Controls.Find("txtOutlook", True)(0).Text = "C:\Outlook\Onsite"
        CType(frm.Controls.Find("btnSave", True)(0), Button).PerformClick()
        frm.Close()
        ' A new OnsiteContractTemplate reads the value back, so the saved value must have been
        ' persisted, not just held by the form.
        Assert.Equal("C:\Outlook\Onsite", New Logic.OnsiteContractTemplate().OutlookLocation)
    End Sub
End Class
