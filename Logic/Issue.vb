''' <summary>An open item (issue) on a contract (table Issues).</summary>
Public Class Issue
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "Issues"

    Public Property contractID As Integer
    ''' <summary>
    ''' Dates start at DateExtensions.NullDate and text fields start as empty strings, rather than
    ''' at the language defaults.
    ''' </summary>
    Public Property issueDate As Date = DateExtensions.NullDate
    Public Property dueDate As Date = DateExtensions.NullDate
    Public Property category As String = ""
    Public Property priority As String = ""
    Public Property status As String = ""
    Public Property description As String = ""
    Public Property itemDesc As String = ""

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>
    ''' editBy is taken as Object and turned into text with Conversion.ToString before it reaches
    ''' SaveRecord.
    ''' </summary>
    Public Sub Save(editBy As Object)
        SaveRecord(Conversion.ToString(editBy))
    End Sub
End Class
