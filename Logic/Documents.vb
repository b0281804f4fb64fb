''' <summary>Document store names: the categories (DocumentCatagoriesNew ids) and the document database of each kind.</summary>
Public Class Documents

    Public Enum ourDocumentCategorys
        Accident = 1
        Driver = 3
        Screening = 4
        RoadsideInspection = 7
        Training = 8
        Vehicle = 9
    End Enum

    ''' <summary>Category names as Database.DocumentMannagerConnectionString takes them.</summary>
    Public NotInheritable Class DocumentTypes
        Public Const Driver As String = "Driver"
        Public Const DAndA As String = "Drug And Alcohol"
    End Class
End Class
