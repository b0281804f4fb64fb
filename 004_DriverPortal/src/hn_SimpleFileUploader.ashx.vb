' Accepts multipart file uploads from a logged-in driver. It saves each allowed file under
' DocUploads with a unique name and records that name in session slots for later use. Requests
' without a driver session get 401 and nothing is saved.
Imports System.Web
Imports System.Web.SessionState
Imports System.IO

Public Class hn_SimpleFileUploader
	Implements System.Web.IHttpHandler, IRequiresSessionState

	' The document and picture types drivers upload; a file of any other type is not kept.
	Private Shared ReadOnly DocumentTypes As String() = {".pdf", ".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tif", ".tiff", ".doc", ".docx", ".xls", ".xlsx", ".txt", ".rtf", ".csv"}

	Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest

		Dim FileName As String
		Dim fileExt As String
		Dim fileSize As String
		Dim saveLocation As String
		Dim UploadDirectory As String
		Dim UploadDirectoryPath As String
		Dim shortName As String
		Dim shortLength As Int16 = 0
		Dim dirInfo As DirectoryInfo
		Dim fileCount As Int16

		context.Response.ContentType = "text/plain"
		If SessionVars.DriverId(context.Session) <= 0 Then
			context.Response.StatusCode = 401
			Return
		End If

		UploadDirectoryPath = HttpContext.Current.Server.MapPath("~/DocUploads/")
		Dim FileList As String() = Directory.GetFiles(UploadDirectoryPath)

		fileCount = CType(FileList.Length, Int16)
		fileCount += 1

		saveLocation = ""
		For Each thisKey As String In context.Request.Files
			Dim PostedFile As HttpPostedFile = context.Request.Files(thisKey)
			FileName = Path.GetFileName(PostedFile.FileName)
			fileExt = PostedFile.ContentType
			fileSize = PostedFile.ContentLength
			If Not String.IsNullOrEmpty(FileName) Then
				fileExt = Path.GetExtension(FileName)
				' Lower-cased first, so ".PDF" passes the same as ".pdf".
				If Not DocumentTypes.Contains(fileExt.ToLowerInvariant()) Then Continue For
				' "report.final.pdf" gives 12, so the stored name is "report.final_" plus 32 hex
				' digits plus ".pdf". A name with no dot, or only a leading dot, keeps its whole
				' name as the base.
				shortLength = FileName.LastIndexOf(".")
				If shortLength < 1 Then
					shortLength = Len(FileName)
				End If
				shortName = Mid(FileName, 1, shortLength) & "_" & Guid.NewGuid().ToString("N") & fileExt
				' Save the file in app_data folder, so we can create
				' a datastream from it in order to save it in db
				saveLocation = HttpContext.Current.Server.MapPath("~/DocUploads/") & shortName
				PostedFile.SaveAs(saveLocation)

				' Uses the first of 25 slots, FileUpload0 to FileUpload24, that is empty or unset.
				' When all are full, the file stays on disk but is not recorded in session.
				For i = 0 To 24
					If context.Session("FileUpload" & i) = "" Then
						context.Session("FileUpload" & i) = shortName
						Exit For
					End If
				Next
			End If
		Next
	End Sub

	ReadOnly Property IsReusable() As Boolean Implements System.Web.IHttpHandler.IsReusable
		Get
			' A new handler instance serves each request.
			Return False
		End Get
	End Property

End Class
