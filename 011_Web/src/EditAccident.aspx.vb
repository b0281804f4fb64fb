Imports System.IO
Imports Logic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports System.IO.Compression

Public Class EditAccident
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' This narrows Page.Master to ClientMaster so that CurrentClient can be reached. The page's
    ''' master must be of that type.
    ''' </summary>
    Public ReadOnly Property Master() As ClientMaster
        Get
            Return MyBase.Master
        End Get
    End Property

    '-----------------------------------------------------------------------------------------------
    Public Property contractId() As Integer
    Public Property accidentId() As Integer

    ''' <summary>
    ''' contractId and accidentId are plain properties and are not kept between requests. They are
    ''' rebuilt here on every load, before any click handler reads them.
    ''' </summary>
    Protected Sub Page_Load() Handles Me.Load

        Try
            accidentId = Conversion.ToInteger(Request.Params("id"))
            If accidentId = 0 Then
                contractId = Conversion.ToInteger(Request.Params("cid"))
            Else
                Using con As New SqlConnection(Database.ConnectionString)
                    con.Open()
                    Dim cmd As New SqlCommand("SELECT ContractID FROM Accident WHERE ID=@accidentId", con)
                    cmd.Parameters.AddWithValue("accidentId", accidentId)
                    ' For an existing accident, the contract comes from the stored row rather than
                    ' the query string. The access check below therefore applies to the contract
                    ' the accident really belongs to.
                    contractId = cmd.ExecuteScalar()
                End Using
            End If
            Master.CurrentClient.VerifyContractAccess(contractId)

            '<--- Mobile Permissions --->
            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If permissions.Contains("Document Export") Then btnDownloadAll.Visible = True Else btnDownloadAll.Visible = False
            ' A missing view permission raises a 403. The catch below logs it and redirects to the
            ' error page like any other failure.
            If Not permissions.Contains("View Accidents Page") Then Throw New HttpException(403, "Forbidden")
            ' This hides the second-to-last grid column, so it depends on the column order in the
            ' markup.
            If Not permissions.Contains("View Document Edit Page") Then gvDocs.Columns(gvDocs.Columns.Count - 2).Visible = False
            If Not permissions.Contains("View Document Upload Page") Then btnUploadDoc.Visible = False

            'Set Document Grid Parameters & connection string
            Me.dsDocs.ConnectionString = Database.ConnectionString
            'query string parameters are used as a unique key to ensure others can not be edited
            If accidentId > 0 Then
                dsDocs.SelectParameters("ItemId").DefaultValue = accidentId
            Else
                dsDocs.SelectParameters("ItemId").DefaultValue = -1 'No search will return matching ID
            End If
            ' Category 1 is the accident category, the same one the export query joins to
            ' Accident.
            dsDocs.SelectParameters("CatID").DefaultValue = 1
            ' On postback the controls keep their posted state, so lists and values are loaded
            ' only once. _FillUI must run before _FillData because SelectedValue has to match an
            ' item that is already in the list.
            If Not Page.IsPostBack Then
                Master.SetParentPage("Accidents.aspx?cid=" & contractId)
                _FillUI()
                _FillData()
            End If
        Catch ex1 As Threading.ThreadAbortException
            ' Response.Redirect and Response.End stop the request by aborting the thread.
            ' Rethrowing keeps those normal exits from being logged and sent to the error page.
            Throw
        Catch ex As Exception
            Dim errorId As Integer
            errorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" + errorId.ToString)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("Accidents.aspx?cid=" & contractId)
    End Sub

    Private Sub btnSave_Click() Handles btnSave.Click
        ' When validation fails, nothing is saved and the page re-renders with the validator
        ' messages.
        If Not Page.IsValid Then Return
        Try
            ' A new Accident() has id 0, which marks a record being created.
            Dim accident As Accident = If(accidentId <> 0, New Accident(accidentId), New Accident())
            If accident.id = 0 Then ' A new accident is being created
                accident.contractID = contractId
            ElseIf accident.contractID = contractId Then
                ' A known accident is being edited and it is the selected contract
            Else ' A known accident is being edited and it is a diffent contract
                ' The redirect ends the request, so an accident from another contract is never
                ' filled or saved.
                Response.Redirect("Accidents.aspx?cid=" & contractId)
            End If

            _GetData(accident)
            ' The save is tagged with the web user's name, for example "[Web: jdoe]".
            accident.Save("[Web: " + Master.CurrentClient.username + "]")
            Response.Redirect("Accidents.aspx?cid=" & contractId)
        Catch ex1 As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer
            errorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" + errorId.ToString)
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------
    Private Sub _FillData()

        Dim accident As Accident = If(accidentId <> 0, New Accident(accidentId), New Accident())
        txtDate.Text = Conversion.ToNullableDate(accident.accidentDate).FormatForHtml()
        ddlDriver.SelectedValue = accident.driverID
        ddlVehicle1.SelectedValue = accident.vehicleID
        ddlVehicle2.SelectedValue = accident.vehicle2ID
        ddlVehicle3.SelectedValue = accident.vehicle3ID
        txtCityState.Text = accident.cityState
        txtInjured.Text = accident.numberInjured
        txtFatal.Text = accident.numberFatal
        chkTowed.Checked = accident.vehicleTowed
        chkHazmat.Checked = accident.hazMatRelease
        chkAccident.Checked = accident.accidentReport
        chkCited.Checked = accident.cited
        chkPostAccident.Checked = accident.postAccidentDocumentation
        chkPostAccident.Enabled = accident.cited
        txtDescription.Text = accident.description

    End Sub

    '-----------------------------------------------------------------------------------------------
    Private Sub _FillUI()
        ' A blank item with value 0 comes first so that "no driver" or "no vehicle" can be chosen.
        ' Each vehicle list queries the contract's vehicles on its own.
        ddlDriver.Items.AddRange((
                {New ListItem("", 0)}.Concat(
                From driver In Driver.ListForContract(contractId)
                Select New ListItem(driver.Value, driver.Key)
            )).ToArray())
        ddlVehicle1.Items.AddRange((
                {New ListItem("", 0)}.Concat(
                From vehicle In Vehicle.ListForContract(contractId)
                Select New ListItem(vehicle.Value.unit, vehicle.Key)
            )).ToArray())
        ddlVehicle2.Items.AddRange((
                {New ListItem("", 0)}.Concat(
                From vehicle In Vehicle.ListForContract(contractId)
                Select New ListItem(vehicle.Value.unit, vehicle.Key)
            )).ToArray())
        ddlVehicle3.Items.AddRange((
                {New ListItem("", 0)}.Concat(
                From vehicle In Vehicle.ListForContract(contractId)
                Select New ListItem(vehicle.Value.unit, vehicle.Key)
            )).ToArray())
    End Sub

    '-----------------------------------------------------------------------------------------------
    Private Sub _GetData(accident As Logic.Accident)
        With accident
            .accidentDate = Conversion.ToDate(txtDate.Text).Clip
            .driverID = ddlDriver.SelectedValue
            ' The display text is stored beside each ID. When the blank item is chosen, the ID is
            ' 0 and the text is empty.
            .driverName = ddlDriver.SelectedItem.Text
            .vehicleID = ddlVehicle1.SelectedValue
            .vehicleDesc = ddlVehicle1.SelectedItem.Text
            .vehicle2ID = ddlVehicle2.SelectedValue
            .vehicle2Desc = ddlVehicle2.SelectedItem.Text
            .vehicle3ID = ddlVehicle3.SelectedValue
            .vehicle3Desc = ddlVehicle3.SelectedItem.Text
            .cityState = txtCityState.Text
            .numberInjured = txtInjured.Text
            .numberFatal = txtFatal.Text
            .vehicleTowed = chkTowed.Checked
            .hazMatRelease = chkHazmat.Checked
            .accidentReport = chkAccident.Checked
            .cited = chkCited.Checked
            .postAccidentDocumentation = chkPostAccident.Checked
            .description = txtDescription.Text
        End With

    End Sub
    '-----------------------------------------------------------------------------------------------
    Protected Sub btnUploadDoc_Click(sender As Object, e As EventArgs) Handles btnUploadDoc.Click
        Try
            If accidentId <> 0 Then
                Response.Redirect("DocumentsUploads.aspx?cid=" & contractId & "&ItemID=" & accidentId & "&ctx=Accident")
            End If
        Catch ex1 As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer
            errorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" + errorId.ToString)
        End Try
    End Sub

    Protected Sub btnDownloadAll_Click(sender As Object, e As EventArgs) Handles btnDownloadAll.Click
        DownloadFiles(contractId, 1, "Accident", accidentId)
    End Sub

    Private Sub DownloadFiles(ByVal ContractID As String, CatID As String, CategoryName As String, ItemID As String)
        Dim sbDocs As New SqlCommand
        Dim sbDocsBlob As New SqlCommand

        Dim sdr As SqlDataReader
        Dim sdrBlob As SqlDataReader

        Dim conDocs As New SqlClient.SqlConnection(Database.ConnectionString)
        Dim conDocsBlob As New SqlClient.SqlConnection(Database.DocumentMannagerConnectionString(""))

        Dim FileName As String
        Dim FileLocation As String = ""
        ' Each export gets its own folder, so two exports of the same item do not share files.
        Dim exportDir As String = "~/Exports/" & Guid.NewGuid().ToString("N") & "/"
        Try
            '******PLEASE DO NOT DELETE THIS STUFF BELOW ********************************************************************

            Dim path As String = HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID)
            ' The zip sits in ~/Exports beside the item folder, not inside it, so
            ' CreateFromDirectory never packs the zip into itself. Example name: Accident-57.zip.
            Dim zipPath As String = HttpContext.Current.Server.MapPath(exportDir & CategoryName & "-" & ItemID & ".zip")
            If File.Exists(zipPath) Then
                File.Delete(zipPath)
            End If
            ' Clearing the previous export first keeps files from an earlier run out of the new
            ' zip.
            If Directory.Exists(path) Then
                Directory.Delete(path, True)
            End If
            If File.Exists(zipPath) Then
                File.Delete(zipPath)
            End If
            '****************************************************************************************************************
            conDocs.Open()
            sbDocs.Connection = conDocs
            FileLocation = "SELECT DocumentsNew.ID AS DocID,DocumentsNew.DocName,ISNULL(DocumentCatagoriesNew.Name,'No Category') AS Cat,ISNULL(DocumentsSubCategory.Name,'No Category') AS SubCat,DocumentsNew.FileType, 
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

            sbDocs.CommandText = FileLocation
            sbDocs.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            sbDocs.Parameters.Add(New SqlParameter("@CatID", SqlDbType.BigInt)).Value = CatID
            ' A value of 0 for @CatID or @ItemID turns that filter off. With accidentId 0, every
            ' category-1 document of the contract is returned.
            sbDocs.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID

            sbDocsBlob.CommandText = "Select * FROM Documents WHERE DocumentID=@DocID"
            sbDocsBlob.Parameters.Add(New SqlParameter("@DocID", SqlDbType.BigInt)).Value = 0
            sdr = sbDocs.ExecuteReader
            Dim data As [Byte]()
            Dim m As MemoryStream
            Dim SubDir As String
            While sdr.Read
                ' The subcategory name becomes a folder name: "&" becomes "-"; ",", ".", "/" and
                ' "\" become "_"; apostrophes are dropped. Example: "Police/Insurance" becomes
                ' "Police_Insurance".
                SubDir = Trim(sdr("SubCat").Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").Replace("'", ""))
                If Not Directory.Exists(HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/" & SubDir)) Then
                    Directory.CreateDirectory(HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/" & SubDir))
                End If
                ' A dot after the first character means the name already has an extension.
                ' Otherwise FileType is appended, so "report" with "pdf" becomes "report.pdf", and
                ' ".notes" becomes ".notes.pdf".
                If InStr(sdr("DocName"), ".") > 1 Then
                    FileName = HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/" & SubDir & "/" & sdr("DocName"))
                Else
                    FileName = HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/" & SubDir & "/" & sdr("DocName") & "." & sdr("FileType"))
                End If
                ' A document whose built path would fall outside this item's export folder, for
                ' instance a DocName holding "..\" segments, is skipped. It is neither fetched nor
                ' written.
                If Not IsInsideFolder(FileName, path) Then Continue While
                ' The blob database is chosen by the document's category name. One connection is
                ' opened and closed for each document.
                conDocsBlob = New SqlClient.SqlConnection(Database.DocumentMannagerConnectionString(sdr("Cat")))
                conDocsBlob.Open()
                sbDocsBlob.Connection = conDocsBlob
                sbDocsBlob.Parameters("@DocID").Value = sdr("DocID")
                sdrBlob = sbDocsBlob.ExecuteReader
                ' A document with no blob row writes no file. Two documents with the same name in
                ' the same folder overwrite each other. Rows are ordered by DocName, then ID, so
                ' the higher ID wins.
                If sdrBlob.Read Then
                    data = CType(sdrBlob("DocBlob"), [Byte]())
                    m = New MemoryStream(data)
                    Using fs As FileStream = New FileStream(FileName, FileMode.Create, FileAccess.Write)
                    m.WriteTo(fs)
                    fs.Close()
                    End Using
                    m.Close()
                    data = Nothing
                    m = Nothing
                End If
                sdrBlob.Close()
                conDocsBlob.Close()
            End While
            sdr.Close()
            If CatID = 3 Then
                Using outPdf = New PdfDocument()
                    sbDocs.CommandText = " Select Driver.ID, Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') AS ItemName,pdf.pdfData 
                        FROM Driver LEFT JOIN web_DriverApplication app On Driver.webAppID=app.ID LEFT JOIN web_DriverApplicationPDF pdf On app.id=pdf.appId 
                        WHERE Not pageFileName Like '%/%' AND Driver.ContractID=@ContractID AND (@ItemID=0 OR Driver.ID=@ItemID) ORDER BY Driver.ID,pdf.id"
                    sdr = sbDocs.ExecuteReader
                    While sdr.Read
                        Using ms As New MemoryStream(CType(sdr("pdfData"), Byte()))
                            Using pdfdoc As PdfDocument = PdfReader.Open(ms, PdfDocumentOpenMode.Import)
                                For i = 0 To pdfdoc.PageCount - 1
                                    outPdf.AddPage(pdfdoc.Pages(i))
                                Next
                            End Using
                        End Using
                    End While
                    sdr.Close()
                    If outPdf.PageCount > 0 Then
                        If Not Directory.Exists(HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/Web Application")) Then
                            Directory.CreateDirectory(HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/Web Application"))
                        End If
                        FileName = HttpContext.Current.Server.MapPath(exportDir & ContractID & "/" & CategoryName & "/" & ItemID & "/Web Application/" & "AllAppDocs-" & ItemID & ".pdf")
                        outPdf.Save(FileName)
                    End If
                End Using
            End If

            ' includeBaseDirectory is True, so entries sit under the item folder, for example
            ' "57/Police_Insurance/report.pdf".
            ZipFile.CreateFromDirectory(path, zipPath, CompressionLevel.Optimal, True)

            With Response
                .Buffer = True
                .Charset = ""
                .Cache.SetCacheability(HttpCacheability.NoCache)
                .ContentType = "application/zip"
                ' With category "Accident" and item 57, the download is named
                ' CAMS_Accident_57.zip.
                .AddHeader("content-disposition", "inline;filename=" & "CAMS_" & CategoryName & "_" & ItemID & ".zip")
                .WriteFile(zipPath)
                .Flush()
                ' End stops page processing once the file has been sent, so nothing else is
                ' written after the zip.
                .End()
            End With
        Catch ex1 As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer
            errorId = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" + errorId.ToString)
        Finally
            conDocs.Close()
            conDocsBlob.Close()
            If Directory.Exists(HttpContext.Current.Server.MapPath(exportDir)) Then Directory.Delete(HttpContext.Current.Server.MapPath(exportDir), True)
        End Try
    End Sub

    ''' <summary>
    ''' This returns true only when the fully resolved filePath starts with the resolved folder plus
    ''' one separator. The added separator keeps "...\Accident\12" from matching a sibling
    ''' "...\Accident\123". Case is ignored, as in Windows paths.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal filePath As String, ByVal folder As String) As Boolean
        Dim baseFolder As String = System.IO.Path.GetFullPath(folder).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
        Return System.IO.Path.GetFullPath(filePath).StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
