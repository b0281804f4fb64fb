''' <summary>Hours an employee spent on a day, by time type (table EmployeeTime).</summary>
Public Class EmployeeTime
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "EmployeeTime"

    Public Property employeeID As Integer
    Public Property typeID As Integer
    Public Property tranDate As Date = DateExtensions.NullDate
    Public Property hours As Double
    Public Property description As String = ""

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save(editBy As String)
        SaveRecord(editBy)
    End Sub

    ''' <summary>id -> name of the time types (EmployeeTimeType), by name.</summary>
    Public Shared Function ListTypes() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM EmployeeTimeType ORDER BY Name")
    End Function
End Class
