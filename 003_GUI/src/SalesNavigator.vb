' A Windows form that lists sales prospects filtered by status and assigned staff member, and
' shows won and lost totals beside the grid. Load fills the two filter dropdowns. Search clears
' the grid, runs the prospect query into grid rows, then runs a separate count query into the
' summary labels. Both queries read the staff dropdown the same way, with 0 meaning every staff
' member, while only the grid query applies the status filter. Double-clicking a row opens the
' prospect entry form for that row's ID, but only when the current user holds the edit permission.
Imports System.Data.SqlClient

Public Class SalesNavigator
  Public Sub New()
    InitializeComponent()
    ' Sorting the grid goes through gvDPQ_SortCompare instead of the grid's default value
    ' comparison.
    AddHandler gvSales.SortCompare, AddressOf gvDPQ_SortCompare
  End Sub

  Private Sub DPQNavigator_Load() Handles Me.Load
    ' The blank first entry makes ddlStatus.Text empty, which the grid query's @Status='' branch
    ' treats as any status.
    ddlStatus.Items.Add("")
    ddlStatus.Items.Add("Active")
    ddlStatus.Items.Add("Inactive")
    Dim staffList = {New ListItem}.Concat(Logic.Employee.ListContractSpecialists.Select(Function(specialist) New ListItem(specialist.Value, specialist.Key))).ToArray
    ddlStaff.Items.AddRange(staffList)
  End Sub

  Private Sub gvSales_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvSales.CellDoubleClick
    ' Row index -1 is the column header row, which has no prospect to open.
    If e.RowIndex = -1 Then Exit Sub

    Dim permissions = Logic.User.current.GeneratePermissionFunc
    If permissions.Invoke("Sales Lead Entry/Edit") = False Then Exit Sub

    With gvSales.Rows(e.RowIndex)
      ' Cell 0 holds ProspectID because _FillGridView passes it first to CreateCells.
      Dim idVal = .Cells(0).Value
      ProspectEntry.ShowDefault()
      ProspectEntry.LoadById(idVal)
    End With
  End Sub

  Private Sub btnSearch_Click() Handles btnSearch.Click
    Try
      ' Clearing first keeps a repeated search from appending a second copy of the rows.
      gvSales.Rows.Clear()
      _StartFillGridView()
      _FillSummary()
    Catch ex As Exception
      Me.HandleException("Unable to load Sales.", ex)
    End Try
  End Sub

  Private Sub btnClose_Click() Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub _StartFillGridView()
    _FillGridView()
  End Sub

  Private Sub _FillGridView()
    Dim rowList As New List(Of DataGridViewRow)
    Dim staffVal As Long = 0
    ' With nothing selected the index is -1, so staffVal stays 0 and the @AssignedTo=0 branch
    ' matches every prospect.
    If (Not ddlStaff.SelectedIndex < 0) Then staffVal = ddlStaff.SelectedItem.Value
    Using conn As New SqlConnection(Logic.Database.ConnectionString)
      conn.Open()
      ' The NextAction subquery numbers each prospect's contacts newest first, by StartTime and
      ' then ID, and keeps only row 1. Prospects with no contact get an empty action and the fixed
      ' far-future date instead of NULL.
      Dim cmd As New SqlCommand("
SELECT
Prospect.ID AS ProspectID,Prospect.Name,ISNULL(CustomerClientType.Name,'') AS ClientType,ISNULL(Prospect.Drivers,0)+ISNULL(Prospect.DriversNonCDL,0) AS Drivers,ISNULL(Prospect.Trucks,0)+ISNULL(Prospect.TrucksNonCDL,0)+ISNULL(Prospect.Trailers,0) AS Trucks,Prospect.City,Prospect.State,Prospect.Status,ProspectAction.Name AS SalesStage,
AssignedTo.LastName +', '+AssignedTo.FirstName AS AssignedTo,SoldBy.LastName+', '+soldby.FirstName AS SoldBy,ProspectSource.Name AS PropsectSource,Prospect.Reference,ISNULL(PartnerAgreement.Name,'') AS PartnerName,
ISNULL(NextAction.NextAction,'') AS NextAction,ISNULL(NextAction.StartTime,'9/9/2099') AS NextActionDate
FROM Prospect LEFT JOIN CustomerType ON Prospect.TypeID=CustomerType.ID 
LEFT JOIN CustomerClientType ON Prospect.ClientTypeID=CustomerClientType.ID
LEFT JOIN ProspectAction ON Prospect.NextActionID=ProspectAction.ID
LEFT JOIN Employee AssignedTo ON Prospect.AssignedToID=AssignedTo.ID
LEFT JOIN Employee SoldBy ON Prospect.SoldByID=SoldBy.ID
LEFT JOIN ProspectSource ON Prospect.SourceID=ProspectSource.ID
LEFT JOIN PartnerAgreement ON Prospect.PartnerAgreementID=PartnerAgreement.ID
LEFT JOIN 
(SELECT * FROM (SELECT ProspectID,CustomerContactType.Name AS NextAction,ShortDescription,StartTime,ROW_NUMBER() OVER(PARTITION BY ProspectID ORDER BY ProspectContact.StartTime DESC,ProspectContact.ID DESC) AS RowNo 
FROM ProspectContact LEFT JOIN CustomerContactType ON ProspectContact.ContactTypeID=CustomerContactType.ID) NextAction WHERE RowNo=1) NextAction ON Prospect.ID=NextAction.ProspectID
WHERE (@Status='' OR (@Status=Prospect.Status))
AND (@AssignedTo=0 OR (@AssignedTo=Prospect.AssignedToID))
ORDER BY Prospect.Name,Prospect.ID", conn)
      cmd.Parameters.AddRange({New SqlParameter("Status", ddlStatus.Text), New SqlParameter("AssignedTo", staffVal)})
      Dim reader As SqlDataReader = cmd.ExecuteReader()
      While reader.Read()
        Dim row As New DataGridViewRow
        ' Values are passed in the grid's column order, which puts NextAction and NextActionDate
        ' before AssignedTo, unlike the SELECT list. Changing the columns means changing this
        ' order.
        Me.Invoke(Sub() row.CreateCells(gvSales, reader.Item("ProspectID"), reader.Item("Name"), reader.Item("ClientType"), reader.Item("Drivers"), reader.Item("Trucks"), reader.Item("City"), reader.Item("State"), reader.Item("Status"), reader.Item("SalesStage"), reader.Item("NextAction"), reader.Item("NextActionDate"), reader.Item("AssignedTo"), reader.Item("SoldBy"), reader.Item("PropsectSource"), reader.Item("Reference"), reader.Item("PartnerName")))
        rowList.Add(row)
      End While
    End Using
    ' All rows are added in one batch after the reader is drained.
    Me.Invoke(Sub() gvSales.Rows.AddRange(rowList.ToArray))
    Me.Invoke(Sub() gvSales.AutoResizeCells(False))
  End Sub

  Private Sub _FillSummary()
    Dim staffVal As Long = 0
    If (Not ddlStaff.SelectedIndex < 0) Then staffVal = ddlStaff.SelectedItem.Value
    Using conn As New SqlConnection(Logic.Database.ConnectionString)
      conn.Open()
      ' The WHERE test ProspectAction.ID <> 10 also drops prospects with no matching action,
      ' because NULL fails the comparison.
      Dim cmd As New SqlCommand("SELECT COUNT(Prospect.ID) AS TotalCount,
ISNULL(SUM(CASE WHEN Status='Active' THEN 1 ELSE 0 END),0) AS ActiveCount,
ISNULL(SUM(CASE WHEN ProspectAction.ID=8 THEN 1 ELSE 0 END),0) AS WonCount,
ISNULL(SUM(CASE WHEN ProspectAction.ID=2 THEN 1 ELSE 0 END),0) AS LostCount
FROM Prospect LEFT JOIN ProspectAction ON Prospect.NextActionID=ProspectAction.ID
WHERE ProspectAction.ID <> 10 AND (@AssignedTo=0 OR (@AssignedTo=Prospect.AssignedToID))
", conn)
      cmd.Parameters.AddRange({New SqlParameter("AssignedTo", staffVal)})
      Dim reader As SqlDataReader = cmd.ExecuteReader
      If reader.Read Then
        lblActive.Text = reader.Item("ActiveCount")
        lblWon.Text = reader.Item("WonCount")
        lblLost.Text = reader.Item("LostCount")
        ' A zero total skips the division, and the percentage labels then keep whatever text they
        ' already had. For example, 3 won out of 8 gives 100*3/8 = 37.5, shown as "37.5%".
        If JR.GetValue(reader.Item("TotalCount")) <> 0 Then
          lblWonPerc.Text = Math.Round(100 * JR.GetValue(reader.Item("WonCount")) / JR.GetValue(reader.Item("TotalCount")), 2) & "%"
          lblLostPerc.Text = Math.Round(100 * JR.GetValue(reader.Item("LostCount")) / JR.GetValue(reader.Item("TotalCount")), 2) & "%"
        End If
      End If
      reader.Close()
    End Using
  End Sub

  Private Sub DPQNavigator_Load(sender As Object, e As EventArgs) Handles MyBase.Load

  End Sub

  Private Sub gvSales_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvSales.CellContentClick

  End Sub
End Class
