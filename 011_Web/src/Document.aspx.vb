' Sends a stored document to the browser inline, chosen by a context name and an id from the
' request. When a setting is on, Page_Init can redirect plain HTTP requests to HTTPS. Page_Load
' passes the request through LoadDocument to one loader per context, and each loader checks the
' session's client or driver rights before it returns a filename and bytes. Application pages come
' from the application PDF table, and Document and DocumentNew rows come from contract-mapped
' document stores. FullApplication merges an application's top-level PDF pages into one file. Any
' failure other than the abort raised by Response.End becomes a 404.
Imports Logic
Imports System.IO
Imports System.Web
Imports System.Data.SqlClient
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Public Class Document
	Inherits System.Web.UI.Page

	Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
		If My.Settings.httpsOnly Then
			_SecurePage()
		End If
	End Sub

	Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
		Dim context As String = Conversion.ToString(Request.Params("context"))
		Dim contextId As Integer = Conversion.ToInteger(Request.Params("id"))

		' A request with neither a context nor an id just gets the empty page.
		If context = "" And contextId = 0 Then Exit Sub

		Try
			Dim d As DocumentData = LoadDocument(context, contextId)
			' Keeps only word characters and dots, so "My Report (1).pdf" becomes "MyReport1.pdf"
			' before it goes into the header and the MIME lookup.
			d.Filename = System.Text.RegularExpressions.Regex.Replace(d.Filename, "[^\w\.]", "")
			With Response
				.Buffer = True
				.Charset = ""
				.Cache.SetCacheability(HttpCacheability.NoCache)
				' The MIME type comes from the file extension, which is why loaders return names
				' such as "x.pdf".
				.ContentType = MimeMapping.GetMimeMapping(d.Filename)
				.AddHeader("content-disposition", "inline;filename=" & d.Filename)
				.BinaryWrite(d.Data)
				.Flush()
				' Response.End raises ThreadAbortException. The empty handler below swallows it so
				' a successful download is not turned into a 404.
				.End()
			End With
		Catch Ex As System.Threading.ThreadAbortException
		Catch Ex As Exception
			' I think it's possible that the thread will abort before 
			' this. It seems to happen after the .End
			Response.StatusCode = 404
			' Every other exception ends as 404, including the 403 HttpExceptions thrown by the
			' loaders and the ArgumentException for an unknown context.
			Response.End()
		End Try
	End Sub

	Public Structure DocumentData
		Public Property Filename As String
		Public Property Data As Byte()
	End Structure

	''' <summary>
	''' Maps each context name to its loader; the id means a PDF page id, a document id or an
	''' application id, depending on the context.
	''' </summary>
	Public Function LoadDocument(context As String, contextId As Integer) As DocumentData
		Select Case context
			Case "Application"
				Return _LoadApplicationDocument(contextId)
			Case "Document"
				Return _LoadDocument(contextId)
			Case "DocumentNew"
				Return _LoadDocumentNew(contextId)
			Case "FullApplication"
				Return _LoadFullApplicationDocument(contextId)
			Case Else
				Throw New ArgumentException(context)
		End Select
	End Function

	Private Function _LoadApplicationDocument(docId As Integer) As DocumentData
		Using sqlConnection As New SqlConnection(Database.ConnectionString)
			sqlConnection.Open()
			Dim sqlCommand As New SqlCommand("", sqlConnection)
			sqlCommand.Parameters.AddWithValue("docId", docId)
			sqlCommand.Parameters.AddWithValue("driverId", SessionVars.DriverId(Session))
			sqlCommand.Parameters.AddWithValue("clientId", SessionVars.ClientId(Session))

			' The client must hold the 'View Applications Page' permission before any page is
			' looked up.
			sqlCommand.CommandText = "SELECT COUNT(id) FROM web_ClientPermsMap
                WHERE clientId=@clientId
                AND permId = (SELECT id FROM web_ClientPerms WHERE [name]='View Applications Page')"
			If sqlCommand.ExecuteScalar() = 0 Then
				Throw New HttpException(403, "Forbidden")
			End If

			' A page is visible when its application belongs to the session's driver, or when the
			' application's clientId is one of the client's contracts or an agency mapped to one
			' of them.
			sqlCommand.CommandText = "SELECT pdf.pageTitle, pdf.pdfData
                FROM web_DriverApplicationPdf pdf
                LEFT JOIN web_DriverApplication app ON app.id=pdf.appId
                WHERE pdf.id=@docId AND (app.driverAccountId=@driverId 
                OR app.clientId IN (
                    SELECT contractId FROM web_ClientContractsMap
                        WHERE clientId=@clientId
                    UNION ALL SELECT ca.agencyId
                        FROM ContractAgencyMap ca
                        LEFT JOIN web_ClientContractsMap cc
                            ON cc.contractId=ca.contractId
                        WHERE cc.clientId=@clientId
                ))"
			Dim reader As SqlDataReader = sqlCommand.ExecuteReader()
			If Not reader.Read Then Throw New HttpException(404, "Not Found")
			' The page title plus ".pdf" becomes the filename, which Page_Load strips further.
			Return New DocumentData With
			{
				.Filename = reader(0) & ".pdf",
				.Data = reader(1)
			}
		End Using
	End Function

	Private Function _LoadDocument(docId As Integer) As DocumentData
		Using sqlConnection As New SqlConnection(Database.ConnectionString)
			sqlConnection.Open()
			Dim sqlCommand As New SqlCommand("", sqlConnection)
			sqlCommand.Parameters.Add("docId", SqlDbType.BigInt).Value = docId

			sqlCommand.CommandText = "SELECT MapType,MapId FROM DocumentMap WHERE ImageId=@docId"
			Dim contractId As Integer
			' The reader is closed by this Using before the next statement runs, because a
			' connection can have only one open reader unless multiple active result sets are
			' enabled.
			Using reader = sqlCommand.ExecuteReader()
				If Not reader.Read Then Throw New HttpException(404, "Not Found")
				' MapId is bound as @itemId, and MapType chooses which table holds that item's
				' ContractID.
				sqlCommand.Parameters.Add("itemId", SqlDbType.BigInt).Value = reader(1)
				Select Case CStr(reader(0))
					Case "Accident"
						sqlCommand.CommandText = "SELECT ContractID FROM Accident WHERE ID=@itemId"
					Case "Driver"
						sqlCommand.CommandText = "SELECT ContractID FROM Driver WHERE ID=@itemId"
					Case "Drug & Alcohol Test"
						sqlCommand.CommandText = "SELECT ContractID FROM DrugAlcoholTest WHERE ID=@itemId"
					Case "Registration Document"
						sqlCommand.CommandText = "SELECT ContractID FROM RegistrationDoc WHERE ID=@itemId"
					Case "Roadside Inspection"
						sqlCommand.CommandText = "SELECT ContractID FROM RoadsideInspection WHERE ID=@itemId"
					Case "Safety Score"
						sqlCommand.CommandText = "SELECT ContractID FROM SafetyScore WHERE ID=@itemId"
					Case "Training"
						sqlCommand.CommandText = "SELECT ContractID FROM Training WHERE ID=@itemId"
					Case "Vehicle"
						sqlCommand.CommandText = "SELECT ContractID FROM Vehicle WHERE ID=@itemId"
				End Select
			End Using
			contractId = sqlCommand.ExecuteScalar()

			' The session's client must be mapped to the contract that owns the mapped item.
			sqlCommand.CommandText = "SELECT COUNT(*) FROM Web_ClientContractsMap WHERE clientId=@clientId AND contractId=@contractId"
			sqlCommand.Parameters.Add("clientId", SqlDbType.BigInt).Value = SessionVars.ClientId(Session)
			sqlCommand.Parameters.Add("contractId", SqlDbType.BigInt).Value = contractId
			If CInt(sqlCommand.ExecuteScalar()) = 0 Then Throw New HttpException(403, "Forbidden")

			sqlCommand.CommandText = "SELECT Name,DocBlob FROM Documents WHERE ID=@docId"
			Using sqlDataReader As SqlDataReader = sqlCommand.ExecuteReader()
				If Not sqlDataReader.Read Then Throw New HttpException(404, "Not Found")

				Return New DocumentData With
				{
				.Filename = sqlDataReader(0),
				.Data = sqlDataReader(1)
				}
			End Using
		End Using
	End Function

	Private Function _LoadDocumentNew(docId As Integer) As DocumentData
		Using sqlConnection As New SqlConnection(Database.ConnectionString)
			sqlConnection.Open()
			Dim contractId As Long = 0
			Dim filename As String = ""
			Dim category As String = ""

			Dim sqlCommand As New SqlCommand("", sqlConnection)
			sqlCommand.Parameters.Add("docId", SqlDbType.BigInt).Value = docId

			' ISNULL turns a missing contract into 0 and a missing category into an empty name.
			' The category name later chooses the document store.
			sqlCommand.CommandText = "SELECT ISNULL(DocumentsNew.ContractID,0) AS ContractID,ISNULL(DocumentsNew.DocName,'') AS DocName,ISNULL(DocumentCatagoriesNew.Name,'') AS CatName FROM DocumentsNew LEFT JOIN DocumentCatagoriesNew ON DocumentsNew.CategoryID=DocumentCatagoriesNew.ID WHERE DocumentsNew.ID=@docId"
			Using sdr As SqlDataReader = sqlCommand.ExecuteReader()
				If sdr.Read Then
					contractId = sdr("ContractID")
					filename = sdr("DocName")
					category = sdr("CatName")
				Else
					Throw New HttpException(404, "Not Found")
				End If
			End Using

			sqlCommand.CommandText = "SELECT COUNT(*) FROM Web_ClientContractsMap WHERE clientId=@clientId AND contractId=@contractId"
			sqlCommand.Parameters.Add("clientId", SqlDbType.BigInt).Value = SessionVars.ClientId(Session)
			sqlCommand.Parameters.Add("contractId", SqlDbType.BigInt).Value = contractId

			' A document without a contract resolves to contract 0 and passes only if the client
			' is mapped to 0.
			If CInt(sqlCommand.ExecuteScalar()) = 0 Then
				Throw New HttpException(403, "Forbidden")
			End If

			' The blob lives in a separate database whose connection string depends on the
			' category name read above.
			Using docMannSqlConnection As New SqlConnection(Database.DocumentMannagerConnectionString(category))
			Dim docMannSqlCommand As New SqlCommand
			With docMannSqlConnection
				.Open()
				docMannSqlCommand.Connection = docMannSqlConnection

				docMannSqlCommand.Parameters.Add("docId", SqlDbType.BigInt).Value = docId
				docMannSqlCommand.CommandText = "SELECT DocBlob FROM Documents WHERE DocumentID=@docId"

				Using docReader As SqlDataReader = docMannSqlCommand.ExecuteReader
					If Not docReader.Read Then
						Throw New HttpException(404, "Not Found")
					End If

					Return New DocumentData With
						{
							.Filename = filename,
							.Data = docReader(0)
						}
				End Using
			End With
			End Using
		End Using
	End Function

	Private Function _LoadFullApplicationDocument(appId As Integer) As DocumentData
		' Pages from every stored PDF are collected into this document, which is disposed once its
		' bytes are copied out.
		Using oDocument As New PdfDocument
			Dim pdfData() As Byte
			Using sqlConnection As New SqlConnection(Database.ConnectionString)
				sqlConnection.Open()

				Dim sqlCommand As New SqlCommand("", sqlConnection)
				sqlCommand.Parameters.AddWithValue("appId", appId)
				sqlCommand.Parameters.AddWithValue("driverId", SessionVars.DriverId(Session))
				sqlCommand.Parameters.AddWithValue("clientId", SessionVars.ClientId(Session))

				sqlCommand.CommandText = "SELECT COUNT(id) FROM web_ClientPermsMap
                    WHERE clientId=@clientId
                    AND permId = (SELECT id FROM web_ClientPerms WHERE [name]='View Applications Page')"
				If sqlCommand.ExecuteScalar() = 0 Then
					Throw New HttpException(403, "Forbidden")
				End If

				' Only rows whose pageFileName has no '/' are included, under the same driver or
				' contract rule as single pages. Ordering by pdf.id keeps the pages in insertion
				' order.
				sqlCommand.CommandText = "SELECT pdf.pdfData FROM web_DriverApplicationPDF pdf
                    LEFT JOIN web_DriverApplication app ON app.id=pdf.appId
                    WHERE pdf.appId=@appId AND NOT pageFileName LIKE '%/%'
                     AND (app.driverAccountId=@driverId
                      OR app.clientId IN (
                        SELECT contractId FROM web_ClientContractsMap
                            WHERE clientId=@clientId
                        UNION ALL SELECT ca.agencyId
                            FROM ContractAgencyMap ca
                            LEFT JOIN web_ClientContractsMap cc
                                ON cc.contractId=ca.contractId
                            WHERE cc.clientId=@clientId))
                    ORDER BY pdf.id"

				Dim reader As SqlDataReader = sqlCommand.ExecuteReader()

				While (reader.Read())
					Using pdfStream As New MemoryStream(DirectCast(reader(0), Byte()))
						' Import mode is needed so the pages can be added to another PdfDocument.
						Using pdfPageDoc As PdfDocument = PdfReader.Open(pdfStream, PdfDocumentOpenMode.Import)
							For i As Integer = 0 To pdfPageDoc.PageCount - 1
								oDocument.AddPage(pdfPageDoc.Pages(i))
							Next
						End Using
					End Using
				End While
			End Using

			Using pdfStream As New MemoryStream()
				' The False argument leaves the stream open so ToArray can read the saved bytes.
				oDocument.Save(pdfStream, False)
				pdfData = pdfStream.ToArray()
			End Using

			Return New DocumentData With
				{
					.Filename = "Application.pdf",
					.Data = pdfData
				}
		End Using
	End Function

	Private Sub _SecurePage()
		' The redirect rebuilds the URL from the encoded server name and the original path and
		' query.
		Dim srvName As String = Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
		Dim location As String = Request.Url.PathAndQuery
		If Not Request.IsSecureConnection Then
			Response.Redirect("https://" + srvName + location)
		End If
	End Sub
End Class
