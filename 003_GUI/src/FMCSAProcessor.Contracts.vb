Imports System.Data.SqlClient
Imports Logic

'What the processor lost: the contract list and the active contracts' DOT numbers, by which the FMCSA files name their
'carriers (GetContractID: the contract of a DOT number, 0 for none). The XML's inspections and crashes are saved by
'FMCSAAutoProcess's SaveInspData/SaveCrashData (the same helpers, built once there).
Partial Public Class FMCSAProcessor
    Private ReadOnly _contractByDOT As New Dictionary(Of String, Long)

    Private Function _ActiveContracts() As DataTable
        Dim table As New DataTable
        Using adapter As New SqlDataAdapter("SELECT ServiceContract.ID, Customer.Name, ISNULL(Customer.DOTNumber,'') AS DOTNumber FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ServiceContract.Status='Active' ORDER BY Customer.Name,ServiceContract.ID", Database.ConnectionString)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Private Sub LoadContracts()
        cmbContract.Items.Clear()
        cmbContract.Items.Add(New ListItem("", 0))
        For Each row As DataRow In _ActiveContracts().Rows
            cmbContract.Items.Add(New ListItem(row("Name") & " (" & row("ID") & ")", row("ID")))
        Next
    End Sub

    Private Sub FillDOTArray()
        _contractByDOT.Clear()
        For Each row As DataRow In _ActiveContracts().Select("", "ID")
            Dim dot As String = row("DOTNumber").ToString().Trim()
            If dot <> "" AndAlso Not _contractByDOT.ContainsKey(dot) Then _contractByDOT.Add(dot, row("ID"))
        Next
    End Sub

    Private Function GetContractID(dot As String) As Long
        Dim id As Long = 0
        _contractByDOT.TryGetValue(dot.Trim(), id)
        Return id
    End Function
End Class
