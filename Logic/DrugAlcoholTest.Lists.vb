Partial Public Class DrugAlcoholTest
    ''' <summary>id -> name of every test type (drug and alcohol), by name.</summary>
    Public Shared Function ListTypes() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM DrugAlcoholTestType ORDER BY Name")
    End Function

    ''' <summary>id -> name of the test reasons (DrugAlcoholTestReason).</summary>
    Public Shared Function ListReasons() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM DrugAlcoholTestReason ORDER BY ID")
    End Function

    ''' <summary>id -> name of the test statuses (DrugAlcoholTestStatus).</summary>
    Public Shared Function ListStatuses() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM DrugAlcoholTestStatus ORDER BY ID")
    End Function
End Class
