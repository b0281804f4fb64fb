''' <summary>What a report function returns, as the ReturnObject codes of the report functions.</summary>
Public Class Reports
    Public Enum Results
        Printer = 0
        Data = 1
        ReportDocument = 2
        MDIChild = 3
    End Enum
End Class
