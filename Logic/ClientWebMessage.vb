''' <summary>A message shown to a contract's users on the client web site between two times (web_ClientMessages).</summary>
Public Class ClientWebMessage
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "web_ClientMessages"

    Public Property contractId As Integer
    Public Property message As String = ""
    Public Property type As String = ""
    Public Property startTime As Date = DateExtensions.NullDate
    Public Property endTime As Date = DateExtensions.NullDate
    Public Property isActive As Boolean

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save()
        SaveRecord(Nothing)
    End Sub
End Class
