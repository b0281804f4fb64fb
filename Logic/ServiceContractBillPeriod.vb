''' <summary>How often a contract is billed (table ServiceContractBillPeriod).</summary>
Public Class ServiceContractBillPeriod
    ''' <summary>id -> name of the bill periods, by id.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM ServiceContractBillPeriod ORDER BY ID")
    End Function
End Class
