' Shows a registration item's documents as a tree (category, then subcategory, then document) and
' displays the one selected in a browser control. Loading the control runs LoadDocuments, which
' reads the list from the main database for the contract id and registration document id shared by
' RegistrationDocumentEntry and for the MDI's registration category. Picking a document node runs
' LoadDocument, which reads the document's bytes from the document manager database, writes them
' to a temp file and navigates the browser to it. Only the last temp file is remembered: it is
' deleted before the next one is written and when the control is disposed. The hidden document id
' box tells the button which document to open in the document manager.
Imports System.Data.SqlClient
Imports System.IO

' Translated from 002_GUI/src/RegistrationDocuments.Designer.cs (left out): the registration document window's
' documents tab reads the window's shared ids, and the window hosts it, so both are built in the VB program.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class RegistrationDocuments
    Inherits UserControl

    ''' <summary>
    ''' Hidden; holds the id of the document on display, or "" when there is none, and
    ''' btnToDriverDocs reads it.
    ''' </summary>
    Friend WithEvents txtDocID As TextBox
    Friend WithEvents txtFileType As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents wbDoc As WebBrowser
    Friend WithEvents btnToDriverDocs As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tvDocs As TreeView

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
            ' In the Finally, so the last temp file is removed even when disposing the components
            ' throws.
            If disposing Then DeleteLastTempFile()
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtDocID = New TextBox()
        Me.txtFileType = New TextBox()
        Me.GroupBox2 = New GroupBox()
        Me.wbDoc = New WebBrowser()
        Me.btnToDriverDocs = New Button()
        Me.GroupBox1 = New GroupBox()
        Me.tvDocs = New TreeView()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDocID
        '
        Me.txtDocID.Location = New System.Drawing.Point(295, 11)
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.Size = New System.Drawing.Size(68, 20)
        Me.txtDocID.TabIndex = 409
        Me.txtDocID.Visible = False
        '
        'txtFileType
        '
        Me.txtFileType.Location = New System.Drawing.Point(369, 11)
        Me.txtFileType.Name = "txtFileType"
        Me.txtFileType.Size = New System.Drawing.Size(96, 20)
        Me.txtFileType.TabIndex = 408
        Me.txtFileType.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.GroupBox2.Controls.Add(Me.wbDoc)
        Me.GroupBox2.Location = New System.Drawing.Point(289, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(661, 487)
        Me.GroupBox2.TabIndex = 407
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Document Viewer"
        '
        'wbDoc
        '
        Me.wbDoc.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.wbDoc.Location = New System.Drawing.Point(6, 19)
        Me.wbDoc.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDoc.Name = "wbDoc"
        Me.wbDoc.Size = New System.Drawing.Size(649, 462)
        Me.wbDoc.TabIndex = 395
        '
        'btnToDriverDocs
        '
        Me.btnToDriverDocs.Location = New System.Drawing.Point(818, 4)
        Me.btnToDriverDocs.Name = "btnToDriverDocs"
        Me.btnToDriverDocs.Size = New System.Drawing.Size(132, 27)
        Me.btnToDriverDocs.TabIndex = 406
        Me.btnToDriverDocs.Text = "To Document Manager"
        Me.btnToDriverDocs.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.GroupBox1.Controls.Add(Me.tvDocs)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 521)
        Me.GroupBox1.TabIndex = 405
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Documents"
        '
        'tvDocs
        '
        Me.tvDocs.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.tvDocs.Location = New System.Drawing.Point(6, 19)
        Me.tvDocs.Name = "tvDocs"
        Me.tvDocs.Size = New System.Drawing.Size(268, 496)
        Me.tvDocs.TabIndex = 0
        '
        'RegistrationDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.Controls.Add(Me.txtDocID)
        Me.Controls.Add(Me.txtFileType)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnToDriverDocs)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "RegistrationDocuments"
        Me.Size = New System.Drawing.Size(975, 546)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Path of the temp file now shown in the browser; Nothing when there is none.
    ''' </summary>
    Private _lastTempFile As String

    Private Sub DeleteLastTempFile()
        If _lastTempFile Is Nothing Then Return
        ' A file that cannot be deleted yet is left alone and its path kept, so the next call
        ' tries again.
        Try
            File.Delete(_lastTempFile)
            _lastTempFile = Nothing
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Private Sub RegistrationDocuments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDocuments()
    End Sub

    Public Sub LoadDocuments()
        Dim sql As String
        Dim command As New SqlCommand()
        Dim reader As SqlDataReader
        Dim connection As New SqlConnection(Logic.Database.ConnectionString)
        Dim category As String = ""
        Dim lastCategory As String = ""
        Dim subCategory As String = ""
        ' Rows come sorted by category, subcategory and name, so a new tree node is started only
        ' when a value differs from the previous row's; the two indexes point at the current
        ' category node and its current subcategory node.
        Dim lastSubCategory As String = ""
        Dim categoryIndex As Integer = -1
        Dim subCategoryIndex As Short = -1
        Try
            connection.Open()
            command.Connection = connection
            sql = "SELECT DocumentsNew.ID AS ID,DocumentCatagoriesNew.Name AS Category,ISNULL(DocumentsSubCategory.Name,'') AS SubCategory, DocumentsNew.FileType,DocumentsNew.DocName,DocumentsNew.CategoryID,ISNULL(DocumentsNew.SubcategoryID,0) AS SubcategoryID,ISNULL(Deleted,0) AS Deleted"
            sql += " FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID"
            ' The WHERE keeps a single CategoryID, so the tree holds at most one category node.
            sql += " WHERE DocumentsNew.ContractID=@ContractID AND DocumentsNew.CategoryID=@CategoryID AND ItemID=@ItemID And (ISNULL(Deleted,0) = 0)"
            sql += " ORDER BY DocumentCatagoriesNew.Name,DocumentsSubCategory.Name,DocumentsNew.DocName"
            command.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = RegistrationDocumentEntry._ContractId
            command.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = RegistrationDocumentEntry._RegistrationDocumentId
            command.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = My.Forms.MDI.DocCategoryID_Registration
            command.CommandText = sql
            reader = command.ExecuteReader()
            ' Cleared only once the reader is open, so a failed query leaves the old tree in
            ' place.
            tvDocs.Nodes.Clear()
            While reader.Read()
                category = CStr(reader("Category"))
                ' A document with no subcategory is filed under "No Category"; the ORDER BY puts
                ' NULL subcategory names first.
                subCategory = CStr(IIf(reader("SubCategory") <> "", reader("SubCategory"), "No Category"))
                If category <> lastCategory Then
                    tvDocs.Nodes.Add(CStr(reader("CategoryID")), category)
                    categoryIndex += 1
                    subCategoryIndex = -1
                End If
                ' A new category also starts a new subcategory node: rows (A, none, d1), (A, X,
                ' d2), (B, X, d3) give A with No Category(d1) and X(d2), then B with X(d3).
                If subCategory <> lastSubCategory Or category <> lastCategory Then
                    tvDocs.Nodes(categoryIndex).Nodes.Add(CStr(reader("SubCategoryID")), subCategory)
                    subCategoryIndex += 1
                End If
                Dim docDescription As String = CStr(reader("DocName") & IIf(CBool(reader("Deleted")), " (DELETED)", ""))
                ' Document nodes are keyed by document id, which tvDocs_AfterSelect reads back
                ' from Node.Name.
                tvDocs.Nodes(categoryIndex).Nodes(subCategoryIndex).Nodes.Add(CStr(reader("ID")), docDescription)
                lastCategory = category
                lastSubCategory = subCategory
            End While
            reader.Close()
            tvDocs.ExpandAll()
        Catch ex As Exception
            Me.HandleException("An Error Occurred while Loading Documents", ex)
        Finally
            connection.Close()
        End Try
    End Sub

    Private Sub LoadDocument(DocID As String)
        Dim command As New SqlCommand()
        Dim reader As SqlDataReader
        ' The document bytes come from the document manager's database for this section, not from
        ' the main database used by LoadDocuments.
        Dim connection As New SqlConnection(CStr(Logic.Database.DocumentMannagerConnectionString("Carrier Registration & Permits")))
        txtDocID.Text = ""
        Try
            connection.Open()
            Cursor.Current = Cursors.WaitCursor
            command.Connection = connection
            wbDoc.Hide()
            ' Blanks the browser and pumps messages every 100 ms until it is done, so the previous
            ' temp file is no longer shown when it is deleted next.
            wbDoc.Navigate("about:blank")
            While wbDoc.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
                System.Threading.Thread.Sleep(100)
            End While
            DeleteLastTempFile()
            wbDoc.Show()
            ' "" skips the lookup and leaves the viewer blank.
            If DocID <> "" Then
                command.CommandText = "SELECT * FROM Documents WHERE DocumentID=@ID"
                command.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = DocID
                reader = command.ExecuteReader()
                If reader.Read() Then
                    txtDocID.Text = CStr(reader("DocumentID"))
                    ' The temp file is named after the document id and file type, so DocumentID
                    ' 1234 with FileType pdf becomes 1234.pdf in the temp folder.
                    Dim tempFile As String = CStr(Path.GetTempPath() & reader("DocumentID") & "." & reader("FileType"))
                    Dim docBlob As Byte() = CType(reader("DocBlob"), Byte())
                    Dim memoryStream As New MemoryStream(docBlob)
                    Dim fileStream As New FileStream(tempFile, FileMode.Create, FileAccess.Write)
                    Try
                        memoryStream.WriteTo(fileStream)
                    Finally
                        fileStream.Close()
                        memoryStream.Close()
                    End Try
                    ' Recorded only after the file was written, so DeleteLastTempFile never points
                    ' at a file that failed to be created.
                    _lastTempFile = tempFile
                    wbDoc.Navigate(tempFile)
                End If
                reader.Close()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Me.HandleException("An Error Occurred while Loading the Document", ex)
        Finally
            connection.Close()
        End Try
    End Sub

    Private Sub tvDocs_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvDocs.AfterSelect
        ' Level 0 is the category, level 1 the subcategory, level 2 a document.
        If e.Node.Level = 2 Then
            Dim DocID As String = e.Node.Name
            If DocID <> "" Then LoadDocument(DocID)
        Else
            txtDocID.Text = ""
            ' A category or subcategory node blanks the viewer; "0" is looked up and normally
            ' finds no document, so txtDocID stays empty.
            LoadDocument(CStr(0))
        End If
    End Sub

    Private Sub btnToDriverDocs_Click(sender As Object, e As EventArgs) Handles btnToDriverDocs.Click
        ' With a document shown, the viewer is blanked before the document manager opens on that
        ' document; otherwise the manager opens on the registration item with document 0.
        If txtDocID.Text <> "" Then
            wbDoc.Hide()
            wbDoc.Navigate("about:blank")
            While wbDoc.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
                System.Threading.Thread.Sleep(100)
            End While
            wbDoc.Show()
            My.Forms.DocumentManagerMain_OBDAVIO.ShowNormal()
            My.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(RegistrationDocumentEntry._ContractId, My.Forms.MDI.DocCategoryID_Registration, CLng(txtDocID.Text), RegistrationDocumentEntry._RegistrationDocumentId, 0)
        Else
            My.Forms.DocumentManagerMain_OBDAVIO.ShowNormal()
            My.Forms.DocumentManagerMain_OBDAVIO.ExternalLoad(RegistrationDocumentEntry._ContractId, My.Forms.MDI.DocCategoryID_Registration, 0, RegistrationDocumentEntry._RegistrationDocumentId, 0)
        End If
    End Sub
End Class
