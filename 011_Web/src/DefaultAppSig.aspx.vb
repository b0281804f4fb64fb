' Serves and stores the default signature image for a driver application. Every request first
' checks that the application belongs to the session's driver, then the posted action chooses
' between returning the stored SVG and saving new signature data. Saving checks the data URI by
' decoding it and parsing it as SVG. If no signature row is linked yet, it creates one and links
' it to the application, then writes the data into that row. Any other action ends in a 400.
Imports System.Web
Imports System.Web.UI
Imports System.Xml
Imports System.Data.SqlClient
Imports Logic
Imports System.Text.RegularExpressions
Imports Svg
Imports System.IO
Imports System.Text

Public Class DefaultAppSig
	Inherits System.Web.UI.Page

	Protected Sub Page_Load() Handles Me.Load
		Dim appId As Integer = Request.Params("appId")
		Dim driverId As Integer = SessionVars.DriverId(Session)

		' Runs before either action, so nothing is read or written for an application the
		' session's driver does not own; a failed check throws 403.
		_VerifyAccess(appId, driverId)

		Select Case Request.Form("action")
			Case "get"
				_Get(appId)
			Case "update"
				_Update(appId, Request.Form("data"))
			Case Else
				Throw New HttpException(400, "Bad Request")
		End Select
	End Sub

	Private Sub _Get(appId As Integer)
		Using sqlConnection As New SqlConnection(Database.ConnectionString)
			sqlConnection.Open()
			Dim sqlCommand As New SqlCommand("SELECT sig.data 
                FROM web_DriverApplication app
                LEFT JOIN web_Signature sig ON sig.id=app.defaultSignatureId
                WHERE app.id=@appId", sqlConnection)
			sqlCommand.Parameters.AddWithValue("appId", appId)
			Dim signatureSvg As Object = sqlCommand.ExecuteScalar()
			' The LEFT JOIN gives DBNull when the application has no linked signature or the
			' linked row has no data; that case is reported as 404.
			If IsDBNull(signatureSvg) Then
				Throw New HttpException(404, "Not Found")
			End If
			Response.ContentType = "image/svg+xml"
			Response.Clear()
			' Blocks scripts inside the served SVG and stops the browser from treating the body as
			' any type other than SVG.
			Response.AddHeader("Content-Security-Policy", "script-src 'none'")
			Response.AddHeader("X-Content-Type-Options", "nosniff")
			Response.Write(signatureSvg)
			' Ends the response here so no page output is appended after the SVG.
			Response.End()
		End Using
	End Sub

	Private Function _IsEmpty(data As String) As Boolean
		' Accepts an optional "data:" prefix, a MIME part without angle brackets or ampersands,
		' then ";base64," and base64 characters mixed with spaces, tabs or carriage returns. Input
		' that does not match counts as empty.
		Dim match = (New Regex("^(?:data:)?([^<>&]*?);base64,([A-Za-z0-9+/= \t\r]*?)$")).Match(data)
		If Not match.Success OrElse match.Groups.Count <> 3 Then
			Return True
		End If

		Dim mimeType = match.Groups(1).Value
		Dim base64Data = match.Groups(2).Value
		' Pads to a multiple of four: a length of 10 gives (4 - 2) Mod 4 = 2, so two '=' are added
		' to reach 12; a length of 12 gives (4 - 0) Mod 4 = 0 and adds nothing.
		base64Data = base64Data.PadRight(base64Data.Length + (4 - base64Data.Length Mod 4) Mod 4, "="c)
		Dim byteArray As Byte() = System.Convert.FromBase64String(base64Data)
		Using svgStream = New MemoryStream(byteArray)
			Dim svgDocument = Svg.SvgDocument.Open(Of Svg.SvgDocument)(svgStream)
			' A signature that parses with zero width or height counts as empty.
			If svgDocument.Width = 0 Or svgDocument.Height = 0 Then
				Return True
			End If
		End Using

		Return False
	End Function

	Private Sub _Update(appId As Integer, data As String)
		' Rejects empty or malformed signatures before the database is touched.
		If _IsEmpty(data) Then
			Throw New HttpException(400, "Bad Request")
		End If
		Using sqlConnection As New SqlConnection(Database.ConnectionString)
			sqlConnection.Open()
			' Check to see if there is already an associated signature row.
			Dim sqlCommand As New SqlCommand("", sqlConnection)
			sqlCommand.Parameters.AddWithValue("appId", appId)
			sqlCommand.Parameters.AddWithValue("ipAddress", Request.UserHostAddress)
			sqlCommand.CommandText = "SELECT defaultSignatureId FROM web_DriverApplication WHERE id=@appId"
			Dim sigId As Integer
			Dim sigIdAsObj = sqlCommand.ExecuteScalar()
			If Not IsDBNull(sigIdAsObj) Then
				sigId = sigIdAsObj
				sqlCommand.Parameters.AddWithValue("sigId", sigId)
			Else
				' We have to create the associated signature row.
				sqlCommand.CommandText = "INSERT INTO web_Signature (dateSigned,signerIp,context) 
                    VALUES (GETDATE(),@ipAddress,'');
                    SELECT @@IDENTITY;"
				sigId = sqlCommand.ExecuteScalar()
				sqlCommand.CommandText = "UPDATE web_DriverApplication SET defaultSignatureId=@sigId WHERE id=@appId"
				sqlCommand.Parameters.AddWithValue("sigId", sigId)
				sqlCommand.ExecuteNonQuery()
			End If
			' Update signature data.
			sqlCommand.CommandText = "UPDATE web_Signature SET data=@data WHERE id=@sigId"
			sqlCommand.Parameters.AddWithValue("data", data)
			sqlCommand.ExecuteNonQuery()
		End Using
		Response.ContentType = "text/xml"
	End Sub

	Private Sub _VerifyAccess(appId As Integer, accountId As Integer)
		Using sqlConnection As New SqlConnection(Database.ConnectionString)
			sqlConnection.Open()
			Dim sqlCommand As New SqlCommand("SELECT COUNT(id) FROM web_DriverApplication
                WHERE id=@appId AND driverAccountId=@accountId", sqlConnection)
			sqlCommand.Parameters.AddWithValue("appId", appId)
			sqlCommand.Parameters.AddWithValue("accountId", accountId)
			Dim idCount As Integer = sqlCommand.ExecuteScalar()
			If idCount <> 1 Then
				Throw New HttpException(403, "Forbidden")
			End If
		End Using
	End Sub
End Class
