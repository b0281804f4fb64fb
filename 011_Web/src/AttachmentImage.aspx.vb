' Streams a stored image back to the browser as a file download, located by the context, id and
' name query parameters. Page_Load passes these to LoadImage, which dispatches on context to
' _LoadDPQImage. That method reads the bytes and the stored filename for an application that
' belongs to the driver in the session. Any failure ends in a 404, and when httpsOnly is set,
' Page_Init first redirects plain HTTP requests.
Imports Logic
Imports System.Web
Imports System.Web.Compilation
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class AttachmentImage
    Inherits Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Init runs before Load, so an insecure request is redirected before any image data is
        ' read.
        If My.Settings.httpsOnly Then _SecurePage()
    End Sub

    Protected Sub Page_Load(
        ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim context As String = Logic.Conversion.ToString(Request.Params("context"))
        Dim contextId As Integer = Logic.Conversion.ToInteger(Request.Params("id"))
        Dim column As String = Logic.Conversion.ToString(Request.Params("name"))
        ' Exits with an empty response only when all three parameters are missing; comparing an
        ' Integer with Nothing compares it with 0.
        If context = "" And contextId = Nothing And column = "" Then Exit Sub

        Try
            Dim p As KeyValuePair(Of String, Byte()) = LoadImage(context, contextId, column)
            ' Removes every character that is not a word character or a dot, so "my file(1).png"
            ' becomes "myfile1.png"; its extension then selects the content type.
            Dim filename As String = System.Text.RegularExpressions.Regex.Replace(p.Key, "[^\w\.]", "")
            Dim data As Byte() = p.Value

            With Response
                .Buffer = True
                .Charset = ""
                .Cache.SetCacheability(HttpCacheability.NoCache)
                .ContentType = System.Web.MimeMapping.GetMimeMapping(filename)
                .AddHeader("content-disposition", "attachment;filename=" & filename)
                .BinaryWrite(p.Value)
                .Flush()
                ' End raises ThreadAbortException, and the first Catch absorbs it so a finished
                ' download is not turned into a 404.
                .[End]()
            End With

        Catch ex As System.Threading.ThreadAbortException
            '-- This is the expected behavior - when End() is called by this code.
        Catch ex As Exception
            ' An unknown context or column, a missing row and a database error all end here.
            Response.StatusCode = 404
            Response.End()
        End Try
    End Sub

    Private Sub _SecurePage()
        Dim ServerName = Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
        Dim PathAndQuery = Request.Url.PathAndQuery
        If (Not Request.IsSecureConnection) Then
            '-- Redirect insecure (HTTP) request by pointing to the exact same url 
            '-- (starting with https) on the secure (HTTPS) branch of my web site.
            Response.Redirect("https://" & ServerName & PathAndQuery)
        End If
    End Sub

    Function LoadImage(context As String, contextId As Integer, name As String) As KeyValuePair(Of String, Byte())
        Select Case context
            Case "DPQ" : Return _LoadDPQImage(contextId, name)
            Case Else : Throw New ArgumentException(context)
        End Select
    End Function

    Private Function _LoadDPQImage(contextId As Integer, column As String) As KeyValuePair(Of String, Byte())

        Dim querystring As String = "
            SELECT @column, @columnFilename 
            FROM web_DriverApplication 
            WHERE id=@appId AND driverAccountId=@driverId"

        ' Only these three names are substituted into the SQL. Replace also matches the start of
        ' @columnFilename, so CurrentLicenseFront selects CurrentLicenseFront and
        ' CurrentLicenseFrontFilename.
        Select Case column
            Case "CurrentLicenseFront" : querystring = querystring.Replace("@column", column)
            Case "CurrentLicenseBack" : querystring = querystring.Replace("@column", column)
            Case "MedicalRegistryCard" : querystring = querystring.Replace("@column", column)
            Case Else : Throw New ArgumentException(column)
        End Select

        Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
            Call cn.Open()
            Dim cmd As New SqlClient.SqlCommand(querystring, cn)

            cmd.Parameters.AddWithValue("appId", contextId)
            ' The query also matches the session's driver id, so it finds a row only for that
            ' driver's own application.
            cmd.Parameters.AddWithValue("driverId", SessionVars.DriverId(Session))

            Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If Not rdr.Read Then Throw New Exception("Not found")

            ' Column 0 holds the bytes and column 1 the filename; a NULL in either makes the cast
            ' throw, which ends in a 404.
            Dim data As Byte() = CType(rdr(0), Byte())
            Dim filename As String = CStr(rdr(1))
            Return New KeyValuePair(Of String, Byte())(filename, data)
        End Using
    End Function

End Class
