' Holds the chosen contract specialist ids and writes them to ServiceContractSpecialist with
' Record.SaveIds in the caller's transaction, the same call ServiceContract.Save makes.
Imports System.Data.SqlClient

''' <summary>The contract specialists chosen on the service-items tab (ServiceContractSpecialist).</summary>
Public Class ServiceContractSpecialistIds
    Public Property specialistIds As New List(Of Integer)

    Public Sub _Save(contractId As Long, by As String, connection As SqlConnection, transaction As SqlTransaction)
        Record.SaveIds("ServiceContractSpecialist", "ServiceContractID", "EmployeeID", contractId, specialistIds, connection, transaction)
    End Sub
End Class
