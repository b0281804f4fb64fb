' Sends an order request as JSON to the configured create-order URL and turns the reply into a
' ProductResponse. Send serializes the whole object, so the body carries requestDetails, with its
' nested client and driver structures, alongside username and password. When the server answers
' with an error HTTP status but still sends a body, that body is parsed the same way, so callers
' check requestStatus and responseErrors rather than catch exceptions.
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Public Class ProductRequest
	Public Property requestDetails As RequestDetailsFormat

	Public Property username As String
	Public Property password As String

	Public Function Send() As ProductResponse
		Dim oRequest As HttpWebRequest = DirectCast(WebRequest.Create(My.Settings.CreateOrderUrl), HttpWebRequest)
		oRequest.Accept = "application/json"
		oRequest.ContentType = "application/json"
		oRequest.Method = "POST"

		Using oWriter As New StreamWriter(oRequest.GetRequestStream())
			' Dates go out as yyyy-MM-dd and null strings or lists are dropped; structure-typed
			' members such as birthDate are never null, so they are always written.
			Dim sSerialized As String = JsonConvert.SerializeObject(Me, New JsonSerializerSettings With {.DateFormatString = "yyyy-MM-dd", .NullValueHandling = NullValueHandling.Ignore})
			oWriter.Write(sSerialized)
		End Using

		Dim oResponse As HttpWebResponse
		Try
			oResponse = DirectCast(oRequest.GetResponse(), HttpWebResponse)
		Catch ex As WebException
			' A failure with no response, such as a refused connection, has no body to parse and
			' propagates to the caller.
			If ex.Response Is Nothing Then Throw

			oResponse = ex.Response
		End Try

		Using oReader As New StreamReader(oResponse.GetResponseStream())
			Dim sResponseContent As String = oReader.ReadToEnd()
			Dim oProductResponse As ProductResponse = JsonConvert.DeserializeObject(Of ProductResponse)(sResponseContent)
			Return oProductResponse
		End Using
	End Function

	Public Structure RequestDetailsFormat
		Public Property requestClientData As RequestClientDataFormat
		Public Property requestDriverData As List(Of RequestDriverDataFormat)
		Public Property externalReference As String
	End Structure

	Public Structure RequestClientDataFormat
		Public Property clientID As Integer
		Public Property clientName As String
		Public Property destinationUrl As String
	End Structure

	Public Structure RequestDriverDataFormat
		Public Property driverReferenceNumber As String
		Public Property licenseNumber As String
		Public Property licenseState As String
		Public Property cdlStatus As String
		Public Property reportType As String
		Public Property firstName As String
		Public Property middleName As String
		Public Property lastName As String
		Public Property birthDate As Date
		Public Property divisionName As String
		Public Property divisionTag As String
		Public Property quoteback As String
		Public Property allowMultipleMVROrdersPerDay As String
		Public Property requestedClientID As Integer
		Public Property socialSecurityNumber As String
		Public Property consentFormBase64 As String
	End Structure

End Class
