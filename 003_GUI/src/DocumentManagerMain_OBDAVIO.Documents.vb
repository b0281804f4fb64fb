' Handles contract documents that live in two places. A DocumentsNew row in the main database
' holds the contract, category, subcategory, item, name and flags, while the bytes sit in a
' Documents table found through Database.DocumentMannagerConnectionString for the category's name.
' The category choice fills the subcategory list and the items from _itemSql, and LoadTree groups
' the contract's rows into category, subcategory and document nodes. LoadDocument fills the boxes
' and the Orig* values from a row; SaveDocument then writes the row, a log entry carrying those
' Orig* values, and the bytes.
Imports Logic
Imports System.Data.SqlClient

' The members the code-behind lost: the contract/category/item lists, the category tree, a document's load (row in
' DocumentsNew, file from the document store of its category), upload (Browse), save, delete and ExternalLoad, which the
' *Documents controls call to open the manager on their contract, category and item.
Partial Public Class DocumentManagerMain_OBDAVIO

    Private _filterCategoryId As Long
    Private _filterItemId As Long
    ''' <summary>
    ''' True while code changes the contract list, so its change handler neither resets the filters
    ''' nor blanks the form.
    ''' </summary>
    Private _filling As Boolean
    ''' <summary>
    ''' Set by _FillItems: whether the chosen category has an item list. When it has none,
    ''' SaveDocument stores item 0 whatever ddlExtraID holds.
    ''' </summary>
    Private _hasItems As Boolean
    Friend validator As New Validator

    ' The item each category's documents belong to (id -> description), as ExportFiles describes them.
    Private Shared ReadOnly _itemSql As New Dictionary(Of Long, String) From {
        {1, "SELECT ID, ISNULL(DriverName,'') + ' - ' + FORMAT(AccidentDate,'yyyy/MM/dd') FROM Accident WHERE ContractID=@ContractID ORDER BY AccidentDate DESC"},
        {3, "SELECT ID, ISNULL(LastName,'') + ', ' + ISNULL(FirstName,'') FROM Driver WHERE ContractID=@ContractID ORDER BY LastName, FirstName"},
        {4, "SELECT DrugAlcoholTest.ID, ISNULL(DriverName,'') + ' - ' + FORMAT(TestDate,'yyyy/MM/dd') + ' - ' + ISNULL(DrugAlcoholTestType.Name,'') FROM DrugAlcoholTest LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE ContractID=@ContractID ORDER BY TestDate DESC"},
        {6, "SELECT RegistrationDoc.ID, ISNULL(RegistrationDocType.Name,'') + ' - ' + CAST(RegistrationDoc.ID AS VARCHAR) FROM RegistrationDoc LEFT JOIN RegistrationDocType ON TypeID=RegistrationDocType.ID WHERE ContractID=@ContractID ORDER BY RegistrationDoc.ID"},
        {7, "SELECT ID, ISNULL(DriverName,'') + ' - ' + FORMAT(InspectionDate,'yyyy/MM/dd') FROM RoadsideInspection WHERE ContractID=@ContractID ORDER BY InspectionDate DESC"},
        {8, "SELECT Training.ID, ISNULL(TrainingTopic.Name,'') + ' - ' + ISNULL(Training.DriverName,'') FROM Training LEFT JOIN TrainingTopic ON TopicID=TrainingTopic.ID WHERE ContractID=@ContractID ORDER BY Training.ID"},
        {9, "SELECT ID, ISNULL(Unit,'') + ' - ' + ISNULL(UnitYear,'') + ' - ' + ISNULL(Make,'') + ' - ' + ISNULL(Model,'') FROM Vehicle WHERE ContractID=@ContractID ORDER BY Unit"},
        {15, "SELECT VSI.ID, FORMAT(VSI.ServiceDate,'yyyy/MM/dd') + ' - ' + ISNULL(Vehicle.Unit,'') FROM VehicleServiceItems VSI LEFT JOIN Vehicle ON VSI.VehicleID=Vehicle.ID WHERE VSI.ContractID=@ContractID ORDER BY VSI.ServiceDate DESC"}}

    ' The C# screens call these late-bound (My.Forms), which can't reach the extension methods of the same names.
    Public Sub ShowNormal()
        FormExtensions.ShowNormal(Me)
    End Sub

    Public Sub ShowModal(parent As Form)
        FormExtensions.ShowModal(Me, parent)
    End Sub

    Private Sub DocumentManagerMain_OBDAVIO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ExternalLoad may fill and select the lists before the form shows; the count test keeps
        ' Load from refilling them and losing those selections.
        If ddlServiceContract.Items.Count = 0 Then _FillLists()
    End Sub

    Private Sub _FillLists()
        ' Each list starts with an empty entry of id 0, which the required checks in SaveDocument
        ' reject. The flag mutes the contract handler while its list is cleared and refilled.
        _filling = True
        ddlServiceContract.Items.Clear()
        ddlServiceContract.Items.Add(New ListItem("", 0))
        ' For each contract, Value becomes the shown text and Key the id.
        ddlServiceContract.Items.AddRange(ServiceContract.ListAll().Select(Function(c) New ListItem(c.Value, c.Key)).ToArray)
        ddlCategory.Items.Clear()
        ddlCategory.Items.Add(New ListItem("", 0))
        ddlCategory.Items.AddRange(_List("SELECT ID, Name FROM DocumentCatagoriesNew ORDER BY Name", 0).ToArray)
        _filling = False
    End Sub

    Private Shared Function _List(sql As String, id As Long) As List(Of ListItem)
        Dim items As New List(Of ListItem)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = id
                cmd.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = id
                Using rdr = cmd.ExecuteReader
                    While rdr.Read
                        items.Add(New ListItem(rdr(1) & "", CInt(rdr(0))))
                    End While
                End Using
            End Using
        End Using
        Return items
    End Function

    ''' <summary>Opens the manager on a contract's documents of one category (and item), selecting the document if given.</summary>
    Public Sub ExternalLoad(contractId As Long, categoryId As Long, docId As Long, itemId As Long, subCategoryId As Long)
        ' Refilling the lists drops any earlier selection before the caller's filters are applied.
        _FillLists()
        _filterCategoryId = categoryId
        _filterItemId = itemId
        ' The contract is selected with its handler muted so the filters just set survive;
        ' LoadTree is then called directly instead.
        _filling = True
        ddlServiceContract.SelectId(contractId)
        _filling = False
        LoadTree()
        ' With a document id, the document's own row sets the category, subcategory and item.
        ' Otherwise a blank document is preset to the caller's ids, and the category comes first
        ' because its handler refills the item and subcategory lists.
        If docId > 0 Then
            LoadDocument(docId)
        Else
            _NewDocument()
            ddlCategory.SelectId(categoryId)
            ddlExtraID.SelectId(itemId)
            ddlSubCategory.SelectId(subCategoryId)
        End If
    End Sub

    ''' <summary>The category tree of the chosen contract: category, document type (subcategory), document.</summary>
    Public Sub LoadTree()
        tvDocs.Nodes.Clear()
        Dim contractId = ddlServiceContract.SelectedId
        ' With no contract chosen (the empty entry has id 0), the tree stays empty.
        If contractId <= 0 Then Return
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' Rows come sorted by category name, subcategory name, document name and id, and the
            ' grouping below relies on that order. Deleted rows are included only when the box is
            ' checked, and an empty search text matches every name.
            Using cmd As New SqlCommand("SELECT DocumentsNew.ID, DocumentsNew.CategoryID, ISNULL(DocumentCatagoriesNew.Name,'No Category') AS Cat,
                ISNULL(DocumentsNew.SubCategoryID,0) AS SubCatID, ISNULL(DocumentsSubCategory.Name,'No Category') AS SubCat, DocumentsNew.DocName, ISNULL(DocumentsNew.Deleted,0) AS Deleted
                FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID
                LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID
                WHERE DocumentsNew.ContractID=@ContractID AND (@CatID=0 OR DocumentsNew.CategoryID=@CatID) AND (@ItemID=0 OR DocumentsNew.ItemID=@ItemID)
                AND (@ShowDeleted=1 OR ISNULL(DocumentsNew.Deleted,0)=0) AND (@Search='' OR DocumentsNew.DocName LIKE '%' + @Search + '%')
                ORDER BY ISNULL(DocumentCatagoriesNew.Name,'No Category'), ISNULL(DocumentsSubCategory.Name,'No Category'), DocumentsNew.DocName, DocumentsNew.ID", cn)
                cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = contractId
                cmd.Parameters.Add(New SqlParameter("@CatID", SqlDbType.BigInt)).Value = _filterCategoryId
                cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = _filterItemId
                cmd.Parameters.Add(New SqlParameter("@ShowDeleted", SqlDbType.Bit)).Value = chkShowDeleted.Checked
                cmd.Parameters.Add(New SqlParameter("@Search", SqlDbType.VarChar)).Value = txtSearch.Text.Trim
                Using rdr = cmd.ExecuteReader
                    Dim catNode As TreeNode = Nothing, subNode As TreeNode = Nothing
                    While rdr.Read
                        ' A new category node starts whenever the name differs from the previous
                        ' row's, and the subcategory resets so each category gets its own
                        ' subcategory nodes. Example: rows (Driver, Licence, a), (Driver, Licence,
                        ' b), (Vehicle, No Category, c) give Driver with one Licence node holding
                        ' a and b, then Vehicle. Node keys are ids, so a document node's Name is
                        ' its id.
                        If catNode Is Nothing OrElse catNode.Text <> rdr("Cat") Then
                            catNode = tvDocs.Nodes.Add(rdr("CategoryID").ToString, rdr("Cat"))
                            subNode = Nothing
                        End If
                        If subNode Is Nothing OrElse subNode.Text <> rdr("SubCat") Then subNode = catNode.Nodes.Add(rdr("SubCatID").ToString, rdr("SubCat"))
                        ' Deleted documents, shown only with Show deleted checked, carry a
                        ' (DELETED) suffix.
                        subNode.Nodes.Add(rdr("ID").ToString, rdr("DocName") & If(CBool(rdr("Deleted")), " (DELETED)", ""))
                    End While
                End Using
            End Using
        End Using
        tvDocs.ExpandAll()
    End Sub

    ''' <summary>Shows a document's row and writes its file from the category's store to the temp folder; returns that file.</summary>
    Public Function LoadDocument(docId As Long) As String
        ' Stays empty when no row has the id or the store holds no file for it.
        Dim tmpFile As String = ""
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT DocumentsNew.*, ISNULL(DocumentCatagoriesNew.Name,'') AS Cat FROM DocumentsNew
                LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID WHERE DocumentsNew.ID=@ID", cn)
                cmd.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = docId
                Using rdr = cmd.ExecuteReader
                    If Not rdr.Read Then Return ""
                    ' Muting the contract handler keeps it from blanking the form and clearing the
                    ' filters while the document's own contract is selected.
                    _filling = True
                    ddlServiceContract.SelectId(JR.GetValue(rdr("ContractID")))
                    _filling = False
                    ' The category is set first, because its handler refills the subcategory and
                    ' item lists that are selected next.
                    ddlCategory.SelectId(JR.GetValue(rdr("CategoryID")))
                    ddlSubCategory.SelectId(JR.GetValue(rdr("SubCategoryID")))
                    ddlExtraID.SelectId(JR.GetValue(rdr("ItemID")))
                    txtDocID.Text = docId
                    txtOriginalCategoryID.Text = JR.GetValue(rdr("CategoryID"))
                    txtFileName.Text = rdr("DocName") & ""
                    txtFileType.Text = rdr("FileType") & ""
                    ' An empty full path means no new file is waiting, and SaveDocument reads
                    ' bytes only from this path.
                    txtFullFileName.Text = ""
                    txtNotes.Text = rdr("UploadNotes") & ""
                    chkDeleted.Checked = Not IsDBNull(rdr("Deleted")) AndAlso CBool(rdr("Deleted"))
                    chkReviewed.Checked = Not IsDBNull(rdr("DocReviewed")) AndAlso CBool(rdr("DocReviewed"))
                    txtReviewedBy.Text = rdr("DocReviewedBy") & ""
                    txtEntered.Text = rdr("EnteredBy") & " - " & rdr("EnteredDate")
                    ' The Orig* values keep the document as loaded, using the shown texts rather
                    ' than ids, for the log row of the next save. OrigCategory also names the
                    ' store the file is read from and, after a category change, the store it moves
                    ' out of.
                    OrigCategory = rdr("Cat") & ""
                    OrigSubCategory = _Chosen(ddlSubCategory)
                    OrigItem = _Chosen(ddlExtraID)
                    OrigNotes = txtNotes.Text
                    OrigDocName = txtFileName.Text
                    ' Kept as the text True or False.
                    OrigDeleted = chkDeleted.Checked.ToString
                End Using
            End Using
        End Using
        ' The bytes are read from the store named by the category after the main connection has
        ' closed.
        Dim blob = _ReadBlob(OrigCategory, docId)
        If blob IsNot Nothing Then
            ' Example: document 42 of type pdf is written to <temp>\42.pdf, replacing any earlier
            ' copy.
            tmpFile = IO.Path.Combine(IO.Path.GetTempPath(), docId & "." & txtFileType.Text)
            IO.File.WriteAllBytes(tmpFile, blob)
            _Show(tmpFile)
        End If
        Return tmpFile
    End Function

    ' The chosen entry's name (a list's Text is empty while the window has not been shown).
    Private Shared Function _Chosen(ddl As ComboBox) As String
        Return If(ddl.SelectedItem Is Nothing, "", ddl.SelectedItem.ToString)
    End Function

    ''' <summary>
    ''' Returns Nothing for a missing row or a null blob, which LoadDocument and SaveDocument treat
    ''' as no file.
    ''' </summary>
    Private Shared Function _ReadBlob(category As String, docId As Long) As Byte()
        Using cn As New SqlConnection(Database.DocumentMannagerConnectionString(category))
            cn.Open()
            Using cmd As New SqlCommand("SELECT DocBlob FROM Documents WHERE DocumentID=@DocID", cn)
                cmd.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = docId
                Dim blob = cmd.ExecuteScalar()
                Return If(blob Is Nothing OrElse IsDBNull(blob), Nothing, CType(blob, Byte()))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A viewer error is swallowed, so loading or choosing a file still completes.
    ''' </summary>
    Private Sub _Show(file As String)
        Try
            wbDoc.Navigate(file)
        Catch ex As Exception
            ' no browser engine on this machine: the file stays in the temp folder
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the document boxes and the Orig* values so the next save inserts a new row; the
    ''' contract, category, subcategory and item choices stay as they are.
    ''' </summary>
    Private Sub _NewDocument()
        txtDocID.Text = ""
        txtOriginalCategoryID.Text = ""
        txtFileName.Text = ""
        txtFullFileName.Text = ""
        txtFileType.Text = ""
        txtFriendlyName.Text = ""
        txtNotes.Text = ""
        txtEntered.Text = ""
        txtReviewedBy.Text = ""
        chkDeleted.Checked = False
        chkReviewed.Checked = False
        OrigCategory = "" : OrigSubCategory = "" : OrigItem = "" : OrigNotes = "" : OrigDocName = "" : OrigDeleted = ""
    End Sub

    ''' <summary>Takes a file to upload: its name and type into the boxes, the file into the viewer.</summary>
    Public Sub UploadFile(path As String)
        ' Only the path is kept; SaveDocument reads the bytes when saving. The name keeps its
        ' extension, and the type is that extension in lower case without the dot.
        txtFullFileName.Text = path
        txtFileName.Text = IO.Path.GetFileName(path)
        txtFileType.Text = IO.Path.GetExtension(path).TrimStart("."c).ToLower
        _Show(path)
    End Sub

    ''' <summary>Saves the document: a new one (row and file) or the edits of the shown one; False (nothing saved) when the
    ''' contract, the category or the file is missing.</summary>
    Public Function SaveDocument() As Boolean
        ' Every failed check sets its own error, so all problems show together before the function
        ' returns False.
        validator.Clear()
        If ddlServiceContract.SelectedId <= 0 Then validator.SetError(ddlServiceContract, "required")
        If ddlCategory.SelectedId <= 0 Then validator.SetError(ddlCategory, "required")
        ' A new document (empty id box) needs an existing file, while an edit may be saved without
        ' one.
        If txtDocID.Text = "" AndAlso Not IO.File.Exists(txtFullFileName.Text) Then validator.SetError(btnUpload, "browse for the file to upload")
        If validator.HasErrors() Then Return False
        ' Nothing means no new file: the stored bytes stay, and on update FileType and DocSize
        ' keep their old values.
        Dim blob As Byte() = If(IO.File.Exists(txtFullFileName.Text), IO.File.ReadAllBytes(txtFullFileName.Text), Nothing)
        Dim docId As Long
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("", cn)
            cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ddlServiceContract.SelectedId
            cmd.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = ddlCategory.SelectedId
            cmd.Parameters.Add(New SqlParameter("@SubCategoryID", SqlDbType.BigInt)).Value = ddlSubCategory.SelectedId
            ' Categories without an item list always store item 0.
            cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = If(_hasItems, ddlExtraID.SelectedId, 0)
            cmd.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = txtFileName.Text
            cmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = txtFileType.Text
            cmd.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = txtNotes.Text
            cmd.Parameters.Add(New SqlParameter("@Deleted", SqlDbType.Bit)).Value = chkDeleted.Checked
            cmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = If(blob Is Nothing, 0, blob.Length)
            cmd.Parameters.Add(New SqlParameter("@By", SqlDbType.VarChar)).Value = User.current.username
            ' An empty id box means an insert, which always stores Deleted as 0 and returns the
            ' new id through SCOPE_IDENTITY.
            If txtDocID.Text = "" Then
                cmd.CommandText = "INSERT INTO DocumentsNew (ContractID,ItemID,CategoryID,SubCategoryID,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,Deleted)
                    VALUES (@ContractID,@ItemID,@CategoryID,@SubCategoryID,@FileType,@DocName,@DocSize,GETDATE(),@By,GETDATE(),@By,@UploadNotes,0);SELECT SCOPE_IDENTITY();"
                docId = CLng(cmd.ExecuteScalar())
            Else
                docId = CLng(txtDocID.Text)
                ' Example: an edit with no new file runs ...EditedBy=@By WHERE ID=@ID, leaving
                ' FileType and DocSize as stored.
                cmd.CommandText = "UPDATE DocumentsNew SET ContractID=@ContractID,ItemID=@ItemID,CategoryID=@CategoryID,SubCategoryID=@SubCategoryID,DocName=@DocName,
                    UploadNotes=@UploadNotes,Deleted=@Deleted,EditedDate=GETDATE(),EditedBy=@By" & If(blob Is Nothing, "", ",FileType=@FileType,DocSize=@DocSize") & " WHERE ID=@ID"
                cmd.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = docId
                cmd.ExecuteNonQuery()
            End If
            ' The log row reuses the command's @ContractID and @By. txtDocID still holds its value
            ' from before the save, so an empty box logs Upload and a filled one logs Edit.
            cmd.CommandText = "INSERT INTO DocumentsNewLog (ContractId,DocumentID,EditAction,EditBy,EditDate,EditSource,OrigCategory,OrigDocName,OrigItem,OrigNotes,OrigSubCategory)
                VALUES (@ContractID,@LogDocID,@Action,@By,GETDATE(),'Document Manager',@OrigCategory,@OrigDocName,@OrigItem,@OrigNotes,@OrigSubCategory)"
            cmd.Parameters.Add(New SqlParameter("@LogDocID", SqlDbType.BigInt)).Value = docId
            cmd.Parameters.Add(New SqlParameter("@Action", SqlDbType.VarChar)).Value = If(txtDocID.Text = "", "Upload", "Edit")
            cmd.Parameters.Add(New SqlParameter("@OrigCategory", SqlDbType.VarChar)).Value = OrigCategory
            cmd.Parameters.Add(New SqlParameter("@OrigDocName", SqlDbType.VarChar)).Value = OrigDocName
            cmd.Parameters.Add(New SqlParameter("@OrigItem", SqlDbType.VarChar)).Value = OrigItem
            cmd.Parameters.Add(New SqlParameter("@OrigNotes", SqlDbType.VarChar)).Value = OrigNotes
            cmd.Parameters.Add(New SqlParameter("@OrigSubCategory", SqlDbType.VarChar)).Value = OrigSubCategory
            cmd.ExecuteNonQuery()
        End Using
        ' The file lives in the store of its category: a changed category whose store differs takes its file along.
        Dim storeNow = Database.DocumentMannagerConnectionString(_Chosen(ddlCategory))
        ' With no new file but a category whose store differs from the old one's, the file is read
        ' from the old store, removed there, and written to the new store below. A new document
        ' has an empty OrigCategory and always carries a file, so it skips this step.
        If blob Is Nothing AndAlso OrigCategory <> "" AndAlso Database.DocumentMannagerConnectionString(OrigCategory) <> storeNow Then
            blob = _ReadBlob(OrigCategory, docId)
            _WriteBlob(Database.DocumentMannagerConnectionString(OrigCategory), docId, Nothing)
        End If
        ' A new or moved file replaces whatever the store held for the id.
        If blob IsNot Nothing Then _WriteBlob(storeNow, docId, blob)
        ' Reloading shows the saved state and resets the Orig* values for the next save.
        LoadTree()
        LoadDocument(docId)
        Return True
    End Function

    ' Replaces the document's file in a store (none when blob is Nothing).
    Private Sub _WriteBlob(store As String, docId As Long, blob As Byte())
        Using cn As New SqlConnection(store)
            cn.Open()
            Using cmd As New SqlCommand("DELETE FROM Documents WHERE DocumentID=@DocumentID", cn)
                cmd.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = docId
                cmd.ExecuteNonQuery()
                If blob Is Nothing Then Return
                cmd.CommandText = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
                cmd.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = blob
                cmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = blob.Length
                cmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = txtFileType.Text
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Sub ddlServiceContract_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlServiceContract.SelectedIndexChanged
        ' Ignored while code selects a contract. A user's pick drops the filters, blanks the
        ' document, and reloads the tree and items.
        If _filling Then Return
        _filterCategoryId = 0
        _filterItemId = 0
        _NewDocument()
        LoadTree()
        _FillItems()
    End Sub

    Private Sub ddlCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlCategory.SelectedIndexChanged
        ' Rebuilt with the empty id-0 entry first, then the subcategories of the chosen category.
        ddlSubCategory.Items.Clear()
        ddlSubCategory.Items.Add(New ListItem("", 0))
        ddlSubCategory.Items.AddRange(_List("SELECT ID, Name FROM DocumentsSubCategory WHERE CategoryId=@CategoryID ORDER BY Name", ddlCategory.SelectedId).ToArray)
        _FillItems()
    End Sub

    ' The items of the chosen category in the chosen contract (drivers, vehicles, tests...); hidden for categories without items.
    Private Sub _FillItems()
        Dim catId As Long = ddlCategory.SelectedId
        ' Categories 16 and 17 use category 3's item query; for example, choosing 17 lists the
        ' contract's drivers.
        If catId = 16 OrElse catId = 17 Then catId = 3
        Dim hasItems = _itemSql.ContainsKey(catId)
        _hasItems = hasItems
        ddlExtraID.Items.Clear()
        ddlExtraID.Items.Add(New ListItem("", 0))
        ' Items load only once a contract is chosen; until then the list holds just the empty
        ' entry.
        If hasItems AndAlso ddlServiceContract.SelectedId > 0 Then ddlExtraID.Items.AddRange(_List(_itemSql(catId), ddlServiceContract.SelectedId).ToArray)
        ddlExtraID.Visible = hasItems
        lblExtraId.Visible = hasItems
    End Sub

    Private Sub tvDocs_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvDocs.AfterSelect
        ' Only level-2 nodes are documents, and their Name holds the id; category and subcategory
        ' nodes load nothing.
        If e.Node.Level = 2 Then LoadDocument(CLng(e.Node.Name))
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then UploadFile(OpenFileDialog1.FileName)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SaveDocument()
        Catch ex As Exception
            Me.HandleException("An Error Occurred while Saving the Document", ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Marks the shown document Deleted and saves it the way the Save button does, so the row
        ' remains, is logged as an Edit, and appears only with Show deleted checked.
        If txtDocID.Text = "" Then Return
        chkDeleted.Checked = True
        btnSave_Click(sender, e)
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        _NewDocument()
    End Sub

    ''' <summary>
    ''' Checking or clearing Show deleted reloads the tree at once through this handler.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click, chkShowDeleted.CheckedChanged
        LoadTree()
    End Sub

    Private Sub btnExpandAll_Click(sender As Object, e As EventArgs) Handles btnExpandAll.Click
        tvDocs.ExpandAll()
    End Sub

    Private Sub btnCollapseAll_Click(sender As Object, e As EventArgs) Handles btnCollapseAll.Click
        tvDocs.CollapseAll()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ' The export tab's button (ExportFiles in DocumentManagerMain_OBDAVIO.Export.vb).
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Export needs a location and takes the chosen contract plus the category, item and
        ' subcategory ids from the export tab's boxes, each passed through JR.GetValue.
        If txtExportLocation.Text <> "" Then ExportFiles(txtExportLocation.Text, ddlServiceContract.SelectedId, JR.GetValue(txtExportCatID.Text), JR.GetValue(txtExportItemID.Text), JR.GetValue(txtExportSubCatID.Text))
    End Sub
End Class
