' Exports a contract's documents to folders and rotates the shown PDF. ExportFiles lists the
' contract's DocumentsNew rows with a description of each row's item, creates
' location\category\item\subcategory folders, and writes each file read from its category's store.
' When drivers are in scope, it also uses PdfSharp to merge each driver's web application PDFs
' into one file per driver. btnExportBrowse fills the location box read by the export button, and
' btnRotate writes a rotated copy of the shown PDF to the temp folder without changing the store.
Imports Logic
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Pdf
Imports IO = System.IO

Partial Public Class DocumentManagerMain_OBDAVIO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every row and merged PDF is written, or False after an exception has been
    ''' reported; files written before the failure stay on disk. Each id filter is skipped when it
    ''' is 0.
    ''' </summary>
    Private Function ExportFiles(ByVal ExportLocation As String, ByVal ContractID As Long, ByVal CatID As Long, ByVal ItemID As Long, ByVal SubCatID As Long) As Boolean
        Dim cmd As New SqlCommand
        Dim cmd_blob As New SqlCommand
        Dim rdr As SqlDataReader
        Dim rdr_blob As SqlDataReader
        Dim cnSELECT As New SqlConnection(Database.ConnectionString)
        ' Replaced for each document by a connection to that document's category store.
        Dim cnSELECT_blob As New SqlConnection(Database.DocumentMannagerConnectionString(""))
        Dim file_name As String
        Dim strSQL As String = ""
        Dim cat_desc As String
        Dim subcat_desc As String
        Dim folder_desc As String
        ' The id of the document in progress, shown in the error message.
        Dim ic As Long = 0

        Try
            Cursor.Current = Cursors.WaitCursor

            cnSELECT.Open()
            cmd.Connection = cnSELECT

            ' ItemDesc describes each row's item by category, with 'NO ITEMS' for categories 2 and
            ' 5, unlisted categories, or rows without an item. Every item join also tests the
            ' category, so an item id matches only its own category's table. A null part makes the
            ' whole + chain null, and the outer ISNULL turns that into ''; for example, a
            ' category-9 vehicle with no Make gets an empty description.
            strSQL = "SELECT DocumentsNew.ID AS DocID,DocumentsNew.DocName,ISNULL(DocumentCatagoriesNew.Name,'No Category') AS Cat,ISNULL(DocumentsSubCategory.Name,'No Category') AS SubCat,DocumentsNew.FileType, 
                ISNULL(CASE 
                WHEN DocumentsNew.CategoryId=1 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN ISNULL(Accident.DriverName,'') + '  -  ' + FORMAT(Accident.AccidentDate,'yyyy/MM/dd')
                When DocumentsNew.CategoryId=2 Then 'NO ITEMS'
                WHEN DocumentsNew.CategoryId IN (3,16,17) AND ISNULL(DocumentsNew.ItemID,0)>0 AND ISNULL(Driver.ID,0)>0 THEN Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') 
                When DocumentsNew.CategoryId=4 AND ISNULL(DocumentsNew.ItemID,0)>0 Then ISNULL(DrugAlcoholTest.DriverName,'') + ' - ' + FORMAT(DrugAlcoholTest.TestDate,'yyyy/MM/dd') + ' - ' + ISNULL(DrugAlcoholTestType.Name,'')
                WHEN DocumentsNew.CategoryId=5 THEN 'NO ITEMS'
                When DocumentsNew.CategoryId=6 AND ISNULL(DocumentsNew.ItemID,0)>0 Then RegistrationDocType.Name + ' - ' + CAST(RegistrationDoc.ID AS VARCHAR)
                WHEN DocumentsNew.CategoryId=7 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN RoadsideInspection.DriverName + ' - ' + FORMAT(RoadsideInspection.InspectionDate,'yyyy/MM/dd') + ' - ' + RoadsideInspection.Vehicle1Desc 
                When DocumentsNew.CategoryId=8 AND ISNULL(DocumentsNew.ItemID,0)>0 Then ISNULL(TrainingTopic.Name,'') + ' - ' + ISNULL(Training.DriverName,'')
                WHEN DocumentsNew.CategoryId=9 AND ISNULL(DocumentsNew.ItemID,0)>0 THEN Vehicle.Unit + ' - ' + Vehicle.UnitYear + ' - ' + Vehicle.Make + ' - ' + Vehicle.Model
                When DocumentsNew.CategoryId=15 And ISNULL(DocumentsNew.ItemID,0)>0 Then FORMAT(VSI.ServiceDate,'yyyy/MM/dd') + ' - ' + Vehicle.Unit + ' - ' + Vehicle.UnitYear + ' - ' + Vehicle.Make + ' - ' + Vehicle.Model
                Else 'NO ITEMS'
                End,'') AS ItemDesc 
                FROM DocumentsNew 
                LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.id
                LEFT JOIN DocumentsSubCategory ON DocumentsNew.SubCategoryID=DocumentsSubCategory.ID 
                LEFT JOIN Accident ON DocumentsNew.ItemID=Accident.ID AND DocumentsNew.CategoryID=1
                LEFT JOIN Driver On DocumentsNew.ItemID=Driver.ID And DocumentsNew.CategoryID IN (3,16,17)
                LEFT JOIN DrugAlcoholTest ON DocumentsNew.ItemID=DrugAlcoholTest.ID AND DocumentsNew.CategoryID=4 LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID
                LEFT JOIN RegistrationDoc On DocumentsNew.ItemID=RegistrationDoc.ID And DocumentsNew.CategoryID=6 LEFT JOIN RegistrationDocType On TypeID = RegistrationDocType.ID
                LEFT JOIN RoadsideInspection ON DocumentsNew.ItemID=RoadsideInspection.ID AND DocumentsNew.CategoryID=7
                LEFT JOIN Training On DocumentsNew.ItemID=Training.ID And DocumentsNew.CategoryID=8 LEFT JOIN TrainingTopic On TopicID = TrainingTopic.ID
                LEFT JOIN Vehicle ON DocumentsNew.ItemID=Vehicle.ID AND DocumentsNew.CategoryID=9
                LEFT JOIN VehicleServiceItems VSI ON DocumentsNew.ItemID=VSI.ID AND DocumentsNew.CategoryID=15

                WHERE DocumentsNew.ContractID=@ContractID
                AND (@CatID=0 OR DocumentsNew.CategoryID=@CatID)
                AND (@SubCatID=0 OR DocumentsNew.SubCategoryID=@SubCatID)
                AND (@ItemID=0 OR DocumentsNew.ItemID=@ItemID)

                ORDER BY ISNULL(DocumentCatagoriesNew.Name,'No Category'),ISNULL(DocumentsSubCategory.Name,'No Category'),DocName,DocumentsNew.ID"

            cmd.CommandText = strSQL
            cmd.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            cmd.Parameters.Add(New SqlParameter("@CatID", SqlDbType.BigInt)).Value = CatID
            cmd.Parameters.Add(New SqlParameter("@SubCatID", SqlDbType.BigInt)).Value = SubCatID
            cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID

            ' One blob command serves every document; only its @DocID value and connection change
            ' per row.
            cmd_blob.CommandText = "Select * FROM Documents WHERE DocumentID=@DocID"
            cmd_blob.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = 0

            rdr = cmd.ExecuteReader
            While rdr.Read

                ic = rdr("DocID")

                ' Turns names into folder names: & becomes -, commas, dots, slashes, backslashes
                ' and colons become _, double quotes are dropped, and the ends are trimmed. The
                ' subcategory name also loses apostrophes. Example: "A/B, Inc." becomes "A_B_
                ' Inc_".
                cat_desc = Trim((rdr("Cat")).Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").replace(":", "_")).Replace("""", "")
                subcat_desc = Trim((rdr("ItemDesc")).Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").replace(":", "_")).Replace("""", "")
                folder_desc = Trim((rdr("SubCat")).Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").Replace("'", "").replace(":", "_")).Replace("""", "")

                ' The location is joined directly to the category name, so it must end in a
                ' backslash, which btnExportBrowse adds.
                If Not System.IO.Directory.Exists(ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc) Then
                    System.IO.Directory.CreateDirectory(ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc)
                End If

                ' A dot after the first character counts as an extension already present;
                ' otherwise the stored type is appended. Example: "scan" of type pdf becomes
                ' "scan.pdf", and ".profile" also gets ".pdf".
                If InStr(rdr("DocName"), ".") > 1 Then
                    file_name = ExportLocation + cat_desc + "\" + subcat_desc + "\" + folder_desc & "\" & rdr("DocName")
                Else
                    file_name = ExportLocation + cat_desc + "\" + subcat_desc + "\" + folder_desc & "\" & rdr("DocName") & "." & rdr("FileType")
                End If

                Try
                    ' Each document opens a connection to its category's store, which Finally
                    ' closes even when the read throws.
                    cnSELECT_blob = New SqlConnection(Database.DocumentMannagerConnectionString(rdr("Cat")))
                    cnSELECT_blob.Open()
                    cmd_blob.Connection = cnSELECT_blob

                    cmd_blob.Parameters("@DocID").Value = JR.GetValue(rdr("DocID"))
                    rdr_blob = cmd_blob.ExecuteReader

                    ' A store with no row for the id writes no file, leaving the folder without
                    ' it.
                    If rdr_blob.Read Then
                        Dim myBin As Byte() = rdr_blob("DocBlob")
                        Dim strm As New IO.MemoryStream(myBin)
                        ' FileMode.Create overwrites, so documents with the same name in one
                        ' folder leave only the last one written.
                        Using fs As New IO.FileStream(file_name, IO.FileMode.Create, IO.FileAccess.Write)
                            strm.WriteTo(fs)
                            fs.Close()
                        End Using
                        strm.Close()

                        myBin = Nothing
                        strm = Nothing
                    End If
                    rdr_blob.Close()
                    cnSELECT_blob.Close()
                Finally
                    cnSELECT_blob.Close()
                End Try

            End While
            rdr.Close()

            Dim pdfFirst As Long = 0
            ' The merged application PDFs run only when the category filter is 0 or 3 and the
            ' subcategory filter is 0 or 998.
            If (CatID = 3 Or CatID = 0) And (SubCatID = 998 Or SubCatID = 0) Then
                Using pdfComb1 As New PdfDocument()

                    ' One row per PDF of a driver's web application, ordered by driver and PDF id
                    ' so each driver's PDFs arrive together and in order. Rows whose pageFileName
                    ' contains a slash are left out, and the item filter narrows to one driver.
                    cmd.CommandText = " Select Driver.ID, Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') AS ItemName,pdf.pdfData 
                        FROM Driver LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplication app On Driver.webAppID=app.ID LEFT JOIN OBDAVIO_DriverPortal.dbo.web_DriverApplicationPDF pdf On app.id=pdf.appId 
                        WHERE Not pageFileName Like '%/%' AND Driver.ContractID=@ContractID AND (@ItemID=0 OR Driver.ID=@ItemID) ORDER BY Driver.ID,pdf.id"
                    rdr = cmd.ExecuteReader
                    While rdr.Read

                        ' A row for a new driver saves the pages gathered for the previous driver
                        ' and then empties the document for reuse; pdfFirst 0 means no driver has
                        ' been read yet. Example: rows for drivers 5, 5, 8 save AllAppDocs-5.pdf
                        ' when the first row for 8 arrives, and AllAppDocs-8.pdf after the loop.
                        If pdfFirst <> rdr("ID") And pdfFirst > 0 Then
                            If pdfComb1.PageCount > 0 Then
                                If Not System.IO.Directory.Exists(ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc) Then
                                    System.IO.Directory.CreateDirectory(ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc)
                                End If
                                file_name = ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc & "\AllAppDocs-" & pdfFirst & ".pdf"
                                pdfComb1.Save(file_name)
                            End If

                            Do While pdfComb1.PageCount > 0
                                pdfComb1.Pages.RemoveAt(0)
                            Loop
                        End If
                        ' Each PDF is opened in Import mode, which PdfSharp needs for copying its
                        ' pages into another document.
                        Using strm As New IO.MemoryStream(CType(rdr("pdfData"), Byte()))
                            Using pdfAdd As PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(strm, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                                For x = 0 To pdfAdd.PageCount - 1
                                    pdfComb1.AddPage(pdfAdd.Pages(x))
                                Next
                            End Using
                        End Using

                        ' Set after this row's pages are added, so the next driver change or the
                        ' final save uses Driver\name\Web Application for the driver just read.
                        pdfFirst = rdr("ID")
                        cat_desc = "Driver"
                        subcat_desc = Trim((rdr("ItemName")).Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_"))
                        folder_desc = "Web Application"
                    End While
                    rdr.Close()

                    ' Saves the last driver's pages, since no later row triggers the save for it.
                    If pdfComb1.PageCount > 0 Then
                        If Not System.IO.Directory.Exists(ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc) Then
                            System.IO.Directory.CreateDirectory(ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc)
                        End If
                        file_name = ExportLocation + cat_desc & "\" & subcat_desc & "\" & folder_desc & "\AllAppDocs-" & pdfFirst & ".pdf"
                        pdfComb1.Save(file_name)
                    End If

                End Using
            End If

            ' Assigning the function name sets the True result.
            ExportFiles = True

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ' ic names the last document reached, or 0 when the failure came before the first row.
            ControlExtensions.HandleException(Me, "An Error Occurred while Exporting Documents: " & ic, ex)
            Return False
        Finally
            cnSELECT.Close()
            cnSELECT_blob.Close()
        End Try

    End Function

    Private Sub btnExportBrowse_Click(sender As Object, e As EventArgs) Handles btnExportBrowse.Click
        Dim dialog1 As FolderBrowserDialog = New FolderBrowserDialog()
        dialog1.ShowNewFolderButton = True
        If dialog1.ShowDialog() = DialogResult.OK Then
            txtExportLocation.Text = dialog1.SelectedPath
            ' Adds the trailing backslash that ExportFiles expects; a root folder such as C:\
            ' already ends in one.
            If Mid(txtExportLocation.Text, txtExportLocation.Text.Length, 1) <> "\" Then
                txtExportLocation.Text += "\"
            End If
        End If
    End Sub

    Private Sub btnDownloadFile_Click(sender As Object, e As EventArgs) Handles btnDownloadFile.Click
        ' Saves whatever the viewer shows, which after a rotation is the rotated temp copy.
        wbDoc.ShowSaveAsDialog()
    End Sub

    Private Sub btnRotate_Click(sender As Object, e As EventArgs) Handles btnRotate.Click
        Dim cmd As New SqlCommand
        Dim cmd_blob As New SqlCommand
        Dim rdr As SqlDataReader
        Dim cnSELECT As New SqlConnection(Database.ConnectionString)
        Dim cnSELECT_blob As New SqlConnection(Database.DocumentMannagerConnectionString(""))
        Dim strSQL As String = ""
        Dim ic As Long = 0

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Rotation works only on a saved pdf document; all three values come from the boxes
            ' LoadDocument fills.
            If txtDocID.Text <> "" And txtFileName.Text <> "" And txtFileType.Text = "pdf" Then
                cnSELECT.Open()
                cmd.Connection = cnSELECT

                wbDoc.Navigate("")

                cmd_blob.CommandText = "Select * FROM Documents WHERE DocumentID=@DocID"
                cmd_blob.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = txtDocID.Text

                ' The store is chosen by the category list's shown text.
                cnSELECT_blob = New SqlConnection(Database.DocumentMannagerConnectionString(ddlCategory.Text))
                cnSELECT_blob.Open()
                cmd_blob.Connection = cnSELECT_blob

                rdr = cmd_blob.ExecuteReader

                If rdr.Read Then

                    ' The pages are copied into a new document so their rotation can be changed
                    ' and saved apart from the source.
                    Using pdfComb1 As New PdfDocument()

                        Using strm As New IO.MemoryStream(CType(rdr("docBlob"), Byte()))
                            Using pdfAdd As PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(strm, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)

                                For x = 0 To pdfAdd.PageCount - 1
                                    pdfComb1.AddPage(pdfAdd.Pages(x))
                                Next

                            End Using
                        End Using

                        If pdfComb1.PageCount > 0 Then

                            ' The counter starts at 1 and grows by one per click. Each click
                            ' starts again from the stored file, so the added angle is 90 times
                            ' the count; the third click, for example, adds 270 degrees.
                            If rotateSuffix = "" Then
                                rotateSuffix = "1"
                            Else
                                rotateSuffix = JR.GetValue(rotateSuffix) + 1
                            End If

                            Dim Dir As String = IO.Path.GetTempPath() + "CAMS\"
                            If Not System.IO.Directory.Exists(Dir) Then
                                System.IO.Directory.CreateDirectory(Dir)
                            End If
                            ' Example: report.pdf on the second click is saved as report.pdf2 in
                            ' the temp subfolder and shown from there.
                            Dim filename As String = txtFileName.Text & rotateSuffix
                            For x = 0 To pdfComb1.PageCount - 1
                                pdfComb1.Pages(x).Rotate = pdfComb1.Pages(x).Rotate + 90 * JR.GetValue(rotateSuffix)
                            Next
                            pdfComb1.Save(Dir & filename)
                            wbDoc.Navigate(Dir + filename)

                        End If

                    End Using

                End If

                rdr.Close()
                cnSELECT_blob.Close()

            End If

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ControlExtensions.HandleException(Me, "An Error Occurred while Trying to Rotate Documents: " & ic, ex)
        Finally
            cnSELECT.Close()
            cnSELECT_blob.Close()
        End Try

    End Sub

End Class
