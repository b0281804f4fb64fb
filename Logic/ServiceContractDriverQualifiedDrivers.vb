Imports System.Data.SqlClient

''' <summary>The employment agencies assigned to a contract on the qualified-drivers tab (ContractAgencyMap).</summary>
Public Class ServiceContractDriverQualifiedDrivers
    Public Property assignedAgencyIds As New List(Of Integer)

    Public Sub _SaveDriverQualfiedDrivers(contractId As Long, by As String, connection As SqlConnection, transaction As SqlTransaction)
        Record.SaveIds("ContractAgencyMap", "contractId", "agencyId", contractId, assignedAgencyIds, connection, transaction)
    End Sub
End Class
