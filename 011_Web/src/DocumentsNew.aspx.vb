' Serves a page that lists the documents attached to one record (an accident, driver, vehicle and
' so on) and lets the user download them as a zip. Page_Load reads the query string into the
' page's properties on every request, resolves and checks contract access and permissions, fills
' the header text once, and binds the dsDocs parameters. The click handlers run after Page_Load
' and depend on those properties. DownloadFiles reads document metadata, writes each blob from a
' per-category database into a unique temporary folder, adds a merged driver-application PDF for
' drivers, zips the folder, streams it, and deletes the folder.
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports System.IO.Compression


Public Class DocumentsNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Gives typed access to the page's master. The CType throws if the page is ever hosted under a
    ''' master that is not a ClientMaster.
    ''' </summary>
    Public Shadows ReadOnly Property Master As ClientMaster
        Get
            Return CType(MyBase.Master, ClientMaster)
        End Get
    End Property

    ''' <summary>
    ''' None of these four values is kept in ViewState. Page_Load sets them again from the query
    ''' string on each request, including postbacks, before any click handler reads them.
    ''' </summary>
    Public Property contractId As Integer
    Public Property itemContext As String
    Public Property itemId As Integer
    Public Property appId As Long

    Protected Sub Page_Load() Handles Me.Load
        Try
            ' A nonzero cid from the query overrides the contract found from the item. When that
            ' happens, both contracts are checked further down.
            Dim reqContractId As Long = Logic.Conversion.ToInteger(Request.Params("cid"))
            itemContext = Logic.Conversion.ToString(Request.Params("ctx"))
            itemId = Logic.Conversion.ToInteger(Request.Params("id"))
            appId = Logic.Conversion.ToInteger(Request.Params("appid"))

            ' Returns 0 for contexts without an item table, such as "uncat" or "other". In that
            ' case only the requested contract is verified.
            Dim itemContractId As Integer = _GetContractId(itemContext, itemId)
            contractId = itemContractId
            ' Example: the query has cid=42 and the item belongs to contract 17. contractId
            ' becomes 42, and access to both 42 and 17 is verified. This stops a caller from
            ' pairing an allowed contract with another contract's item.
            If reqContractId <> 0 Then contractId = reqContractId

            Master.CurrentClient.VerifyContractAccess(contractId)
            If itemContractId <> 0 AndAlso itemContractId <> contractId Then
                Master.CurrentClient.VerifyContractAccess(itemContractId)
            End If

            ' This exception is caught by the Catch below. The user is therefore redirected to the
            ' error page instead of receiving a 403 status.
            If Not _HasPerms(itemContext) Then Throw New HttpException(403, "Forbidden")

            Dim perms = Master.CurrentClient.Permissions

            If perms.Contains("Document Export") Then
                btnDownload.Visible = True
            Else
                btnDownload.Visible = False
            End If

            If perms.Contains("View Document Edit Page") = False Then
                ' Hides the second-to-last grid column for users without the "View Document Edit
                ' Page" permission. This depends on the column order in the markup.
                gvDocs.Columns(gvDocs.Columns.Count - 2).Visible = False
            End If

            If Not Page.IsPostBack Then
                ' The header labels are set only on the first load and are expected to survive
                ' postbacks through control state.
                _FillData(itemContext, itemId, appId)
            End If

            ' The data source parameters are set on every request, not just the first. Paging or
            ' sorting postbacks then query with the same filter.
            dsDocs.ConnectionString = Logic.Database.ConnectionString
            ' For contexts outside the map, the raw context string itself becomes CatID.
            dsDocs.SelectParameters("CatID").DefaultValue = _GetContextMapString(itemContext)
            dsDocs.SelectParameters("itemId").DefaultValue = itemId
            dsDocs.SelectParameters("ContractID").DefaultValue = contractId
            dsDocs.SelectParameters("ctx").DefaultValue = itemContext
            dsDocs.SelectParameters("appid").DefaultValue = appId
        Catch ex As Exception
            Dim id = Logic.[Error].Log(ex)

            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnDownload_Click() Handles btnDownload.Click
        ' This mapping matches _GetContextMapString for these contexts. DriverDPQ, uncat, other,
        ' CompanyPolicies and SafetyScore keep 0, so clicking the button does nothing for them.
        Dim catID As Long = 0

        Select Case itemContext
            Case "Accident"
                catID = 1

            Case "Driver"
                catID = 3

            Case "DrugAlcoholTest"
                catID = 4

            Case "RoadsideInspection"
                catID = 7

            Case "Training"
                catID = 8

            Case "Vehicle"
                catID = 9

            Case "RegistrationDoc"
                catID = 6

            Case Else

        End Select

        If catID > 0 Then
            DownloadFiles(contractId, catID, itemContext, itemId)
        End If

    End Sub

    Private Sub btnUploadDoc_Click() Handles btnUploadDoc.Click
        If itemId <> 0 Then
            ' Does nothing when there is no item, so the user stays on this page.
            Response.Redirect("DocumentsUploads.aspx?cid=" & contractId & "&ItemID=" & itemId & "&ctx=" & itemContext)
        End If
    End Sub

    ''' <summary>
    ''' All four arguments arrive as strings and are converted back when used as SQL parameters and
    ''' compared.
    ''' </summary>
    Private Sub DownloadFiles(ByVal ContractID As String, ByVal CatID As String, CategoryName As String, ItemID As String)
        Dim SQL, SQLCat, ServerFile As String
        Dim dt As String
        Dim Cmd, CmdSub As New SqlClient.SqlCommand
        Dim Rs, RsSub As SqlClient.SqlDataReader
        Dim myConn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
        Dim myConnSub As New SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString(""))
        Dim fPath, BasePath As String
        ' A fresh GUID folder per request keeps concurrent downloads from sharing files. Example:
        ' ContractID 42, CategoryName "Driver" and ItemID 7 give ~/Exports/42/Driver/<guid>, with
        ' documents under <guid>/7/<subcat>/ and the zip at <guid>/Driver-7.zip.
        Dim ExportDir As String = "~/Exports/" & ContractID & "/" & CategoryName & "/" & Guid.NewGuid().ToString("N")
        SQLCat = ""
        Try
            'Copy the files to Exports
            BasePath = System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID)
            ' The zip sits beside BasePath, not inside it. This way CreateFromDirectory does not
            ' try to include its own output.
            ServerFile = System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & CategoryName & "-" & ItemID & ".zip")

            ' Because the folder name is new for each request, these existence checks normally
            ' find nothing to delete.
            If (File.Exists(ServerFile)) Then
                File.Delete(ServerFile)
            End If

            'Delete Files to be exported from the Container
            If Directory.Exists(BasePath) Then
                Directory.Delete(BasePath, True)
            End If

            If (File.Exists(ServerFile)) Then
                File.Delete(ServerFile)
            End If

            myConn.Open()
            Cmd.Connection = myConn
            SQL = "SELECT DocumentsNew.ID AS DocID,DocumentsNew.DocName,ISNULL(DocumentCatagoriesNew.Name,'No Category') AS Cat,ISNULL(DocumentsSubCategory.Name,'No Category') AS SubCat,DocumentsNew.FileType, 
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
            Cmd.CommandText = SQL
            ' A value of 0 for @CatID or @ItemID disables that filter in the WHERE clause. In this
            ' page both values are normally nonzero.
            Cmd.Parameters.Add(New SqlClient.SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            Cmd.Parameters.Add(New SqlClient.SqlParameter("@CatID", SqlDbType.BigInt)).Value = CatID
            Cmd.Parameters.Add(New SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = ItemID

            ' The command is built once and reused for every row; only the @DocID value changes.
            CmdSub.CommandText = "Select * FROM Documents WHERE DocumentID=@DocID"
            CmdSub.Parameters.Add(New SqlClient.SqlParameter("@DocID", SqlDbType.BigInt)).Value = 0

            Rs = Cmd.ExecuteReader
            ' The outer reader stays open on myConn while each blob is fetched over a separate
            ' connection. A single SqlConnection without MARS cannot run a second command while a
            ' reader is open.
            While Rs.Read
                ' Turns the subcategory name into a folder name. Example: "Medical & DOT/Cert."
                ' becomes "Medical - DOT_Cert_".
                dt = Trim(Rs("SubCat").Replace("&", "-").Replace(",", "_").Replace(".", "_").Replace("/", "_").Replace("\", "_").Replace("'", ""))
                If Not Directory.Exists(System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/" & dt)) Then
                    Directory.CreateDirectory(System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/" & dt))
                End If

                ' InStr is 1-based, so "> 1" means there is a dot after the first character.
                ' Example: "report.pdf" (dot at position 7) is kept as is, while "report" with
                ' FileType "pdf" becomes "report.pdf". With FileMode.Create, a later row with the
                ' same name in the same folder replaces the earlier file.
                If InStr(Rs("DocName"), ".") > 1 Then
                    fPath = System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/" & dt & "/" & Rs("DocName"))
                Else
                    fPath = System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/" & dt & "/" & Rs("DocName") & "." & Rs("FileType"))
                End If
                ' The document store connection is chosen per row by category name. Documents of
                ' different categories can therefore come from different databases.
                myConnSub = New SqlClient.SqlConnection(Logic.Database.DocumentMannagerConnectionString(Rs("Cat")))
                myConnSub.Open()
                CmdSub.Connection = myConnSub
                CmdSub.Parameters("@DocID").Value = Rs("DocID")
                RsSub = CmdSub.ExecuteReader
                Using RsSub
                ' If the store has no row for the document, nothing is written and the loop moves
                ' to the next document.
                If RsSub.Read Then
                    Dim MyData As Byte() = CType(RsSub("DocBlob"), Byte())
                    Dim ms As New MemoryStream(MyData)
                    Using fs As New FileStream(fPath, FileMode.Create, FileAccess.Write)
                    ms.WriteTo(fs)
                    fs.Close()
                    End Using
                    ms.Close()
                    MyData = Nothing
                    ms = Nothing
                End If
                RsSub.Close()
                End Using
                myConnSub.Close()
            End While
            Rs.Close()
            ' Drivers also get their web application pages. Every pdfData row is appended, in
            ' Driver.ID and then pdf.id order, to one combined PDF.
            If CatID = 3 Then
                Using outputDoc As New PdfDocument()
                    ' Reuses Cmd and its @ContractID and @ItemID parameters from the first query.
                    ' @CatID is still attached but not referenced here. Rows whose pageFileName
                    ' contains "/" are excluded.
                    Cmd.CommandText = " Select Driver.ID, Driver.LastName + ', ' + Driver.FirstName + ' ' + ISNULL(Driver.MiddleName,'') + ' ' + ISNULL(Driver.Suffix,'') AS ItemName,pdf.pdfData 
                        FROM Driver LEFT JOIN web_DriverApplication app On Driver.webAppID=app.ID LEFT JOIN web_DriverApplicationPDF pdf On app.id=pdf.appId 
                        WHERE Not pageFileName Like '%/%' AND Driver.ContractID=@ContractID AND (@ItemID=0 OR Driver.ID=@ItemID) ORDER BY Driver.ID,pdf.id"
                    Rs = Cmd.ExecuteReader
                    While Rs.Read
                        Using stream = New MemoryStream(CType(Rs("pdfData"), Byte()))
                            ' Import mode is required for PdfSharp to copy pages from this
                            ' document into outputDoc.
                            Using inputPDF As PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(stream, PdfDocumentOpenMode.Import)
                                For I = 0 To inputPDF.PageCount - 1
                                    outputDoc.AddPage(inputPDF.Pages(I))
                                Next
                            End Using
                        End Using

                    End While
                    Rs.Close()

                    ' The file and its "Web Application" folder are created only when at least one
                    ' page was merged.
                    If outputDoc.PageCount > 0 Then
                        If Not Directory.Exists(System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/Web Application")) Then
                            Directory.CreateDirectory(System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/Web Application"))
                        End If

                        fPath = System.Web.HttpContext.Current.Server.MapPath(ExportDir & "/" & ItemID & "/Web Application/AllAppDocs-" & ItemID & ".pdf")
                        outputDoc.Save(fPath)
                    End If

                End Using

            End If

            ' includeBaseDirectory True makes the item folder (for example "7") the root entry
            ' inside the zip. If no document row created BasePath, this call throws and the Catch
            ' below handles it.
            ZipFile.CreateFromDirectory(BasePath, ServerFile, CompressionLevel.Optimal, True)

            With Response
                .Buffer = True
                .Charset = ""
                .Cache.SetCacheability(HttpCacheability.NoCache)
                .ContentType = "application/zip"
                ' The saved name is built from the category and item, for example
                ' CAMS_Driver_7.zip.
                .AddHeader("content-disposition", "inline;filename=CAMS_" & CategoryName & "_" & ItemID & ".zip")
                .WriteFile(ServerFile)
                .Flush()
                ' Response.End raises ThreadAbortException. The When filter lets it pass without
                ' logging, and the Finally block still removes the export folder.
                .End()
            End With

        Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
            Dim id = Logic.[Error].Log(ex)

            Response.Redirect("/Error.aspx?id=" & id)
        Finally
            myConn.Close()
            ' myConnSub refers to the connection from the last row processed, or to the initial
            ' unopened one when no rows were read.
            myConnSub.Close()
            ' Deletes the whole GUID folder, including both the extracted files and the zip, once
            ' the response has been written or has failed.
            If Directory.Exists(System.Web.HttpContext.Current.Server.MapPath(ExportDir)) Then
                Directory.Delete(System.Web.HttpContext.Current.Server.MapPath(ExportDir), True)
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        ' Contexts not listed here cause no redirect, and the page simply posts back.
        Select Case itemContext
            Case "Accident"
                Response.Redirect("Accidents.aspx?cid=" & contractId)
            Case "Driver"
                Response.Redirect("Drivers.aspx?cid=" & contractId)
            Case "DriverDPQ"
                Response.Redirect("Recruiting.aspx?cid=" & contractId)
            Case "DrugAlcoholTest"
                Response.Redirect("DrugAlcoholTests.aspx?cid=" & contractId)
            Case "RegistrationDoc"
                Response.Redirect("Dashboard.aspx?cid=" & contractId)
            Case "CompanyPolicies"
                Response.Redirect("Dashboard.aspx?cid=" & contractId)
            Case "RoadsideInspection"
                Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)
            Case "SafetyScore"
                Response.Redirect("Dashboard.aspx")
            Case "Training"
                Response.Redirect("Training.aspx?cid=" & contractId)
            Case "Vehicle"
                Response.Redirect("Vehicles.aspx?cid=" & contractId)
            Case "uncat"
                Response.Redirect("DocumentsUploads.aspx?cid=" & contractId)
            Case "other"
                Response.Redirect("DocumentsUploads.aspx?cid=" & contractId)
        End Select
    End Sub

    ''' <summary>
    ''' Maps a context to the category id used by the grid's data source. Example: "Vehicle" gives
    ''' "9", and an unknown "foo" is returned unchanged as "foo".
    ''' </summary>
    Private Function _GetContextMapString(ByVal itemContext As String) As String
        Select Case itemContext
            Case "Accident"
                Return "1"
            Case "Driver"
                Return "3"
            Case "DriverDPQ"
                ' The integer 3 is converted to the string "3", so DriverDPQ shares the Driver
                ' category.
                Return 3
            Case "DrugAlcoholTest"
                Return "4"
            Case "RegistrationDoc"
                Return "6"
            Case "RoadsideInspection"
                Return "7"
            Case "Training"
                Return "8"
            Case "Vehicle"
                Return "9"
            Case "uncat"
                Return "12"
            Case "other"
                Return "13"
            Case "CompanyPolicies"
                Return "14"
            Case Else
                Return itemContext
        End Select
    End Function

    ''' <summary>
    ''' Sets the breadcrumb parent, the context label and the item name shown in the header. Only
    ''' one scalar query runs, and its text depends on the context.
    ''' </summary>
    Private Sub _FillData(ByVal itemContext As String, ByVal itemId As Integer, ByVal appID As Long)
        Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            conn.Open()

            Dim cmd As New SqlClient.SqlCommand("", conn)
            cmd.Parameters.Add("itemId", SqlDbType.BigInt).Value = itemId

            Select Case itemContext
                Case "Accident"
                    Master.SetParentPage("Accidents.aspx?cid=" & contractId)
                    Me.litContext.Text = "Accident"

                    cmd.CommandText = "SELECT DriverName+' - '+FORMAT(AccidentDate,'MM/dd/yyyy') FROM Accident WHERE ID=@itemId"
                Case "Driver"
                    Master.SetParentPage("Drivers.aspx?cid=" & contractId)
                    Me.litContext.Text = "Driver"

                    cmd.CommandText = "SELECT LastName+', '+FirstName+' '+ISNULL(MiddleName,'')+(CASE WHEN ISNULL(Suffix,'')='' THEN '' ELSE ', '+Suffix END) FROM Driver WHERE ID=@itemId"
                Case "DriverDPQ"
                    ' A DriverDPQ page with no driver id refers to an applicant who is not yet a
                    ' driver. The name is then read from the web application table using appID
                    ' instead.
                    If itemId > 0 Then
                        Master.SetParentPage("Recruiting.aspx?cid=" & contractId)
                        Me.litContext.Text = "Driver"

                        cmd.CommandText = "SELECT LastName+', '+FirstName+' '+ISNULL(MiddleName,'')+(CASE WHEN ISNULL(Suffix,'')='' THEN '' ELSE ', '+Suffix END) FROM Driver WHERE ID=@itemId"
                    Else
                        Master.SetParentPage("Recruiting.aspx?cid=" & contractId)
                        Me.litContext.Text = "Driver"

                        cmd.CommandText = "SELECT applicantNameLast + ', ' + applicantNameFirst + CASE WHEN NOT NULLIF(applicantNameMiddle, '') IS NULL THEN ' ' + applicantNameMiddle ELSE '' END + CASE WHEN NOT NULLIF(applicantNameSuffix, '') IS NULL THEN ', ' + applicantNameSuffix ELSE '' END FROM web_DriverApplication WHERE ID=@appid"
                        cmd.Parameters.Add("appid", SqlDbType.BigInt).Value = appID
                    End If

                Case "DrugAlcoholTest"
                    Master.SetParentPage("DrugAlcoholTests.aspx?cid=" & contractId)
                    Me.litContext.Text = "Drug &amp; Alcohol Test"

                    cmd.CommandText = "SELECT DriverName+' - '+FORMAT(TestDate,'MM/dd/yyyy') FROM DrugAlcoholTest WHERE ID=@itemId"
                Case "RegistrationDoc"
                    Master.SetParentPage("Dashboard.aspx?cid=" & contractId)
                    Me.litContext.Text = "Carrier Registration & Permits"

                    ' Registration and policy documents belong to the contract rather than an
                    ' item, so the header shows the customer name of the contract.
                    cmd.CommandText = "SELECT Customer.Name FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ServiceContract.ID=@contractId"
                    cmd.Parameters.Add("contractId", SqlDbType.BigInt).Value = contractId
                Case "CompanyPolicies"
                    Master.SetParentPage("Dashboard.aspx?cid=" & contractId)
                    Me.litContext.Text = "Company Policies & Forms"

                    cmd.CommandText = "SELECT Customer.Name FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ServiceContract.ID=@contractId"
                    cmd.Parameters.Add("contractId", SqlDbType.BigInt).Value = contractId
                Case "RoadsideInspection"
                    Master.SetParentPage("RoadsideInspections.aspx?cid=" & contractId)
                    Me.litContext.Text = "Roadside Inspection"

                    cmd.CommandText = "SELECT DriverName+' - '+FORMAT(InspectionDate,'MM/dd/yyyy') FROM RoadsideInspection WHERE ID=@itemId"
                ' SafetyScore is the only context that does not set a parent page.
                Case "SafetyScore"
                    Me.litContext.Text = "Safety Score"

                    cmd.CommandText = "SELECT FORMAT(ScoreDate,'MM/dd/yyyy') FROM SafetyScore WHERE ID=@itemId"
                Case "Training"
                    Master.SetParentPage("Training.aspx?cid=" & contractId)
                    Me.litContext.Text = "Training"

                    cmd.CommandText = "SELECT tt.Name+' - '+d.LastName+', '+d.FirstName+' '+ISNULL(d.MiddleName,'')+(CASE WHEN ISNULL(Suffix,'')='' THEN '' ELSE ', '+Suffix END) FROM Training t LEFT JOIN TrainingTopic tt ON t.TopicID=tt.ID LEFT JOIN Driver d ON t.DriverID=d.ID WHERE t.ID=@itemId"
                Case "Vehicle"
                    Master.SetParentPage("Vehicles.aspx?cid=" & contractId)
                    Me.litContext.Text = "Vehicle"

                    cmd.CommandText = "SELECT Unit FROM Vehicle WHERE ID=@itemId"
                Case "uncat"
                    Master.SetParentPage("DocumentsUploads.aspx?cid=" & contractId)
                    Me.litContext.Text = "Uncategorized "

                    cmd.CommandText = "SELECT 'Uncategorized Documents'"
                Case "other"
                    Master.SetParentPage("DocumentsUploads.aspx?cid=" & contractId)
                    Me.litContext.Text = "Other "

                    cmd.CommandText = "SELECT 'Other Documents'"
            End Select

            ' Contexts not handled above never reach this call, because _HasPerms has already
            ' rejected them. The result is HTML-encoded because names come from stored data.
            Me.litItemName.Text = HttpUtility.HtmlEncode(cmd.ExecuteScalar)
        End Using
    End Sub

    Private Function _HasPerms(ByVal context As String) As Boolean
        Dim perms = Master.CurrentClient.Permissions

        ' The Select reads the page's itemContext field, not the context parameter. Page_Load
        ' passes that same field, so both hold the same value.
        Select Case itemContext
            Case "Accident"
                Return perms.Contains("View Accidents Page")
            Case "Driver", "DriverDPQ"
                Return perms.Contains("View Drivers Page")
            Case "DrugAlcoholTest"
                Return perms.Contains("View Tests Page")
            Case "RegistrationDoc"
                Return perms.Contains("View Carrier Registration & Permits Page")
            Case "CompanyPolicies"
                Return perms.Contains("View Company Policies & Forms Page")
            Case "RoadsideInspection"
                Return perms.Contains("View Roadside Inspections Page")
            Case "SafetyScore"
                Return perms.Contains("View Safety Scores")
            Case "Training"
                Return perms.Contains("View Training Page")
            Case "Vehicle"
                Return perms.Contains("View Vehicles Page")
            Case "uncat"
                Return perms.Contains("Upload Documents - OBDAVIO Staff Review")
            Case "other"
                Return perms.Contains("Upload Documents - Other")
            Case Else
        End Select

        ' Reached for any context without its own Case, so unknown contexts are denied.
        Return False
    End Function

    Private Function _GetContractId(ByVal context As String, ByVal itemId As Integer) As Integer
        Dim contracts() As String = New String() {"Accident", "Driver", "DriverDPQ", "DrugAlcoholTest", "RegistrationDoc", "RoadsideInspection", "SafetyScore", "Training", "Vehicle"}
        ' Returning Nothing from an Integer function yields 0, which Page_Load treats as "no item
        ' contract".
        If contracts.Contains(context) = False Then Return Nothing

        Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            conn.Open()

            ' The table name is spliced into the SQL. It can only be one of the listed context
            ' names, with DriverDPQ mapped to the Driver table.
            Dim tbl As String = context
            If tbl = "DriverDPQ" Then tbl = "Driver"

            Dim cmd As New SqlClient.SqlCommand("SELECT ContractID FROM " & tbl & " WHERE ID=@itemId", conn)
            cmd.Parameters.Add("itemId", SqlDbType.BigInt).Value = itemId
            ' No matching row gives Nothing, which converts to 0.
            Return cmd.ExecuteScalar
        End Using
    End Function

End Class
