''' <summary>A contract's vehicle maintenance schedule: every so many miles and/or days (table MaintenanceSchedules).</summary>
Public Class MaintenanceSchedule
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "MaintenanceSchedules"

    Public Property contractId As Integer
    Public Property label As String = ""
    Public Property description As String = ""
    ''' <summary>
    ''' Both intervals are nullable, so either can stay unset; this type does not require that at
    ''' least one be given.
    ''' </summary>
    Public Property mileageSchedule As Integer?
    Public Property daySchedule As Integer?
    ''' <summary>
    ''' New schedules start out active.
    ''' </summary>
    Public Property isActive As Boolean = True

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save(editBy As String)
        SaveRecord(editBy)
    End Sub
End Class
