Imports System.Data.SqlClient

''' <summary>
''' More of VehicleServiceItem for the desktop service item screen: loading for a contract, the contract's maintenance
''' schedules the item can be for, the ones chosen (VehicleServiceItemTasks) and deleting an item.
''' </summary>
Partial Public Class VehicleServiceItem

    Private _selectedScheduleIds As List(Of Integer)

    ''' <summary>Loads the item (id 0: a new one); an item without a contract gets the one given.</summary>
    Public Sub New(contractId As Integer, id As Integer)
        If id > 0 Then Load(id)
        If Me.contractId = 0 Then Me.contractId = contractId
    End Sub

    ''' <summary>The contract's active maintenance schedules: id -> label.</summary>
    Public ReadOnly Property availableMaintenanceSchedules As OrderedDictionary(Of Integer, String)
        Get
            Return ListQuery("SELECT id, label FROM MaintenanceSchedules WHERE contractId=@contractId AND isActive=1 ORDER BY label", New SqlParameter("contractId", contractId))
        End Get
    End Property

    ''' <summary>The maintenance schedules this service was done for.</summary>
    <Column>
    Public Property selectedMaintenanceScheduleIds As List(Of Integer)
        Get
            If _selectedScheduleIds Is Nothing Then
                _selectedScheduleIds = If(id > 0, LoadIds("SELECT ServiceTaskID FROM VehicleServiceItemTasks WHERE ServiceItemID=@id", id), New List(Of Integer))
            End If
            Return _selectedScheduleIds
        End Get
        Set(value As List(Of Integer))
            _selectedScheduleIds = value
        End Set
    End Property

    Protected Overrides Sub AfterSave(connection As SqlConnection, transaction As SqlTransaction)
        If _selectedScheduleIds IsNot Nothing Then SaveIds("VehicleServiceItemTasks", "ServiceItemID", "ServiceTaskID", id, _selectedScheduleIds, connection, transaction)
    End Sub

    ''' <summary>Deletes the service item and its schedule links.</summary>
    Public Shared Sub Delete(id As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("DELETE FROM VehicleServiceItemTasks WHERE ServiceItemID=@id; DELETE FROM VehicleServiceItems WHERE id=@id", connection)
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
