''' <summary>The client staff member's row (ClientStaff) as the client staff entry window loads and saves it.</summary>
Partial Public Class ClientStaff
    Inherits Record

    ''' <summary>
    ''' Names the table the Record base works on for this half of the class; the other half in
    ''' Logic/ClientStaff.vb deletes from the same table with its own SQL.
    ''' </summary>
    Protected Overrides ReadOnly Property TableName As String = "ClientStaff"

    Public Property contractID As Integer
    Public Property categoryID As Integer
    Public Property name As String = ""
    Public Property title As String = ""
    Public Property phone1 As String = ""
    Public Property phoneType1 As String = ""
    Public Property phone2 As String = ""
    Public Property phoneType2 As String = ""
    Public Property phone3 As String = ""
    Public Property phoneType3 As String = ""
    Public Property email As String = ""
    Public Property address As String = ""
    Public Property city As String = ""
    Public Property state As String = ""
    Public Property zip As String = ""
    Public Property notes As String = ""

    ''' <summary>
    ''' Leaves every field at its default: zero IDs and empty strings.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save(editBy As Object)
        ' editBy may be any object; Conversion.ToString turns it into the string that SaveRecord
        ' takes.
        SaveRecord(Conversion.ToString(editBy))
    End Sub

    ''' <summary>id -> name of the staff categories (ClientStaffCategory), by name.</summary>
    Public Shared Function ListCategories() As OrderedDictionary(Of Integer, String)
        ' Ordered by Name, so the ordered dictionary hands the categories out alphabetically.
        Return ListQuery("SELECT ID, Name FROM ClientStaffCategory ORDER BY Name")
    End Function
End Class
