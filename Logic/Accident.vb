''' <summary>An accident of a contract's driver (table Accident).</summary>
Public Class Accident
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "Accident"

    Public Property contractID As Integer
    ''' <summary>
    ''' New records start with DateExtensions.NullDate as the accident date, and every text field
    ''' starts as an empty string rather than Nothing.
    ''' </summary>
    Public Property accidentDate As Date = DateExtensions.NullDate
    Public Property driverID As Integer
    Public Property driverName As String = ""
    Public Property vehicleID As Integer
    Public Property vehicleDesc As String = ""
    Public Property vehicle2ID As Integer
    Public Property vehicle2Desc As String = ""
    Public Property vehicle3ID As Integer
    Public Property vehicle3Desc As String = ""
    Public Property cityState As String = ""
    Public Property numberInjured As Integer
    Public Property numberFatal As Integer
    Public Property vehicleTowed As Boolean
    Public Property hazMatRelease As Boolean
    Public Property accidentReport As Boolean
    Public Property cited As Boolean
    Public Property postAccidentDocumentation As Boolean
    Public Property description As String = ""

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fills the properties from the Accident row with this id through the base Record's Load.
    ''' </summary>
    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save(editBy As Object)
        ' editBy is converted to a string before it reaches SaveRecord, so any object can be
        ' passed.
        SaveRecord(Conversion.ToString(editBy))
    End Sub

    Public Shared Sub Move(accidentId As Integer, toContractId As Integer, editBy As Object, moveDocuments As Boolean)
        ' Moving is handed to MoveRecord with the table name Accident and the Accident document
        ' category, passing moveDocuments along.
        MoveRecord.Move("Accident", accidentId, toContractId, editBy, moveDocuments, Documents.ourDocumentCategorys.Accident)
    End Sub
End Class
