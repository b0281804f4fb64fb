' Loads and saves the desktop-side columns of a Vehicle row together with the vehicle's
' maintenance schedule links. The ID constructor reads every column into the properties declared
' here and in Vehicle.vb, then loads the schedule IDs from VehicleMaintenanceSchedules. Save
' builds an INSERT or an UPDATE from _columns, binding each value by position as @p0, @p1 and so
' on. It then writes the link rows through Record.SaveIds on the same connection. The _columns
' array and the values array in Save must list the same fields in the same order.
Imports System.Data.SqlClient

''' <summary>The vehicle's row (Vehicle) as the vehicle entry window loads and saves it.</summary>
Partial Public Class Vehicle
    Public Property typeID As Integer
    Public Property ownedLeased As String = ""
    Public Property location As String = ""
    Public Property tagNumber As String = ""
    Public Property tagState As String = ""
    ''' <summary>
    ''' Starts as DateExtensions.NullDate, the value this class uses for a date that is not set.
    ''' </summary>
    Public Property tagExpiration As Date = DateExtensions.NullDate
    Public Property notInService As Boolean
    Public Property notInServiceDate As Date = DateExtensions.NullDate
    Public Property notes As String = ""
    ''' <summary>The contract's maintenance schedules that apply to the vehicle (VehicleMaintenanceSchedules).</summary>
    Public Property maintenanceScheduleIds As New List(Of Integer)

    Private Shared ReadOnly _columns As String() = {"ContractID", "Unit", "UnitYear", "Make", "Model", "VIN", "TypeID", "OwnedLeased", "Location",
        "TagNumber", "TagState", "TagExpiration", "NotInService", "NotInServiceDate", "Notes"}

    Public Sub New()
    End Sub

    ''' <summary>
    ''' When no row matches, the constructor returns quietly and id stays 0, so a later Save would
    ''' insert a new row.
    ''' </summary>
    Public Sub New(id As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT * FROM Vehicle WHERE ID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                Using r = command.ExecuteReader()
                    If Not r.Read() Then Return
                    ' Me is needed because the parameter id hides the property of the same name.
                    Me.id = Conversion.ToInteger(r("ID"))
                    contractId = Conversion.ToInteger(r("ContractID"))
                    unit = Conversion.ToString(r("Unit"))
                    unitYear = Conversion.ToString(r("UnitYear"))
                    make = Conversion.ToString(r("Make"))
                    model = Conversion.ToString(r("Model"))
                    vin = Conversion.ToString(r("VIN"))
                    typeID = Conversion.ToInteger(r("TypeID"))
                    ownedLeased = Conversion.ToString(r("OwnedLeased"))
                    location = Conversion.ToString(r("Location"))
                    tagNumber = Conversion.ToString(r("TagNumber"))
                    tagState = Conversion.ToString(r("TagState"))
                    tagExpiration = Conversion.ToDate(r("TagExpiration"))
                    notInService = Conversion.ToBoolean(r("NotInService"))
                    notInServiceDate = Conversion.ToDate(r("NotInServiceDate"))
                    notes = Conversion.ToString(r("Notes"))
                    ' The link query uses the parameter id, which is the same value as the ID of
                    ' the row just matched.
                    maintenanceScheduleIds = Record.LoadIds("SELECT scheduleId FROM VehicleMaintenanceSchedules WHERE vehicleId=@id", id)
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>Inserts the vehicle (id 0, sets id) or updates it.</summary>
    Public Sub Save()
        ' A typeID of 0 is passed as Nothing rather than 0, leaving Record.ToDb to convert it.
        Dim values As Object() = {contractId, unit, unitYear, make, model, vin, If(typeID = 0, Nothing, CObj(typeID)), ownedLeased, location,
            tagNumber, tagState, tagExpiration, notInService, notInServiceDate, notes}
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("", connection)
                ' One parameter is added per column before the statement text is chosen, because
                ' both the INSERT and the UPDATE use the same @p names.
                For i = 0 To _columns.Length - 1
                    command.Parameters.AddWithValue("p" & i, Record.ToDb(values(i)))
                Next
                If id = 0 Then
                    command.CommandText = "INSERT INTO Vehicle (" & String.Join(", ", _columns) & ", EnteredDate) VALUES (" &
                        String.Join(", ", _columns.Select(Function(c, i) "@p" & i)) & ", GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)"
                    id = CInt(Conversion.ToDouble(command.ExecuteScalar()))
                Else
                    ' The SET list is built as, for example, "ContractID=@p0, Unit=@p1, …", and it
                    ' leaves EnteredDate unchanged.
                    command.CommandText = "UPDATE Vehicle SET " & String.Join(", ", _columns.Select(Function(c, i) c & "=@p" & i)) & " WHERE ID=@id"
                    command.Parameters.AddWithValue("id", id)
                    command.ExecuteNonQuery()
                End If
            End Using
            ' This runs after the insert, so a new vehicle's links use its new id. With a
            ' transaction of Nothing, the row and its links are written as separate commands.
            Record.SaveIds("VehicleMaintenanceSchedules", "vehicleId", "scheduleId", id, maintenanceScheduleIds, connection, Nothing)
        End Using
    End Sub

    ''' <summary>id -> name of the vehicle types (VehicleType), by name.</summary>
    Public Shared Function ListTypes() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM VehicleType ORDER BY Name")
    End Function

    ''' <summary>id -> label of the contract's maintenance schedules, by label.</summary>
    Public Shared Function ListMaintenanceSchedules(contractId As Integer) As OrderedDictionary(Of Integer, String)
        ' Unlike availableMaintenanceSchedules in VehicleServiceItem, this list does not filter on
        ' isActive.
        Return Record.ListQuery("SELECT id, label FROM MaintenanceSchedules WHERE contractId=@contractId ORDER BY label", New SqlParameter("contractId", contractId))
    End Function
End Class
