' Holds the vehicle fields the web portal reads, lists a contract's in-service vehicles and moves
' a vehicle to another contract. ListForContract builds a new Vehicle for each row read. Move
' hands all of its work to MoveRecord, passing the "Vehicle" table and the Vehicle document
' category.
Imports System.Data.SqlClient

''' <summary>A contract's vehicle (table Vehicle): the members the web portal reads.</summary>
Public Class Vehicle
    Public Property id As Integer
    Public Property contractId As Integer
    Public Property unit As String = ""
    Public Property unitYear As String = ""
    Public Property make As String = ""
    Public Property model As String = ""
    Public Property vin As String = ""

    ''' <summary>The contract's vehicles in service: id -> vehicle, by unit.</summary>
    Public Shared Function ListForContract(contractId As Integer) As Dictionary(Of Integer, Vehicle)
        Dim list As New Dictionary(Of Integer, Vehicle)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT ID, ContractID, Unit, UnitYear, Make, Model, VIN FROM Vehicle
                    WHERE ContractID=@contractId AND ISNULL(NotInService,0)=0 ORDER BY Unit, ID", cn)
                cmd.Parameters.AddWithValue("contractId", contractId)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        ' The vehicles are keyed by ID, and Add throws if the same ID is read
                        ' twice.
                        list.Add(Conversion.ToInteger(r("ID")), New Vehicle With {
                            .id = Conversion.ToInteger(r("ID")), .contractId = Conversion.ToInteger(r("ContractID")),
                            .unit = Conversion.ToString(r("Unit")), .unitYear = Conversion.ToString(r("UnitYear")),
                            .make = Conversion.ToString(r("Make")), .model = Conversion.ToString(r("Model")), .vin = Conversion.ToString(r("VIN"))})
                    End While
                End Using
            End Using
        End Using
        Return list
    End Function

    ''' <summary>Moves the vehicle and its documents to another contract.</summary>
    Public Shared Sub Move(vehicleId As Integer, toContractId As Integer, editBy As Object)
        ' The True argument and the category are passed through to MoveRecord unchanged.
        MoveRecord.Move("Vehicle", vehicleId, toContractId, editBy, True, Documents.ourDocumentCategorys.Vehicle)
    End Sub
End Class
