' Serves a stored driver-application image as a file download. Page_Load reads context, id and
' name from the request. LoadImage routes the "DPQ" context to _LoadDPQImage, which reads the
' image bytes and the stored filename from the web_DriverApplication row belonging to the
' session's driver. The bytes are then written back as an attachment, and any failure along that
' path ends in a 404 response.
Imports System
Imports System.Collections.Generic
Imports System.Diagnostics.CodeAnalysis
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Imports Logic

Public Class AttachmentImage
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' When the httpsOnly setting is on, plain HTTP requests are redirected to the HTTPS form
        ' of the same URL before Page_Load runs.
        If My.Settings.httpsOnly Then
            _SecurePage()
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim contextName As String = Conversion.ToString(Request.Params("context"))
        Dim contextId As Integer = Conversion.ToInteger(Request.Params("id"))
        Dim name As String = Conversion.ToString(Request.Params("name"))

        ' When context, id and name all come back empty or zero, the page returns without writing
        ' any file.
        If contextName = "" And contextId = 0 And name = "" Then
            Return
        End If

        Try
            Dim file = LoadImage(contextName, contextId, name)

            ' Keeps only word characters and dots, so a stored name such as "my license (1).jpg"
            ' becomes "mylicense1.jpg". That cleaned name drives both the MIME lookup and the
            ' content-disposition header.
            Dim filename = Regex.Replace(file.Key, "[^\w\.]", "")
            Dim data = file.Value

            With Response
                .Buffer = True
                .Charset = ""
                .Cache.SetCacheability(HttpCacheability.NoCache)

                .ContentType = System.Web.MimeMapping.GetMimeMapping(filename)
                .AddHeader("content-disposition", "attachment;filename=" & filename)
                .BinaryWrite(file.Value)
                .Flush()
                ' Response.End raises ThreadAbortException, which the first Catch swallows so a
                ' finished download is not turned into a 404.
                .End()
            End With
        Catch ex As Threading.ThreadAbortException
            'Do nothing
        Catch ex As Exception
            ' An unknown context or column, a missing row or a failed cast all surface here as a
            ' plain 404.
            Response.StatusCode = 404
            Response.End()
        End Try
    End Sub

    Private Sub _SecurePage()
        Dim serverName As String = Server.UrlEncode(Request.ServerVariables("SERVER_NAME"))
        Dim requestedUrl As String = Request.Url.PathAndQuery

        If (Not Request.IsSecureConnection) Then
            Response.Redirect("https://" + serverName + requestedUrl)
        End If
    End Sub

    Public Function LoadImage(context As String, contextId As Integer, name As String) As KeyValuePair(Of String, Byte())
        Select Case context
            Case "DPQ"
                Return _LoadDPQImage(contextId, name)
            Case Else
                ' Only "DPQ" is recognised; any other context throws, which Page_Load turns into a
                ' 404.
                Throw New ArgumentException(context)
        End Select
    End Function

    Private Function _LoadDPQImage(contextId As Integer, column As String) As KeyValuePair(Of String, Byte())
        Dim query = "
            SELECT @column, @columnFilename 
            FROM OBDAVIO_DriverPortal.dbo.web_DriverApplication 
            WHERE id=@appId AND driverAccountId=@driverId"


        ' Column names cannot be passed as SQL parameters, so the name is spliced into the text
        ' only after it matches one of three fixed names. Replace also rewrites the prefix of
        ' @columnFilename, so "CurrentLicenseFront" yields SELECT CurrentLicenseFront,
        ' CurrentLicenseFrontFilename.
        Select Case column
            Case "CurrentLicenseFront",
                 "CurrentLicenseBack",
                 "MedicalRegistryCard"
                query = query.Replace("@column", column)
            Case Else
                Throw New ArgumentException(column)
        End Select

        Using c = New SqlConnection(Database.ConnectionString)
            c.Open()
            Dim cmd = New SqlCommand(query, c)
            cmd.Parameters.AddWithValue("appId", contextId)
            ' Filtering on the session's driver id means an application id belonging to another
            ' driver returns no row and throws "Not found".
            cmd.Parameters.AddWithValue("driverId", SessionVars.DriverId(Session))
            Dim r = cmd.ExecuteReader()
            If Not r.Read() Then
                Throw New Exception("Not found")
            End If

            ' Column 0 holds the image bytes and column 1 its filename; a NULL in either makes the
            ' cast throw.
            Dim data = CType(r(0), Byte())
            Dim filename = CType(r(1), String)

            Return New KeyValuePair(Of String, Byte())(filename, data)
        End Using

    End Function

End Class
