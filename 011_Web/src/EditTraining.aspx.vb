' Edits or creates one training record for a contract, lists its documents and exports those
' documents as a zip. Page_Load runs on every request, before any click handler, and works out
' contractId either from the cid query value or from the saved training row. It then checks
' contract access and permissions and sets up the document data source. On first load only,
' _FillUI fills the dropdowns before _FillData selects values in them. btnSave_Click loads the
' record again, copies the controls into it through _GetData and saves it, while DownloadFiles
' writes documents under a per-request folder, zips them, streams the zip and deletes the folder.
Imports Logic
Imports System.IO.Compression
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web
Imports System.Web.UI.WebControls
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Public Class EditTraining
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Not kept across postbacks; Page_Load sets both properties again on every request, so
    ''' handlers that use them can rely on values from the current request.
    ''' </summary>
    Public Property contractId As Integer
    Public Property trainingId As Integer

    Protected Sub Page_Load() Handles Me.Load
        Try

            ' An id of 0 means a new record, and the contract then comes only from the cid query
            ' value.
            trainingId = Logic.Conversion.ToInteger(Request.Params("id"))

            If trainingId = 0 Then
                contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            Else
                Using con As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                    con.Open()
                    Dim cmd As New SqlClient.SqlCommand("SELECT ContractID FROM Training WHERE ID=@trainingId", con)
                    cmd.Parameters.AddWithValue("trainingId", trainingId)

                    ' The contract is read from the saved row, so a cid value in the query string
                    ' has no effect when editing an existing record.
                    contractId = cmd.ExecuteScalar
                End Using
            End If

            ' Runs for new and existing records alike, before any control is set up or any data is
            ' loaded.
            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim Permissions = Master.CurrentClient.Permissions

            If Permissions.Contains("Document Export") Then
                btnDownloadAll.Visible = True
            Else
                btnDownloadAll.Visible = False
            End If

            If Not Permissions.Contains("View Training Page") Then
                ' This exception is caught by the general handler below, so the user is logged and
                ' redirected to the error page instead of receiving a bare 403.
                Throw New System.Web.HttpException(403, "Forbidden")
            End If

            If Not Permissions.Contains("View Document Edit Page") Then
                ' Hides a column by position: the second-to-last column in gvDocs, so reordering
                ' columns in the markup changes which one is hidden.
                Dim idx = gvDocs.Columns.Count
                gvDocs.Columns(idx - 2).Visible = False
            End If

            If Not Permissions.Contains("View Document Upload Page") Then
                btnUploadDoc.Visible = False
            End If

            ' Set on every request, postbacks included, so the grid can bind with the right
            ' parameters whenever it selects.
            dsDocs.ConnectionString = Database.ConnectionString
            If trainingId > 0 Then
                dsDocs.SelectParameters("ItemId").DefaultValue = trainingId
            Else
                ' A new record has no documents, and -1 is sent instead of its id of 0.
                dsDocs.SelectParameters("ItemId").DefaultValue = -1
            End If
            dsDocs.SelectParameters("CatID").DefaultValue = 8

            ' On postback the controls keep the user's edits through view state; filling them
            ' again would overwrite those edits and add the dropdown items twice.
            If Not Page.IsPostBack Then
                Master.SetParentPage($"Training.aspx?cid={contractId}")
                _FillUI()
                _FillData()
            End If

        Catch exThread As Threading.ThreadAbortException
            ' Response.Redirect and Response.End stop the request by raising ThreadAbortException;
            ' rethrowing it lets them finish instead of being logged as an error.
            Throw
        Catch ex As Exception
            Dim err = Logic.Error.Log(ex)
            Response.Redirect($"/Error.aspx?id={err}")
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect($"Training.aspx?cid={contractId}")
    End Sub

    Private Sub btnSave_Click() Handles btnSave.Click
        ' Stops here when any page validator failed, so an invalid form is never saved.
        If Not Page.IsValid Then Exit Sub

        Try
            Dim training As Logic.Training = If(trainingId <> 0, New Logic.Training(trainingId), New Logic.Training())
            ' A new record takes its contract from the page. An existing record bound to another
            ' contract is not saved, because Redirect ends the request before _GetData runs.
            If training.id = 0 Then
                training.contractID = contractId
            ElseIf training.contractID <> contractId Then
                Response.Redirect($"Training.aspx?cid={contractId}")
            End If
            _GetData(training)
            ' The bracketed username is passed to Save to identify who made the change.
            training.Save($"[Web: {Master.CurrentClient.username}]")

            Response.Redirect($"Training.aspx?cid={contractId}")
        Catch exThread As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim err = Logic.Error.Log(ex)
            Response.Redirect($"/Error.aspx?id={err}")
        End Try
    End Sub

    Private Sub _FillData()
        Dim training As Logic.Training = If(trainingId <> 0, New Logic.Training(trainingId), New Logic.Training())

        ' SelectedValue must match an item that _FillUI added, which is why _FillUI runs first; a
        ' new record's values fall back to the blank first item where they match it.
        ddlDriver.SelectedValue = training.driverID
        txtDriverName.Text = training.driverName
        ddlTopic.SelectedValue = training.topicID
        txtSpecificTopic.Text = training.specificTopic
        txtDate.Text = Logic.Conversion.ToNullableDate(training.trainingDate).FormatForHtml
        chkExpires.Checked = training.expires
        txtExpires.Text = Logic.Conversion.ToNullableDate(training.expireDate).FormatForHtml
        txtExpires.Enabled = training.expires
        chkQuiz.Checked = training.trainingQuiz
        txtQuiz.Text = Logic.Conversion.ToNullableDate(training.trainingQuizDate).FormatForHtml
        txtQuiz.Enabled = training.trainingQuiz
        txtNotes.Text = training.notes

    End Sub

    Private Sub _FillUI()
        ' The leading empty ListItem gives an unselected choice. Each pair's Value becomes the
        ' shown text and its Key becomes the posted value.
        ddlDriver.Items.AddRange(
            {
                New ListItem
            }.Concat(
                Logic.Driver.ListForContract(contractId).Select(
                    Function(driver) New ListItem(driver.Value, driver.Key)
                )
            ).ToArray
        )

        ddlTopic.Items.AddRange(
            {
                New ListItem
            }.Concat(
                Logic.TrainingTopic.List.Select(
                    Function(topic) New ListItem(topic.Value, topic.Key)
                )
            ).ToArray
        )
    End Sub

    Private Sub _GetData(training As Logic.Training)
        With training
            ' SelectedValue is text and is converted on assignment to the record's fields.
            .driverID = ddlDriver.SelectedValue
            .driverName = txtDriverName.Text
            .topicID = ddlTopic.SelectedValue
            .specificTopic = txtSpecificTopic.Text
            .trainingDate = Logic.Conversion.ToDate(txtDate.Text).Clip
            .expires = chkExpires.Checked
            .expireDate = Logic.Conversion.ToDate(txtExpires.Text).Clip
            .trainingQuiz = chkQuiz.Checked
            .trainingQuizDate = Logic.Conversion.ToDate(txtQuiz.Text).Clip
            .notes = txtNotes.Text
        End With
    End Sub

    Protected Sub btnUploadDoc_Click(sender As Object, e As EventArgs) Handles btnUploadDoc.Click
        Try
            ' Documents attach to a saved training id, so for a new record the click does nothing.
            If trainingId <> 0 Then Response.Redirect($"DocumentsUploads.aspx?cid={contractId}&ItemID={trainingId}&ctx=Training")
        Catch exThread As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim err = Logic.Error.Log(ex)
            Response.Redirect($"/Error.aspx?id={err}")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the target path for one export file inside folderPath and returns Nothing when no
    ''' usable name is left. For example, folder C:\E\Sub and name a\..\b.pdf give C:\E\Sub\b.pdf,
    ''' because only the last path segment is kept.
    ''' </summary>
    Private Shared Function _ExportFilePath(folderPath As String, fileName As String) As String
        ' The trailing separator stops a sibling folder such as C:\E\Sub2 from passing the
        ' StartsWith check for C:\E\Sub.
        Dim basePath = Path.GetFullPath(folderPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim namePart = Path.GetFileName(fileName)
        If String.IsNullOrWhiteSpace(namePart) OrElse namePart = "." OrElse namePart = ".." Then Return Nothing
        Dim fullPath = Path.GetFullPath(Path.Combine(basePath, namePart))
        If Not fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then Return Nothing
        Return fullPath
    End Function

    Protected Sub btnDownloadAll_Click(sender As Object, e As EventArgs) Handles btnDownloadAll.Click
        ' Passes 8, the category that the export query joins to Training, with this page's
        ' training id.
        DownloadFiles(contractId, 8, "Training", trainingId)
    End Sub
    ''' <summary>
    ''' Writes each document into ~/Exports/{ExportID}/{ContractID}/{CategoryName}/{ItemID}/{SubCat}/, zips
    ''' that folder and streams the zip. A CatID or ItemID of 0 means no filter in the query.
    ''' </summary>
    Private Sub DownloadFiles(ContractID As String, CatID As String, CategoryName As String, ItemID As String)


        Dim cmd As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim reader As SqlDataReader
        Dim reader2 As SqlDataReader
        Dim con As New SqlConnection(Logic.Database.ConnectionString)
        ' Created up front so the Finally block can close it even if no document row is read; the
        ' loop replaces it for each document.
        Dim con2 As New SqlConnection(Logic.Database.DocumentMannagerConnectionString(""))
        Dim File As String

        Dim command = ""
        ' A new GUID per call gives each export its own folder, so concurrent downloads do not mix
        ' files, and the Finally block removes the whole folder afterwards.
        Dim exportId = Guid.NewGuid().ToString("N")
        Try
            Dim folder = (
                System.Web.HttpContext.Current.Server.MapPath(
                    $"~/Exports/{exportId}/{ContractID}/{CategoryName}/{ItemID}"
                )
            )
            ' The zip sits beside the item folder rather than inside it, so zipping that folder
            ' never includes the zip itself.
            Dim zipPath = (
                System.Web.HttpContext.Current.Server.MapPath(
                    $"~/Exports/{exportId}/{CategoryName}-{ItemID}.zip"
                )
            )

            ' Removes any leftover export at these paths so files from an earlier run do not end up
            ' in the new zip.
            If System.IO.File.Exists(zipPath) Then System.IO.File.Delete(zipPath)
            If System.IO.Directory.Exists(folder) Then System.IO.Directory.Delete(folder, True)
            If System.IO.File.Exists(zipPath) Then System.IO.File.Delete(zipPath)


            con.Open()
            cmd.Connection = con
            ' Each LEFT JOIN also matches on CategoryID, so only the table for the document's own
            ' category fills in ItemDesc. Rows are ordered by category, subcategory, name and id.
            command = "SELECT DocumentsNew.ID AS DocID,DocumentsNew.DocName,ISNULL(DocumentCatagoriesNew.Name,'No Category') AS Cat,ISNULL(DocumentsSubCategory.Name,'No Category') AS SubCat,DocumentsNew.FileType, 
                ISNULL(CASE 
                WHEN DocumentsNew.CategoryId=1 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN ISNULL(Accident.DriverName,'') + '  -  ' + FORMAT(Accident.AccidentDate,'yyyy/MM/dd')
                When DocumentsNew.CategoryId=2 Then 'NO ITEMS'
                WHEN DocumentsNew.CategoryId=3 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') 
                When DocumentsNew.CategoryId=4 AND ISNULL(DocumentsNew.ItemID,0)>0 Then ISNULL(DrugAlcoholTest.DriverName,'') + ' - ' + FORMAT(DrugAlcoholTest.TestDate,'yyyy/MM/dd') + ' - ' + ISNULL(DrugAlcoholTestType.Name,'')
                WHEN DocumentsNew.CategoryId=5 THEN 'NO ITEMS'
                When DocumentsNew.CategoryId=6 AND ISNULL(DocumentsNew.ItemID,0)>0 Then RegistrationDocType.Name + ' - ' + CAST(RegistrationDoc.ID AS VARCHAR)
                WHEN DocumentsNew.CategoryId=7 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN RoadsideInspection.DriverName + ' - ' + FORMAT(RoadsideInspection.InspectionDate,'yyyy/MM/dd') + ' - ' + RoadsideInspection.Vehicle1Desc 
                When DocumentsNew.CategoryId=8 AND ISNULL(DocumentsNew.ItemID,0)>0 Then ISNULL(TrainingTopic.Name,'') + ' - ' + ISNULL(Training.DriverName,'')
                WHEN DocumentsNew.CategoryId=9 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN Vehicle.Unit + ' - ' + Vehicle.UnitYear + ' - ' + Vehicle.Make + ' - ' + Vehicle.Model
                Else 'NO ITEMS'
                END,'') AS ItemDesc 
                FROM DocumentsNew 
                LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.id
                LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID 
                LEFT JOIN Accident ON DocumentsNew.ItemID=Accident.ID AND DocumentsNew.CategoryID=1
                LEFT JOIN Driver On DocumentsNew.ItemID=Driver.ID And DocumentsNew.CategoryID=3
                LEFT JOIN DrugAlcoholTest ON DocumentsNew.ItemID=DrugAlcoholTest.ID AND DocumentsNew.CategoryID=4 LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID
                LEFT JOIN RegistrationDoc On DocumentsNew.ItemID=RegistrationDoc.ID And DocumentsNew.CategoryID=6 LEFT JOIN RegistrationDocType On TypeID = RegistrationDocType.ID
                LEFT JOIN RoadsideInspection ON DocumentsNew.ItemID=RoadsideInspection.ID AND DocumentsNew.CategoryID=7
                LEFT JOIN Training On DocumentsNew.ItemID=Training.ID And DocumentsNew.CategoryID=8 LEFT JOIN TrainingTopic On TopicID = TrainingTopic.ID
                LEFT JOIN Vehicle ON DocumentsNew.ItemID=Vehicle.ID AND DocumentsNew.CategoryID=9

                WHERE DocumentsNew.ContractID=@ContractID
                AND (@CatID=0 OR DocumentsNew.CategoryID=@CatID)
                AND (@ItemID=0 OR DocumentsNew.ItemID=@ItemID)

                ORDER BY ISNULL(DocumentCatagoriesNew.Name,'No Category'),ISNULL(DocumentsSubCategory.Name,'No Category'),DocName,DocumentsNew.ID"

            cmd.CommandText = command

            ' The string arguments are converted to BigInt values when they are bound as typed
            ' parameters.
            cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            cmd.Parameters.Add(New SqlParameter("@CatID", SqlDbType.BigInt)).Value = CatID
            cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID

            ' The second command is built once with a placeholder value, and only its @DocID value
            ' changes for each document.
            cmd2.CommandText = "Select * FROM Documents WHERE DocumentID=@DocID"
            cmd2.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = 0
            ' This reader keeps con busy until it is closed, which is why blobs are fetched over
            ' the separate connection con2.
            reader = cmd.ExecuteReader

            While reader.Read()

                ' Turns the subcategory name into a folder name: & becomes -, commas, dots and
                ' both slashes become _, and apostrophes are dropped. For example, Certs & Cards/2
                ' becomes Certs - Cards_2.
                Dim Folder2 As String = Trim(reader("SubCat").Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").Replace("'", ""))
                If (Not System.IO.Directory.Exists(Path.Combine(folder, Folder2))) Then
                    System.IO.Directory.CreateDirectory(Path.Combine(folder, Folder2))
                End If

                Dim docFolder As String = Path.Combine(folder, Folder2)
                Dim docFileName As String
                ' InStr is 1-based, so only a dot after the first character counts. scan.pdf is
                ' kept as it is, while scan and .pdf both get "." plus FileType appended.
                If InStr(reader("DocName"), ".") > 1 Then
                    docFileName = CStr(reader("DocName"))

                Else
                    docFileName = reader("DocName") & "." & reader("FileType")
                End If

                File = _ExportFilePath(docFolder, docFileName)
                ' Names rejected by _ExportFilePath are skipped and produce no file.
                If File Is Nothing Then Continue While

                ' The document database is chosen by the category name for each row, and the
                ' connection opened here is closed before the next row.
                con2 = New SqlConnection(Logic.Database.DocumentMannagerConnectionString(reader("Cat")))
                con2.Open()
                cmd2.Connection = con2
                cmd2.Parameters("@DocID").Value = reader("DocID")
                reader2 = cmd2.ExecuteReader
                ' Only the first matching row is written. With FileMode.Create, a second document
                ' with the same file name in the same subfolder replaces the earlier one, so the
                ' later row in sort order wins.
                If reader2.Read Then

                    Dim DocumentData As Byte() = reader2("DocBlob")
                    Dim MemoryOfData As New MemoryStream(DocumentData)
                    Using monkey As New FileStream(File, FileMode.Create, FileAccess.Write)

                    MemoryOfData.WriteTo(monkey)
                    monkey.Close()
                    End Using
                    MemoryOfData.Close()
                    DocumentData = Nothing
                    MemoryOfData = Nothing

                End If
                reader2.Close()

                con2.Close()
            End While

            reader.Close()

            ' Only category 3, which the query joins to Driver, also gets the merged driver
            ' application PDF.
            If CatID = 3 Then
                Using pdf = New PdfDocument()
                    ' Reuses cmd together with its bound @ContractID and @ItemID parameters. Rows
                    ' whose pageFileName contains a slash are left out, and pages are taken in
                    ' driver order and then in PDF row order.
                    cmd.CommandText = " Select Driver.ID, Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') AS ItemName,pdf.pdfData 
                        FROM Driver LEFT JOIN web_DriverApplication app On Driver.webAppID=app.ID LEFT JOIN web_DriverApplicationPDF pdf On app.id=pdf.appId 
                        WHERE Not pageFileName Like '%/%' AND Driver.ContractID=@ContractID AND (@ItemID=0 OR Driver.ID=@ItemID) ORDER BY Driver.ID,pdf.id"
                    reader = cmd.ExecuteReader
                    While reader.Read
                        Using MemoryOfData As New MemoryStream(CType(reader("pdfData"), Byte()))
                            ' Import mode is needed before pages can be copied into another
                            ' PdfDocument.
                            Using pdfSource = PdfSharp.Pdf.IO.PdfReader.Open(MemoryOfData, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                                For PageCount = 0 To pdfSource.PageCount - 1
                                    pdf.AddPage(pdfSource.Pages(PageCount))
                                Next
                            End Using
                        End Using
                    End While
                    reader.Close()
                    ' PdfSharp refuses to save a document with no pages, so the file is written
                    ' only when at least one page was merged.
                    If pdf.PageCount > 0 Then
                        Dim Folder2 As String = "Web Application"
                        If (Not System.IO.Directory.Exists(Path.Combine(folder, Folder2))) Then
                            System.IO.Directory.CreateDirectory(Path.Combine(folder, Folder2))
                        End If

                        File = Path.Combine(folder, Folder2, "AllAppDocs-" & ItemID & ".pdf")
                        pdf.Save(File)
                    End If
                End Using
            End If

            ' With includeBaseDirectory set to True, every entry in the zip starts with the ItemID
            ' folder name.
            ZipFile.CreateFromDirectory(folder, zipPath, CompressionLevel.Optimal, True)

            With Response
                .Buffer = True
                .Charset = ""
                .Cache.SetCacheability(HttpCacheability.NoCache)
                .ContentType = "application/zip"
                ' For Training and item 42, the browser gets "CAMS_Training_42.zip", read from
                ' Training-42.zip in this request's export folder.
                .AddHeader("content-disposition", "inline;filename=" + "CAMS_" & CategoryName & "_" & ItemID & ".zip")
                ' Passing True reads the zip into memory, so deleting the export folder in Finally
                ' does not cut off the response.
                .WriteFile(zipPath, True)
                .Flush()
                ' Response.End raises ThreadAbortException, which is rethrown below, and the
                ' Finally block still runs to remove the export files.
                .End()
            End With
        Catch exThread As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim err = Logic.Error.Log(ex)
            Response.Redirect($"/Error.aspx?id={err}")
        Finally
            con.Close()
            ' Closes only the last connection assigned to con2, because each earlier one was
            ' already closed inside the loop.
            con2.Close()
            Try
                ' Removes the whole export folder, zip included. An IOException during this
                ' cleanup is ignored so it cannot replace the outcome of the download.
                Dim exportRoot = System.Web.HttpContext.Current.Server.MapPath($"~/Exports/{exportId}")
                If System.IO.Directory.Exists(exportRoot) Then System.IO.Directory.Delete(exportRoot, True)
            Catch exCleanup As IOException
            End Try
        End Try




    End Sub

End Class
