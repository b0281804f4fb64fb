' Keeps files for one item in the main database, each file a row of the documents table tied to
' its item by a DocumentMap row that holds the item's type name and id. LoadFor has to run first,
' because it stores the type and id that Upload reuses for the map row and for relisting. The list
' holds ListItem entries carrying document ids, which the Open and Save As buttons read through
' _SelectedId and pass to SaveTo. SaveTo writes the stored bytes to a path: a temp file for Open,
' a user-chosen file for Save As.
Imports System.Data.SqlClient

''' <summary>
''' The first document manager: the files kept for one item (a customer, a prospect contact, a training...) in the
''' main database's documents table, tied to the item by DocumentMap (MapType, MapID). LoadFor lists them; Upload adds
''' a file, Open shows one, Save As copies one to disk. Opened by the client window, the prospect's contacts and training.
''' </summary>
Public Class DocumentManager
    Inherits Form

    ''' <summary>
    ''' Both are set by LoadFor and reused by Upload, so a new file is mapped to the same item and
    ''' the list is refreshed for it.
    ''' </summary>
    Private _mapType As String = ""
    Private _mapId As Integer

    Friend WithEvents lstDocs As New ListBox With {.Location = New Point(12, 12), .Size = New Size(360, 240), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents btnUpload As New Button With {.Text = "Upload", .Location = New Point(12, 262), .Size = New Size(80, 26), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
    Friend WithEvents btnOpen As New Button With {.Text = "Open", .Location = New Point(98, 262), .Size = New Size(80, 26), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
    Friend WithEvents btnSaveAs As New Button With {.Text = "Save As", .Location = New Point(184, 262), .Size = New Size(80, 26), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
    Friend WithEvents btnClose As New Button With {.Text = "Close", .Location = New Point(292, 262), .Size = New Size(80, 26), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}

    Public Sub New()
        Me.Text = "Documents"
        Me.ClientSize = New Size(384, 300)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange({lstDocs, btnUpload, btnOpen, btnSaveAs, btnClose})
    End Sub

    ''' <summary>Lists the documents of one item (MapType as the callers name it: "Customer", "Training", "Prospect Contact"...).</summary>
    Public Sub LoadFor(mapType As String, id As Integer)
        _mapType = mapType
        _mapId = id
        Me.Text = "Documents - " & mapType & " " & id
        lstDocs.Items.Clear()
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' Lists only the documents mapped to this type and id, sorted by name, with the id
            ' deciding the order of documents that share a name.
            Using cmd As New SqlCommand("SELECT documents.id, documents.name FROM documents INNER JOIN DocumentMap ON documents.id=DocumentMap.ImageID
                WHERE DocumentMap.MapType=@MapType AND DocumentMap.MapID=@MapID ORDER BY documents.name, documents.id", cn)
                cmd.Parameters.Add(New SqlParameter("@MapType", SqlDbType.VarChar)).Value = mapType
                cmd.Parameters.Add(New SqlParameter("@MapID", SqlDbType.BigInt)).Value = id
                Using rdr = cmd.ExecuteReader
                    While rdr.Read
                        ' Concatenating with an empty string turns a null name into an empty
                        ' entry, and the id kept as the item's value is what _SelectedId reads
                        ' back.
                        lstDocs.Items.Add(New ListItem(rdr("name") & "", CInt(rdr("id"))))
                    End While
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>Keeps the file for the listed item and lists it; returns its id.</summary>
    Public Function Upload(path As String) As Integer
        ' The whole file is read into memory before any connection opens, so a missing or locked
        ' file throws before any row is written.
        Dim blob = IO.File.ReadAllBytes(path)
        Dim id As Integer
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            ' SCOPE_IDENTITY returns the id just created within this batch. ExecuteScalar returns
            ' it and CInt converts it, so the map row below can point at it.
            Using cmd As New SqlCommand("INSERT INTO documents (DocBlob,DocSize,FileType,name,EnteredBy,EnteredDate,EditedBy,EditedDate)
                VALUES (@DocBlob,@DocSize,@FileType,@Name,@By,GETDATE(),@By,GETDATE());SELECT SCOPE_IDENTITY();", cn)
                cmd.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = blob
                cmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.Int)).Value = blob.Length
                ' Example: C:\x\Report.PDF gives FileType "pdf" and Name "Report.PDF"; a file
                ' without an extension gets an empty FileType.
                cmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = IO.Path.GetExtension(path).TrimStart("."c).ToLower
                cmd.Parameters.Add(New SqlParameter("@Name", SqlDbType.VarChar)).Value = IO.Path.GetFileName(path)
                cmd.Parameters.Add(New SqlParameter("@By", SqlDbType.VarChar)).Value = Logic.User.current.username
                id = CInt(cmd.ExecuteScalar())
                ' The same command runs the map insert, so the parameters added earlier stay
                ' attached; the new statement uses only @ImageID, @MapID and @MapType.
                cmd.CommandText = "INSERT INTO DocumentMap (ImageID,MapID,MapType) VALUES (@ImageID,@MapID,@MapType)"
                cmd.Parameters.Add(New SqlParameter("@ImageID", SqlDbType.BigInt)).Value = id
                cmd.Parameters.Add(New SqlParameter("@MapID", SqlDbType.BigInt)).Value = _mapId
                cmd.Parameters.Add(New SqlParameter("@MapType", SqlDbType.VarChar)).Value = _mapType
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The list is reloaded from the database, so the new file appears in its sorted place.
        LoadFor(_mapType, _mapId)
        Return id
    End Function

    ''' <summary>Writes the document's file to the given path.</summary>
    Public Sub SaveTo(docId As Integer, path As String)
        Using cn As New SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT DocBlob FROM documents WHERE id=@ID", cn)
                cmd.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = docId
                ' ExecuteScalar gives the blob of the first matching row. If the id has no row,
                ' the cast yields Nothing, WriteAllBytes throws, and the button handlers report
                ' that error.
                IO.File.WriteAllBytes(path, CType(cmd.ExecuteScalar(), Byte()))
            End Using
        End Using
    End Sub

    Private ReadOnly Property _SelectedId As Integer
        Get
            ' 0 stands for no selection, and the Open and Save As buttons return early on it.
            Return If(lstDocs.SelectedItem Is Nothing, 0, CType(lstDocs.SelectedItem, ListItem).Value)
        End Get
    End Property

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        Using dlg As New OpenFileDialog
            ' Cancelling the dialog changes nothing; an upload error is reported and the list
            ' stays as it was.
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Try
                Upload(dlg.FileName)
            Catch ex As Exception
                Me.HandleException("Error uploading the document.", ex)
            End Try
        End Using
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click, lstDocs.DoubleClick
        If _SelectedId = 0 Then Return
        Try
            ' The id prefix keeps documents with the same name apart in the temp folder. Example:
            ' id 42 shown as a.pdf is written to <temp>\42-a.pdf. lstDocs.Text is the selected
            ' entry's display text.
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), _SelectedId & "-" & lstDocs.Text)
            SaveTo(_SelectedId, file)
            ' Starting a file path opens it in the program the system associates with its
            ' extension.
            Process.Start(file)
        Catch ex As Exception
            Me.HandleException("Error opening the document.", ex)
        End Try
    End Sub

    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        If _SelectedId = 0 Then Return
        ' The dialog suggests the listed name as the file name.
        Using dlg As New SaveFileDialog With {.FileName = lstDocs.Text}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Try
                SaveTo(_SelectedId, dlg.FileName)
            Catch ex As Exception
                Me.HandleException("Error saving the document.", ex)
            End Try
        End Using
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ' ProspectEntry_ContactsNotes calls these late-bound (My.Forms), which can't reach the extension methods of the same names.
    Public Sub ShowNormal()
        FormExtensions.ShowNormal(Me)
    End Sub

    Public Sub ShowModal(parent As Form)
        FormExtensions.ShowModal(Me, parent)
    End Sub
End Class
