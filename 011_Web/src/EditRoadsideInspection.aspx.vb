' Lets a user create or edit one roadside inspection for a contract, see that inspection's
' documents and download them as a zip. Page_Load runs on every request and works out inspectionId
' and contractId from the id or cid query value, or from the inspection's own row. It then checks
' contract access and permissions and points the document grid at category 7. On the first load
' only, _FillUI fills the dropdowns and then _FillData loads the record's values. Save copies the
' controls into a Logic.RoadsideInspection through _GetData. Other errors are logged and sent to
' /Error.aspx, while ThreadAbortException, raised by Redirect and Response.End, is always
' rethrown.
Option Explicit On

Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Collections.Generic
Imports PdfSharp.Pdf.IO
Imports PdfSharp.Pdf

Partial Public Class EditRoadsideInspection
    Inherits System.Web.UI.Page

    Public Shadows ReadOnly Property Master As ClientMaster
        Get
            ' Shadows the base Master with a typed version so the page can reach CurrentClient and
            ' SetParentPage without casting at each use.
            Return CType(MyBase.Master, ClientMaster)
        End Get
    End Property

    ''' <summary>
    ''' Neither ID is kept between requests: Page_Load sets both again each time, and the click
    ''' handlers rely on it having run before them.
    ''' </summary>
    Public Property contractId As Integer
    Public Property inspectionId As Integer


    Private Sub Page_Load() Handles Me.Load

        Try
            ' An id of 0 means a new inspection, so the contract must come from cid; otherwise the
            ' contract is read from the inspection's own row.
            inspectionId = Logic.Conversion.ToInteger(Request.Params("id")) 'inspection ID
            If inspectionId = 0 Then
                contractId = Logic.Conversion.ToInteger(Request.Params("cid")) 'contract ID
            Else
                Using connection As New SqlConnection(Logic.Database.ConnectionString)
                    connection.Open()
                    Dim command As New SqlCommand("SELECT ContractID FROM RoadsideInspection WHERE ID=@trainingId", connection)
                    ' The parameter name is only a label; it is bound to the inspection ID and
                    ' matched to ID in RoadsideInspection.
                    command.Parameters.AddWithValue("trainingId", inspectionId)
                    contractId = CInt(command.ExecuteScalar())
                End Using
            End If

            ' Contract access is checked before any permission test or data work, using the
            ' contract found above.
            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If permissions.Contains("Document Export") Then
                Me.btnDownloadAll.Visible = True
            Else
                Me.btnDownloadAll.Visible = False
            End If
            ' This HttpException is raised inside the Try, so the generic catch below logs it and
            ' the user lands on the error page rather than receiving a bare 403.
            If Not permissions.Contains("View Roadside Inspections Page") Then Throw New HttpException(403, "Forbidden")
            If Not permissions.Contains("View Document Edit Page") Then
                Dim columnCount As Integer = gvDocs.Columns.Count
                ' Hides the second-to-last grid column; with 5 columns that is index 3.
                gvDocs.Columns(columnCount - 2).Visible = False
            End If
            If Not permissions.Contains("View Document Upload Page") Then
                btnUploadDoc.Visible = False
            End If

            'document grid
            dsDocs.ConnectionString = Logic.Database.ConnectionString
            If inspectionId > 0 Then
                ' A new inspection has no ID, so -1 is given to the grid's ItemId parameter in
                ' place of 0.
                dsDocs.SelectParameters("ItemId").DefaultValue = inspectionId
            Else
                dsDocs.SelectParameters("ItemId").DefaultValue = -1
            End If
            ' Category 7 is the roadside inspection category; the same number is passed by
            ' btnDownloadAll_Click and joined to RoadsideInspection in the export query.
            dsDocs.SelectParameters("CatID").DefaultValue = 7

            ' Controls keep their values across postbacks, so they are filled only on the first
            ' request. _FillUI must run before _FillData because SelectedValue can only pick items
            ' that already exist.
            If Not IsPostBack Then
                Master.SetParentPage("RoadsideInspections.aspx?cid=" & contractId)
                _FillUI()
                _FillData()
            End If

        Catch ex As System.Threading.ThreadAbortException
            ' do not catch this one
            Throw

        Catch ex As Exception
            ' The log returns an ID that the error page receives so the entry can be found.
            Dim errorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorID)

        End Try
    End Sub


    Private Sub btnCancel_Click() Handles btnCancel.Click
        ' contractId is set by Page_Load on this request, so the return link keeps the user within
        ' the same contract's list.
        Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)
    End Sub


    Private Sub btnSave_Click() Handles btnSave.Click
        ' Stops here when any validator on the page has failed, leaving the form shown with its
        ' messages.
        If Not Page.IsValid Then
            Exit Sub
        End If

        Try
            Dim inspection As Logic.RoadsideInspection
            If inspectionId <> 0 Then
                inspection = New Logic.RoadsideInspection(inspectionId)
            Else
                inspection = New Logic.RoadsideInspection
            End If

            ' Make sure they haven't spoofed the ID.
            If inspection.id = 0 Then
                inspection.contractID = contractId
            ElseIf inspection.contractID <> contractId Then
                Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)
            End If

            _GetData(inspection)
            ' The label passed to Save marks the change as made on the web by the signed-in user.
            inspection.Save("[Web: " & Master.CurrentClient.username & "]")
            Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)

        Catch ex As System.Threading.ThreadAbortException
            ' do not catch this one
            Throw

        Catch ex As Exception
            Dim errorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorID)

        End Try
    End Sub


    '_FillData
    Private Sub _FillData()
        Dim report As Logic.RoadsideInspection
        If inspectionId <> 0 Then
            report = New Logic.RoadsideInspection(inspectionId)
        Else
            report = New Logic.RoadsideInspection
        End If
        ' The record's date goes through ToNullableDate before being formatted for the date box.
        txtDate.Text = Logic.Conversion.ToNullableDate(report.inspectionDate).FormatForHtml()
        ' Each selected value must match an item added by _FillUI; an ID of 0 selects the blank
        ' first item.
        ddlDriver.SelectedValue = report.driverID
        ddlVehicle1.SelectedValue = report.vehicle1ID
        ddlVehicle2.SelectedValue = report.vehicle2ID
        ddlVehicle3.SelectedValue = report.vehicle3ID
        ddlLevel.SelectedValue = report.levelOfInspection
        txtJurisdiction.Text = report.jurisdiction
        chkInspection.Checked = report.haveCopy
        chkViolation.Checked = report.violationDiscovered
        chkCorrectiveAction.Checked = report.evidenceOfRepair
        ' The corrective-action box can be changed only when a violation was recorded.
        chkCorrectiveAction.Enabled = report.violationDiscovered
        txtDescription.Text = report.inspectionDesc
        report = Nothing
    End Sub

    'fill UI
    Private Sub _FillUI()
        ' Every list begins with a blank item of value 0 followed by the contract's entries keyed
        ' by ID. Each vehicle list makes its own ListForContract call, so the three lists are
        ' built separately.
        ddlDriver.Items.AddRange((New ListItem() {New ListItem("", 0)}).Concat(From driver In Logic.Driver.ListForContract(contractId) Select New ListItem(driver.Value, CStr(driver.Key))).ToArray())
        ddlVehicle1.Items.AddRange((New ListItem() {New ListItem("", 0)}).Concat(From vehicle In Logic.Vehicle.ListForContract(contractId) Select New ListItem(vehicle.Value.unit, CStr(vehicle.Key))).ToArray())
        ddlVehicle2.Items.AddRange((New ListItem() {New ListItem("", 0)}).Concat(From vehicle In Logic.Vehicle.ListForContract(contractId) Select New ListItem(vehicle.Value.unit, CStr(vehicle.Key))).ToArray())
        ddlVehicle3.Items.AddRange((New ListItem() {New ListItem("", 0)}).Concat(From vehicle In Logic.Vehicle.ListForContract(contractId) Select New ListItem(vehicle.Value.unit, CStr(vehicle.Key))).ToArray())

    End Sub

    'get data
    Private Sub _GetData(inspection As Logic.RoadsideInspection)
        With inspection
            ' The date text is converted and then passed through Clip before it is stored.
            .inspectionDate = Logic.Conversion.ToDate(txtDate.Text).Clip()
            .driverID = CInt(ddlDriver.SelectedValue())
            ' Along with each ID, the shown text is stored as a name or description, so the blank
            ' item gives an empty text with ID 0.
            .driverName = ddlDriver.SelectedItem.Text()
            .vehicle1ID = CInt(ddlVehicle1.SelectedValue())
            .vehicle1Desc = ddlVehicle1.SelectedItem.Text()
            .vehicle2ID = CInt(ddlVehicle2.SelectedValue())
            .vehicle2Desc = ddlVehicle2.SelectedItem.Text()
            .vehicle3ID = CInt(ddlVehicle3.SelectedValue())
            .vehicle3Desc = ddlVehicle3.SelectedItem.Text()
            ' ddlLevel.Text yields the selected value, which is the same value _FillData sets
            ' through SelectedValue.
            .levelOfInspection = ddlLevel.Text()
            .jurisdiction = txtJurisdiction.Text()
            .haveCopy = chkInspection.Checked
            .violationDiscovered = chkViolation.Checked
            .evidenceOfRepair = chkCorrectiveAction.Checked
            .inspectionDesc = txtDescription.Text()
        End With
    End Sub

    'upload docs
    Protected Sub btnUploadDoc_Click(sender As Object, e As EventArgs) Handles btnUploadDoc.Click
        Try
            ' Documents need an existing inspection to attach to, so for a new one the click does
            ' nothing.
            If inspectionId = 0 Then
                'No id?
            Else
                ' The upload page receives the contract, the item ID and the context name so
                ' documents are filed against this inspection.
                Response.Redirect("DocumentsUploads.aspx?cid=" & contractId & "&ItemID=" & inspectionId & "&ctx=RoadsideInspection")
            End If
        Catch ex As System.Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorID)
        End Try
    End Sub

    'Download Docs
    'Download Button
    Protected Sub btnDownloadAll_Click(sender As Object, e As EventArgs) Handles btnDownloadAll.Click
        ' Exports category 7 documents for this inspection. When inspectionId is 0, the ItemID
        ' filter in the query is turned off and every category 7 document of the contract is
        ' included.
        DownloadFiles(contractId, 7, "RoadsideInspection", inspectionId)
    End Sub
    ''' <summary>
    ''' Parameters are strings, so the integers passed in are converted on the way in and compared
    ''' back as numbers where needed.
    ''' </summary>
    Private Sub DownloadFiles(ContractID As String, CatID As String, CategoryName As String, ItemID As String)
        Dim myCommand As New SqlCommand
        Dim docCommand As New SqlCommand
        Dim myReaderDocs As SqlDataReader
        Dim MyReaderDocBlob As SqlDataReader
        Dim connection As New SqlConnection(Logic.Database.ConnectionString)
        Dim connectionDocs As New SqlConnection(Logic.Database.DocumentMannagerConnectionString(""))
        Dim fullPath As String
        Dim strCat As String = ""
        Dim strDir As String = ""
        Dim strZipPath As String = ""
        ' A new GUID folder per call keeps concurrent exports apart; the item folder and the zip
        ' sit inside and beside it.
        Dim strExport As String = "~/Exports/" & ContractID & "/" & CategoryName & "/" & System.Guid.NewGuid().ToString("N")
        Try
            strDir = HttpContext.Current.Server.MapPath(strExport & "/" & ItemID)
            strZipPath = HttpContext.Current.Server.MapPath(strExport & ".zip")
            If File.Exists(strZipPath) Then
                File.Delete(strZipPath)
            End If
            If Directory.Exists(strDir) Then
                Directory.Delete(strDir, True)
            End If
            If File.Exists(strZipPath) Then
                File.Delete(strZipPath)
            End If

            connection.Open()
            myCommand.Connection = connection
            ' A value of 0 for @CatID or @ItemID turns that filter off. For example, ContractID
            ' 12, CatID 7 and ItemID 45 select only category 7 documents of item 45 in contract
            ' 12, sorted by category, subcategory, name and ID.
            strCat = "SELECT DocumentsNew.ID AS DocID,DocumentsNew.DocName,ISNULL(DocumentCatagoriesNew.Name,'No Category') AS Cat,ISNULL(DocumentsSubCategory.Name,'No Category') AS SubCat,DocumentsNew.FileType, 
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

            myCommand.CommandText = strCat
            myCommand.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            myCommand.Parameters.Add(New SqlParameter("@CatID", SqlDbType.BigInt)).Value = CatID
            myCommand.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID
            docCommand.CommandText = "Select * FROM Documents WHERE DocumentID=@DocID"
            ' The blob command is built once; only @DocID and the connection change for each
            ' document row.
            docCommand.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = 0

            myReaderDocs = myCommand.ExecuteReader()
            While myReaderDocs.Read

                ' Makes the subcategory name usable as a folder: & becomes -, commas, dots and
                ' slashes become _, apostrophes are dropped and the result is trimmed. For
                ' example, "Fines & Fees/2" becomes "Fines - Fees_2".
                Dim SubCat As String = Trim(myReaderDocs("SubCat").Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").Replace("'", ""))
                If Not Directory.Exists(HttpContext.Current.Server.MapPath(strExport & "/" & ItemID & "/" & SubCat)) Then
                    Directory.CreateDirectory(HttpContext.Current.Server.MapPath(strExport & "/" & ItemID & "/" & SubCat))
                End If
                Dim subDir As String = Path.GetFullPath(HttpContext.Current.Server.MapPath(strExport & "/" & ItemID & "/" & SubCat))
                Dim docFileName As String
                ' InStr returns the 1-based position of the dot, so only a dot after the first
                ' character counts as an extension. "report.pdf" is kept as is, while "report"
                ' with FileType "pdf" becomes "report.pdf".
                If InStr(myReaderDocs("DocName"), ".") > 1 Then
                    docFileName = CStr(myReaderDocs("DocName"))
                Else
                    docFileName = CStr(myReaderDocs("DocName")) & "." & CStr(myReaderDocs("FileType"))
                End If
                ' GetFileName drops any folder parts of the name. A row is skipped unless the
                ' resolved file lands directly in its subcategory folder.
                fullPath = Path.GetFullPath(Path.Combine(subDir, Path.GetFileName(docFileName)))
                If Not String.Equals(Path.GetDirectoryName(fullPath), subDir.TrimEnd(Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase) Then
                    Continue While
                End If
                ' The blob store is chosen by the document's category name, and a connection is
                ' opened and closed for each row; Finally closes the last one.
                connectionDocs = New SqlConnection(Logic.Database.DocumentMannagerConnectionString(myReaderDocs("Cat")))
                connectionDocs.Open()
                docCommand.Connection = connectionDocs
                docCommand.Parameters("@DocID").Value = myReaderDocs("DocID")

                MyReaderDocBlob = docCommand.ExecuteReader()

                If MyReaderDocBlob.Read Then
                    ' FileMode.Create overwrites, so a later document with the same file name in
                    ' the same subcategory replaces the earlier file.
                    Dim myData As Byte() = MyReaderDocBlob("DocBlob")
                    'MemoryStream object is created from myData
                    Dim ms As New MemoryStream(myData)
                    'write to disk
                    Using fs As New FileStream(fullPath, FileMode.Create, FileAccess.Write)
                    ms.WriteTo(fs)
                    fs.Close()
                    End Using
                    ms.Close()
                    myData = Nothing
                    ms = Nothing
                End If

                MyReaderDocBlob.Close()
                connectionDocs.Close()
            End While
            myReaderDocs.Close()

            ' Driver documents (category 3) also get the drivers' web application PDFs merged into
            ' one file; with CatID 7 from this page this branch is skipped.
            If CatID = 3 Then
                Using pdfOutput As New PdfDocument()
                    ' myCommand still holds @ContractID and @ItemID from the first query, which
                    ' this text reuses; rows whose pageFileName contains a slash are left out.
                    myCommand.CommandText = " Select Driver.ID, Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') AS ItemName,pdf.pdfData 
                        FROM Driver LEFT JOIN web_DriverApplication app On Driver.webAppID=app.ID LEFT JOIN web_DriverApplicationPDF pdf On app.id=pdf.appId 
                        WHERE Not pageFileName Like '%/%' AND Driver.ContractID=@ContractID AND (@ItemID=0 OR Driver.ID=@ItemID) ORDER BY Driver.ID,pdf.id"
                    myReaderDocs = myCommand.ExecuteReader()
                    While myReaderDocs.Read
                        Using memStream As New MemoryStream(CType(myReaderDocs("pdfData"), Byte()))
                            ' Import mode is needed so the source pages can be copied into
                            ' pdfOutput; pages are appended in driver order, then PDF row order.
                            Using pdfDoc As PdfDocument = PdfReader.Open(memStream, PdfDocumentOpenMode.Import)
                                For Pageidx As Integer = 0 To pdfDoc.PageCount - 1
                                    pdfOutput.AddPage(pdfDoc.Pages(Pageidx))
                                Next
                            End Using
                        End Using
                    End While
                    myReaderDocs.Close()
                    ' The merged file is written only when at least one page was collected.
                    If pdfOutput.PageCount > 0 Then
                        If Not Directory.Exists(HttpContext.Current.Server.MapPath(strExport & "/" & ItemID & "/" & "Web Application")) Then
                            Directory.CreateDirectory(HttpContext.Current.Server.MapPath(strExport & "/" & ItemID & "/" & "Web Application"))
                        End If
                        fullPath = HttpContext.Current.Server.MapPath(strExport & "/" & ItemID & "/Web Application" & "/" & "AllAppDocs-" & ItemID & ".pdf")
                        pdfOutput.Save(fullPath)
                    End If
                End Using
            End If

            ' Makes sure the item folder exists even when no document was written, so the zip can
            ' still be created.
            Directory.CreateDirectory(strDir)
            ' includeBaseDirectory True puts all entries under a folder named after the item ID
            ' inside the zip.
            ZipFile.CreateFromDirectory(strDir, strZipPath, CompressionLevel.Optimal, True)

            With Response
                .Buffer = True
                .Charset = ""
                .Cache.SetCacheability(HttpCacheability.NoCache)
                .ContentType = "application/zip"
                ' For item 45 the download is named CAMS_RoadsideInspection_45.zip.
                .AddHeader("content-disposition", "inline;filename=CAMS_" & CategoryName & "_" & ItemID & ".zip")
                .WriteFile(strZipPath)
                ' Flush sends the file before End, and End throws ThreadAbortException, which is
                ' rethrown below. Finally still runs afterwards and removes the files.
                .Flush()
                .[End]()
            End With
        Catch ex As System.Threading.ThreadAbortException
            ' do not catch this one
            Throw

        Catch ex As Exception
            Dim errorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorID)

        Finally
            connection.Close()
            connectionDocs.Close()
            If strZipPath <> "" AndAlso File.Exists(strZipPath) Then File.Delete(strZipPath)
            ' The parent of strDir is the per-call GUID folder, so this deletes the whole export
            ' tree, including any subcategory and web application folders.
            If strDir <> "" AndAlso Directory.Exists(Path.GetDirectoryName(strDir)) Then Directory.Delete(Path.GetDirectoryName(strDir), True)
        End Try
    End Sub

End Class
