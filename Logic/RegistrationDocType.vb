''' <summary>The kinds of registration documents (RegistrationDocType).</summary>
Public Class RegistrationDocType
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM RegistrationDocType ORDER BY Name")
    End Function
End Class
