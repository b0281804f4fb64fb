''' <summary>A dated note on a contract (table ContractNote).</summary>
Public Class ContractNote
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "ContractNote"

    Public Property contractID As Integer
    Public Property note As String = ""
    Public Property noteDate As Date = DateExtensions.NullDate

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save(editBy As Object)
        ' Conversion.ToString turns a Nothing or DBNull editBy into "" and any other object into
        ' its ToString text.
        SaveRecord(Conversion.ToString(editBy))
    End Sub
End Class
