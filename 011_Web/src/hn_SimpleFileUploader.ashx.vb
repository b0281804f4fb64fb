Imports System.Web
Imports System.Web.SessionState
Imports System.IO

Public Class hn_SimpleFileUploader
    Implements System.Web.IHttpHandler, IRequiresSessionState

    ' The document and picture types clients upload; a file of any other type is not kept.
    Private Shared ReadOnly DocumentTypes As String() = {".pdf", ".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tif", ".tiff", ".doc", ".docx", ".xls", ".xlsx", ".txt", ".rtf", ".csv"}

    Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Response.ContentType = "text/plain"
        If SessionVars.ClientId(context.Session) <= 0 Then
            context.Response.StatusCode = 401
            Return
        End If

        Dim url As String = HttpContext.Current.Server.MapPath("~/DocUploads/")
        Dim FileArr() As String
        Dim k As Short = 0
        Dim sFile As String

        Dim FileNum As Short
        Dim ShortenFileName As String = ""
        FileArr = Directory.GetFiles(url)
        FileNum = FileArr.Length
        FileNum = FileNum + 1

        For Each strFile As String In context.Request.Files
            'Get the file's information.
            Dim File As HttpPostedFile = context.Request.Files(strFile)
            sFile = Path.GetFileName(File.FileName)
            Dim vType As String = File.ContentType
            Dim vSize As String = File.ContentLength

            'Ignore the blank, could not get the file's information.
            If String.IsNullOrEmpty(sFile) Then Continue For

            'Get the file's extension.
            vType = Path.GetExtension(sFile)
            If Not DocumentTypes.Contains(vType.ToLowerInvariant()) Then Continue For
            k = CShort(sFile.LastIndexOf("."))
            If k < 1 Then k = CShort(Len(sFile))

            'Get the file name of file.
            ShortenFileName = Mid(sFile, 1, k) + "_" & Guid.NewGuid().ToString("N") & vType

            'Set path.
            Dim sPath As String = HttpContext.Current.Server.MapPath("~/DocUploads/") + ShortenFileName
            'Save the file.
            File.SaveAs(sPath)

            'Save the upload file name to session. for using in form submit
            For i As Integer = 0 To 24
                If context.Session("FileUpload" & CStr(i)) = "" Then
                    context.Session("FileUpload" & CStr(i)) = ShortenFileName
                    Exit For
                End If
            Next

        Next

    End Sub

    ReadOnly Property IsReusable() As Boolean Implements IHttpHandler.IsReusable
        Get
            Return False
        End Get
    End Property

End Class
