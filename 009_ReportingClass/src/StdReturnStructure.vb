''' <summary>The return kinds ClientContactEntry's print hands to ReportProcessQueue.SetReport_ReturnObjectType (the report shown in the window is 2, as the VB copy passes).</summary>
Public Class StdReturnStructure
    Public Enum ReturnObjectTypeENUM
        CrystalReportObject = 2
    End Enum
End Class
