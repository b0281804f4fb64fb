' Loads the drug-selected entries of one randomizer test into the selections grid, ordered by
' customer, contract and driver name. RefreshData rebuilds the rows, but when the control is
' hidden it postpones cell resizing by setting NeedsRefreshed, which the VisibleChanged handler
' checks.
Imports System.Data.SqlClient

Public Class DrugRandomizerNavigator_DrugSelections
    Public Sub ClearData()
        gvSelections.Rows.Clear()
    End Sub
    Public Sub RefreshData(TestId As Integer)
        gvSelections.Rows.Clear()
        ' The left joins keep a selection row even when its contract, customer, test or driver is
        ' missing, leaving those cells null, while Completed falls back to 0.
        Dim sql As String = "
                SELECT Customer.Name AS CustomerName, ServiceContract.ID AS ContractID, DRD.ID, DRD.DriverName, Driver.SSN, DRD.TestName, ISNULL(DrugAlcoholTest.Completed,0) AS Completed, DrugAlcoholTest.Status
                FROM DrugRandomizerTestDetail DRD 
                LEFT JOIN ServiceContract ON DRD.ContractID=ServiceContract.ID 
                LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID 
                LEFT JOIN DrugAlcoholTest ON DRD.DrugAlcoholTestID=DrugAlcoholTest.ID 
                LEFT JOIN Driver ON DRD.DriverID=Driver.ID
                WHERE TestID=@TestId AND DRD.DrugSelection=1 ORDER BY Customer.Name,ServiceContract.ID,DRD.DriverName"
        Using conn As New SqlConnection(Logic.Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("TestId", TestId)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                gvSelections.Rows.Add(dr.Item("CustomerName"), dr.Item("ContractID"), dr.Item("DriverName"), dr.Item("SSN"), dr.Item("TestName"), dr.Item("Completed"), dr.Item("Status"))
            End While
        End Using
        ' Resizing is deferred while hidden.
        If Visible Then
            gvSelections.AutoResizeCells(True)
        Else
            NeedsRefreshed = True
        End If
    End Sub

    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Runs on every visibility change, but only resizes once per deferred refresh.
        If NeedsRefreshed Then
            gvSelections.AutoResizeCells(True)
            NeedsRefreshed = False
        End If
    End Sub

    Private NeedsRefreshed As Boolean = False
End Class
