''' <summary>A roadside inspection of a contract's driver and vehicles (table RoadsideInspection).</summary>
Public Class RoadsideInspection
    Inherits Record

    ''' <summary>
    ''' Names the table for this class's SQL; the properties below load and save by column name.
    ''' </summary>
    Protected Overrides ReadOnly Property TableName As String = "RoadsideInspection"

    Public Property contractID As Integer
    Public Property inspectionDate As Date = DateExtensions.NullDate
    Public Property driverID As Integer
    Public Property driverName As String = ""
    Public Property vehicle1ID As Integer
    Public Property vehicle1Desc As String = ""
    Public Property vehicle2ID As Integer
    Public Property vehicle2Desc As String = ""
    Public Property vehicle3ID As Integer
    Public Property vehicle3Desc As String = ""
    Public Property levelOfInspection As String = ""
    Public Property jurisdiction As String = ""
    ''' <summary>
    ''' haveCopy, violationDiscovered and evidenceOfRepair decide which issues AddIssue opens.
    ''' </summary>
    Public Property haveCopy As Boolean
    Public Property violationDiscovered As Boolean
    Public Property evidenceOfRepair As Boolean
    Public Property inspectionDesc As String = ""

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>
    ''' editBy is turned into text for the user stamps; inserts when id is 0, otherwise updates.
    ''' </summary>
    Public Sub Save(editBy As Object)
        SaveRecord(Conversion.ToString(editBy))
    End Sub

    ''' <summary>
    ''' Hands the row to MoveRecord with its table name and document category; moveDocuments is
    ''' passed on unchanged.
    ''' </summary>
    Public Shared Sub Move(inspectionId As Integer, toContractId As Integer, editBy As Object, moveDocuments As Boolean)
        MoveRecord.Move("RoadsideInspection", inspectionId, toContractId, editBy, moveDocuments, Documents.ourDocumentCategorys.RoadsideInspection)
    End Sub
End Class
