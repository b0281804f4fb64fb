''' <summary>A service done on a contract's vehicle, optionally for one of its maintenance schedules (table VehicleServiceItems).</summary>
Public Class VehicleServiceItem
    Inherits Record

    ''' <summary>
    ''' The table name this class gives to the Record base.
    ''' </summary>
    Protected Overrides ReadOnly Property TableName As String = "VehicleServiceItems"

    Public Property contractId As Integer
    Public Property vehicleId As Integer
    ''' <summary>
    ''' This is nullable, so a service that is not for any maintenance schedule is stored without
    ''' one.
    ''' </summary>
    Public Property scheduleId As Integer?
    Public Property label As String = ""
    Public Property mechanic As String = ""
    ''' <summary>
    ''' Starts as DateExtensions.NullDate, the value used for a service date that is not set.
    ''' </summary>
    Public Property serviceDate As Date = DateExtensions.NullDate
    Public Property nextServiceDate As Date?
    Public Property description As String = ""
    Public Property miles As Integer?
    Public Property cost As Double?

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>
    ''' Saving is delegated to Record.SaveRecord, which is given the editor's name.
    ''' </summary>
    Public Sub Save(editBy As String)
        SaveRecord(editBy)
    End Sub
End Class
