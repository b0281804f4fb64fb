''' <summary>What the report queue returns, as the ReturnObject codes of the report functions.</summary>
Public Enum ReportProcessorReturnObject
    Printer = 0
    Data = 1
    ReportDocument = 2
    MDIChild = 3
End Enum
