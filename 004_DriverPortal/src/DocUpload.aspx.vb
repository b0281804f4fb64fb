' Code-behind for a driver portal page where a logged-in driver files uploaded documents against
' their own contract. Page_Load resolves the driver from session, or sends the visitor to login.
' On the first GET it clears the per-session upload slots and fills the category, subcategory and
' driver lists. The slots are session keys "FileUpload0".."FileUpload25" holding file names under
' ~/DocUploads. btnSave_Click reads those slots. For each file it writes a metadata row, a blob
' row in a category-specific database and an audit row, then deletes the file and clears the
' slots.
Imports System.Data.SqlClient
Imports Logic.SessionVars
Imports System.IO
Imports System.Web
Imports System.Web.UI.WebControls
Public Class DocUpload
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Filled from CurrentDriver on every authenticated load; when no driver is in session it stays
    ''' 0 for the request, so btnSave_Click's contractId &gt; 0 guard rejects the save.
    ''' </summary>
    Public Property contractId As Integer
    Public Property itemContext As String
    Public Property itemId As Integer
    Public Property issueID As Integer
    Public Property subCatID As Integer = 0

    ''' <summary>
    ''' Upper bound for the slot loops; "0 To FileCount" covers 26 keys, FileUpload0 through
    ''' FileUpload25.
    ''' </summary>
    Dim FileCount As Int16 = 25

    ''' <summary>
    ''' Set only when the session holds a driver id; btnSave_Click uses its email for the EnteredBy
    ''' and EditBy stamps.
    ''' </summary>
    Public Property CurrentDriver As Logic.DriverAccount
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        'get User: Driver, make sure logged in.
        Dim drid As Integer = DriverId(Session)
        If drid > 0 Then 'get driver based on ID
            CurrentDriver = New Logic.DriverAccount(drid)
        Else 'go login
            If String.IsNullOrEmpty(PostLoginUrl(Session)) Then
                ' Kept only if no destination is already stored, so an earlier pending return URL
                ' is not overwritten.
                PostLoginUrl(Session) = Request.Url.ToString 'set url to post page to after auth
            End If
            ' Passing False does not end the response, so the Return below is what stops the rest
            ' of Load from running without a driver.
            Response.Redirect("/Login2.aspx", False)
            Return
        End If
        contractId = CurrentDriver.DriverContractID
        If Not Page.IsPostBack Then
            ' Session.Add replaces an existing key, so each fresh GET empties the upload slots
            ' left from an earlier visit.
            HttpContext.Current.Session.Add("FileUploadCount", 0)
            For i As Integer = 0 To FileCount
                HttpContext.Current.Session.Add("FileUpload" + CStr(i), "")
            Next
            LoadCatagories() 'set catagory drop list
            ' Value 3 matches the single ID that LoadCatagories queries, so this selects its only
            ' row.
            ddlCategory.SelectedValue = 3 'default to Driver
            LoadSubCategorys(ddlCategory.SelectedItem.Value)
            ' The query filters on both contract and driver id, so the list holds just the current
            ' driver when the contract matches.
            LoadDrivers(contractId, CurrentDriver.DriverID)
            'set extra drop to driver by default
            ddlExtra.SelectedValue = CurrentDriver.DriverID
        End If
        'Don't show upload if not catagory selected
        If ddlCategory.SelectedIndex >= 0 Then
            ' The uploader shows only when a category is selected, which on first load depends on
            ' the ID=3 row existing.
            phDocUploader.Visible = True
        Else
            phDocUploader.Visible = False
        End If
    End Sub
    '''''''''''''''''''''''''''''''''''''''
    'Load DOc Catagories into DDL
    '''''''''''''''''''''''''''''''''''''''
    Private Sub LoadCatagories()
        Dim cmd As New SqlCommand
        Dim TRd As SqlDataReader
        Dim cn As New SqlConnection(Logic.Database.ConnectionString)
        Try
            ddlCategory.Items.Clear()
            cn.Open()
            cmd.Connection = cn
            ' The WHERE ID=3 filter limits the list to at most one category; ORDER BY has no
            ' effect on a single row.
            cmd.CommandText = "SELECT id,Name FROM DocumentCatagoriesNew WHERE ID=3 ORDER BY Name"
            TRd = cmd.ExecuteReader
            While TRd.Read = True
                ddlCategory.Items.Add(New ListItem(TRd("Name"), TRd("ID")))
            End While
            TRd.Close()
        Catch ex As Exception
            ' Rethrows unchanged; the Finally still closes the connection before the exception
            ' leaves the method.
            Throw
        Finally
            cn.Close()
        End Try
    End Sub
    '''''''''''''''''''''''''''''''''''''''''
    'Load SubCatagories into sub drop list
    '''''''''''''''''''''''''''''''''''''''''
    Private Sub LoadSubCategorys(ByVal CatagoryId As Int64)
        Dim cmd As New SqlCommand
        Dim TRd As SqlDataReader
        Dim cn As New SqlConnection(Logic.Database.ConnectionString)
        If ddlCategory.SelectedItem.Value <> "" Then
            Try
                ddlSubCategory.Items.Clear()
                cn.Open()
                'add the initial empty record
                ddlSubCategory.Items.Add(New ListItem("", 0))
                cmd.Connection = cn
                cmd.CommandText = "SELECT Id , Name FROM DocumentsSubCategory Where CategoryId = @CatagoryId ORDER BY Name,ID"
                ' Parameterized as BigInt; the category value arrives from the list as text and is
                ' converted here.
                cmd.Parameters.Add(New SqlParameter("@CatagoryId", SqlDbType.BigInt)).Value = CatagoryId
                TRd = cmd.ExecuteReader
                While TRd.Read = True
                    ddlSubCategory.Items.Add(New ListItem(TRd("Name"), TRd("ID")))
                End While
                TRd.Close()
            Catch ex As Exception
                Throw
            Finally
                cn.Close()
            End Try
        End If
    End Sub
    Private Sub LoadDrivers(ByVal ContractId As Int64, ByVal DiD As Int64)
        '    ''''''''''''''''''''''''''''''''''''''
        '    'Load ddl with contract drivers
        '    ''''''''''''''''''''''''''''''''''''''
        Dim cmd As New SqlCommand
        Dim TRd As SqlDataReader
        Dim cn As New SqlConnection(Logic.Database.ConnectionString)
        Dim SQL As String = ""
        Try
            cn.Open()
            cmd.Connection = cn
            SQL = "SELECT ID, LastName, FirstName, MiddleName FROM Driver where ContractID = @contractID AND Driver.ID=@DriverID Order by LastName,FIrstName,MiddleName,Driver.ID"
            cmd.CommandText = SQL
            cmd.Parameters.Add(New SqlParameter("@contractID", SqlDbType.BigInt)).Value = ContractId
            cmd.Parameters.Add(New SqlParameter("@DriverID", SqlDbType.BigInt)).Value = DiD
            TRd = cmd.ExecuteReader
            While TRd.Read = True
                ' Display text is "Last, First Middle", for example "Smith, Ann Lee", with the
                ' driver ID as the item value.
                ddlExtra.Items.Add(New ListItem(TRd("LastName") + ", " + TRd("FirstName") + " " + TRd("MiddleName"), TRd("ID")))
            End While
            TRd.Close()
        Catch ex As Exception
            Throw
        Finally
            cn.Close()
        End Try
    End Sub
    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim cn As New SqlConnection(Logic.Database.ConnectionString)
        Dim cn2 As SqlConnection
        Dim SQL, SQL2 As String
        Dim Logsql As String = ""
        Dim cmd As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim cmd3 As New SqlCommand
        Dim LogCmd As New SqlCommand
        Dim Trd As SqlDataReader
        Dim BLOB As Byte()
        Dim LastDocId As Int64
        Dim FileSpec, FilePath As String
        Dim HasFiles As Boolean = False

        Try
            btnSave.Enabled = False
            'check for at least one file selected
            For i = 0 To FileCount
                ' Comparing a missing session value with "" is True in VB, so slots never set
                ' count as empty.
                If HttpContext.Current.Session("FileUpload" + CStr(i)) <> "" Then
                    HasFiles = True
                    Exit For
                End If
            Next

            ' All three conditions must hold; otherwise nothing is written and the message in the
            ' Else branch is shown.
            If contractId > 0 And ddlCategory.SelectedIndex >= 0 And HasFiles Then
                cn.Open()
                cmd.Connection = cn
                ' The trailing SELECT scope_identity() returns the new DocumentsNew id to
                ' ExecuteScalar, which keys the blob and log rows.
                SQL = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes) "
                SQL += " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes);SELECT scope_identity();"
                cmd.CommandText = SQL
                cmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = contractId
                cmd.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = ddlCategory.SelectedItem.Value
                If ddlSubCategory.SelectedIndex >= 0 Then
                    cmd.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = ddlSubCategory.SelectedItem.Value
                Else
                    cmd.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 0
                End If
                If ddlExtra.SelectedIndex >= 0 Then
                    cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ddlExtra.SelectedItem.Value
                Else
                    cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0
                End If
                cmd.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = ""
                cmd.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "[Driver: " + CurrentDriver.email + "]"
                cmd.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = txtNotes.Text
                cmd.Parameters.Add(New SqlParameter("@Deleted", SqlDbType.Bit)).Value = False
                cmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0
                ' cmd2 parameters are created once and their values overwritten for each file
                ' inside the loop.
                cmd2.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = System.DBNull.Value
                cmd2.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0
                cmd2.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0
                cmd2.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = ""
                Dim Log As String = ""
                LogCmd.Connection = cn
                Logsql = "INSERT INTO DocumentsNewLog (ContractId,DocumentID,EditDate,EditBy,EditSource,EditAction,OrigCategory,OrigSubCategory,OrigItem,OrigNotes,OrigDocName) "
                Logsql += " VALUES (@ContractId,@DocumentID,GETDATE(),@EditBy,@EditSource,@EditAction,@OrigCategory,@OrigSubCategory,@OrigItem,@OrigNotes,@OrigDocName)"
                LogCmd.CommandText = Logsql
                LogCmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = contractId
                LogCmd.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0
                LogCmd.Parameters.Add(New SqlParameter("@EditBy", SqlDbType.VarChar)).Value = "[Driver: " + CurrentDriver.email + "]"
                LogCmd.Parameters.Add(New SqlParameter("@EditSource", SqlDbType.VarChar)).Value = "PORTAL"
                LogCmd.Parameters.Add(New SqlParameter("@EditAction", SqlDbType.VarChar)).Value = "ADD"
                LogCmd.Parameters.Add(New SqlParameter("@OrigCategory", SqlDbType.VarChar)).Value = ddlCategory.SelectedItem.Text
                ' With the blank subcategory item selected this logs an empty string.
                LogCmd.Parameters.Add(New SqlParameter("@OrigSubCategory", SqlDbType.VarChar)).Value = ddlSubCategory.SelectedItem.Text
                If ddlExtra.SelectedItem Is Nothing Then
                    LogCmd.Parameters.Add(New SqlParameter("@OrigItem", SqlDbType.VarChar)).Value = ""
                Else
                    LogCmd.Parameters.Add(New SqlParameter("@OrigItem", SqlDbType.VarChar)).Value = ddlExtra.SelectedItem.Text
                End If
                LogCmd.Parameters.Add(New SqlParameter("@OrigNotes", SqlDbType.VarChar)).Value = txtNotes.Text
                LogCmd.Parameters.Add(New SqlParameter("@OrigDocName", SqlDbType.VarChar)).Value = ""
                ' Each file produces three inserts: metadata on cn, blob on a second connection,
                ' audit log on cn. No transaction spans them, so a failure midway keeps the rows
                ' already written.
                For i = 0 To FileCount - 1
                    FileSpec = HttpContext.Current.Session("FileUpload" + CStr(i))
                    ' The last piece after splitting on "." becomes FileType, e.g. "trip.log.pdf"
                    ' gives "pdf"; a name without a dot yields the whole name.
                    Dim MakeFileName() As String = Split(FileSpec, ".")
                    ' An empty slot maps to the DocUploads folder itself, and File.Exists is False
                    ' for a folder, so empty slots skip this block.
                    If System.IO.File.Exists(HttpContext.Current.Server.MapPath("~/DocUploads/" + FileSpec)) = True Then
                        If FileSpec <> "" Then
                            cmd.Parameters.Item("@DocName").Value = FileSpec
                            cmd.Parameters.Item("@FileType").Value = MakeFileName(UBound(MakeFileName))
                            'set BLOB data 
                            FilePath = HttpContext.Current.Server.MapPath("~/DocUploads/" + FileSpec)
                            Dim binaryReader As New BinaryReader(File.OpenRead(FilePath))
                            ' Reads the whole file into memory; CInt limits the length to the
                            ' Int32 range.
                            BLOB = binaryReader.ReadBytes(CInt(binaryReader.BaseStream.Length))
                            Dim objMemStream As New MemoryStream(BLOB, 0, BLOB.Length)
                            objMemStream.Write(BLOB, 0, BLOB.Length)
                            cmd.Parameters.Item("@DocSize").Value = BLOB.Length
                            objMemStream.Close()
                            binaryReader.Close()
                            objMemStream = Nothing
                            binaryReader = Nothing
                            ' The returned identity arrives as a numeric object and is converted
                            ' to Int64 on assignment.
                            LastDocId = cmd.ExecuteScalar
                            ' The blob database is picked by the category's display name, not its
                            ' ID.
                            cn2 = New SqlConnection(Logic.Database.DocumentMannagerConnectionString(ddlCategory.SelectedItem.Text))
                            cn2.Open()
                            cmd2.Connection = cn2
                            cmd2.Parameters.Item("@DocBlob").Value = BLOB
                            cmd2.Parameters.Item("@DocSize").Value = BLOB.Length
                            cmd2.Parameters.Item("@DocumentID").Value = LastDocId
                            cmd2.Parameters.Item("@FileType").Value = MakeFileName(UBound(MakeFileName))
                            SQL2 = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
                            cmd2.CommandText = SQL2
                            cmd2.ExecuteNonQuery()
                            cn2.Close()
                            BLOB = Nothing
                            LogCmd.Parameters.Item("@DocumentID").Value = LastDocId
                            LogCmd.Parameters.Item("@OrigDocName").Value = FileSpec
                            ' One audit row per stored file, tagged with the new document id and
                            ' the file name.
                            LogCmd.ExecuteNonQuery()
                        End If
                        ' Deleting the temp file means a retry after an error skips files already
                        ' stored, since File.Exists then fails for their slots.
                        If System.IO.File.Exists(FilePath) = True Then
                            System.IO.File.Delete(FilePath)
                        End If
                    End If
                Next
                'reset everything
                HttpContext.Current.Session("FileUploadCount") = 0
                ' Runs only after every file is processed; on an exception the slots keep their
                ' names for the next attempt.
                For i = 0 To FileCount
                    HttpContext.Current.Session("FileUpload" + CStr(i)) = ""
                Next
                ' SelectedIndex -1 clears the subcategory choice; the category and driver
                ' selections are kept for the next upload.
                ddlSubCategory.SelectedIndex = -1
                txtNotes.Text = ""
                lblError.Text = "Document(s) uploaded successfully!"
            Else
                lblError.Text = "You must have a Category Selected and 1 or more files selected before saving."
            End If
        Catch ex As Exception
            ' Shows the exception text on the page instead of rethrowing; files handled before the
            ' failure remain stored.
            lblError.Text = "An error occurred while saving the document(s): " + ex.Message
        Finally
            cn.Close()
            ' Runs on both success and failure, so the button is enabled again in the rendered
            ' page.
            btnSave.Enabled = True
        End Try
    End Sub
End Class
