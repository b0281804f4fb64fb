' Holds the JSON reply to a product request; timeStamp is nullable, so a reply without one leaves
' it Nothing.
Imports Newtonsoft.Json

Public Class ProductResponse
	Public Property version As String
	Public Property requestStatus As String
	Public Property externalReference As String
	Public Property quoteback As String
	Public Property timeStamp As Date?
	Public Property responseErrors As List(Of ErrorFormat)

	Public Structure ErrorFormat
		Public Property errorCode As String
		Public Property errorDescription As String
	End Structure

End Class
