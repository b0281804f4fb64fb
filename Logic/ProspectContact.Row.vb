''' <summary>The prospect contact's row (ProspectContact) as the prospect contact entry window loads and saves it.</summary>
Partial Public Class ProspectContact
    Inherits Record

    ''' <summary>
    ''' Names the table that Load, SaveRecord and DeleteRecord build their SQL on; a property below
    ''' is saved only when this table has a column of the same name.
    ''' </summary>
    Protected Overrides ReadOnly Property TableName As String = "ProspectContact"

    Public Property prospectID As Integer
    Public Property contactTypeID As Integer
    Public Property employeeID As Integer
    Public Property status As String = ""
    Public Property startTime As Date = DateExtensions.NullDate
    Public Property endTime As Date = DateExtensions.NullDate
    Public Property location As String = ""
    Public Property travelTime As Double
    Public Property shortDescription As String = ""
    Public Property description As String = ""

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A missing row leaves every property at its default and id at 0, so a later Save inserts.
    ''' </summary>
    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save(editBy As String)
        SaveRecord(editBy)
    End Sub
End Class
