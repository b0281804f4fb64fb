' Shows, in a grid, the drivers picked for alcohol testing in one randomizer test, with each
' driver's completion flag and status. ClearData empties the grid. RefreshData reloads it for a
' test ID, sorted by customer, contract and driver. If RefreshData runs while the control is
' hidden, a flag delays cell resizing until Me_VisibleChanged.
Imports System.Data.SqlClient
Imports Logic

Public Class DrugRandomizerNavigator_AlcoholSelections

    Dim NeedsRefreshed As Boolean = False

    Public Sub ClearData()
        gvSelections.Rows.Clear()
    End Sub

    Public Sub RefreshData(ByVal TestId As Integer)
        gvSelections.Rows.Clear()

        ' When no linked test record exists, ISNULL turns Completed into 0, while Status stays
        ' DBNull.
        Dim SQL As String = "
            SELECT Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,DRD.ID,DRD.DriverName,Driver.SSN,DRD.TestName,ISNULL(DrugAlcoholTest.Completed,0) AS Completed,DrugAlcoholTest.Status
            FROM DrugRandomizerTestDetail DRD LEFT JOIN ServiceContract ON DRD.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID LEFT JOIN DrugAlcoholTest ON DRD.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN Driver ON DRD.DriverID=Driver.ID
            WHERE TestID=@TestId AND DRD.AlcoholSelection=1 ORDER BY Customer.Name,ServiceContract.ID,DRD.DriverName"
        Using SC As New SqlConnection(Database.ConnectionString)
            SC.Open()
            Dim cmd As New SqlCommand(SQL, SC)
            cmd.Parameters.AddWithValue("TestId", TestId)
            Dim D As SqlDataReader = cmd.ExecuteReader()

            While D.Read()
                ' These seven values fill cells by position, so their order must follow the grid's
                ' columns.
                gvSelections.Rows.Add(New Object() {D("CustomerName"), D("ContractID"), D("DriverName"), D("SSN"), D("TestName"), D("Completed"), D("Status")})
            End While
        End Using

        If Me.Visible = True Then
            gvSelections.AutoResizeCells(True)
        Else
            ' Set only when the reload happened while hidden. It is cleared after the deferred
            ' resize.
            NeedsRefreshed = True
        End If
    End Sub

    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If NeedsRefreshed = True Then
            gvSelections.AutoResizeCells(True)
            NeedsRefreshed = False
        End If
    End Sub
End Class
