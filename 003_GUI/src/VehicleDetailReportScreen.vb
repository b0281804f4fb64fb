' Lets the user tick service contracts and then either copy their vehicles to the clipboard or
' open a report on them. On load, the checklist is filled from ServiceContract.ListAll. The copy
' and print handlers both join the checked items' values with commas and stop with a message if
' nothing is checked. Copy runs its own query into gvCopy and then puts the whole grid on the
' clipboard, while print passes the joined text to ReportProcessQueue. The select-all and
' select-none buttons only change check marks.
Imports Logic

Public Class VehicleDetailReportScreen
    Private Sub VehicleDetailReportScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lstContracts.Items.Clear()
            ' Each pair's Value is passed as the first ListItem argument and its Key as the
            ' second. ToArray is used because AddRange takes an array.
            lstContracts.Items.AddRange(ServiceContract.ListAll().Select(Function(c) New ListItem(c.Value, c.Key)).ToArray())
        Catch ex As Exception
            HandleException("Unable to load contracts.", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clears gvCopy and then fills it from a query whose IN clause receives the joined text, so
    ''' checked values 3 and 7 give IN (3,7). Rows are ordered by customer name, unit and vehicle
    ''' ID. The not-in-service and suspended dates are shown only when the ISNULL-wrapped flags are
    ''' true; otherwise those cells hold an empty string.
    ''' </summary>
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Try
            'Get selected contract IDs
            Dim contractIds As String = String.Join(",", lstContracts.CheckedItems.Cast(Of Object).Select(Function(item) CType(item, ListItem).Value).ToArray())
            ' String.Join over no checked items gives an empty string, which is what this test
            ' catches.
            If contractIds = "" Then
                MessageError.ShowDialog("Contracts Required", "You must select at least one contract before copying.")
                Return
            End If

            'Clear data
            gvCopy.Rows.Clear()

            'Load data into grid view
            Using connection As New SqlClient.SqlConnection(Database.ConnectionString)

                'Open connection
                connection.Open()

                'Create query
                Dim sql As String = "SELECT Customer.Name, VehicleType.Name AS TypeName, Vehicle.*,ISNULL(Vehicle.NotInService,0) AS NotInService2,ISNULL(Vehicle.Suspended,0) AS Suspended2
                    FROM Vehicle LEFT JOIN VehicleType ON Vehicle.TypeID=VehicleType.ID LEFT JOIN ServiceContract ON Vehicle.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
                    WHERE Vehicle.ContractID IN (@contractIds) 
                    ORDER BY Customer.Name, Vehicle.Unit, Vehicle.ID".Replace("@contractIds", contractIds)

                'Create command
                Dim cmd As New SqlClient.SqlCommand(sql, connection)

                'Create data reader
                Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()

                'Iterate until end of data
                While reader.Read

                    'Populate grid view
                    gvCopy.Rows.Add({reader("Name"), reader("Unit"), reader("UnitYear"), reader("Make"), reader("Model"), reader("VIN"),
                                     reader("PAIDue"), reader("TagNumber"), reader("TagExpiration"), reader("TireSize"), reader("TypeName"),
                                     reader("Location"), If(CType(reader("NotInService2"), Boolean), reader("NotInServiceDate"), ""),
                                     If(CType(reader("Suspended2"), Boolean), reader("SuspendedDate"), ""), reader("OwnedLeased"), reader("Notes"), reader("gvwr")})
                End While
            End Using

            'Copy data to clipboard
            gvCopy.SelectAll()
            ' After SelectAll this holds every grid cell. It is Nothing when nothing is selected,
            ' such as when no vehicles matched, so the clipboard is cleared rather than left
            ' holding earlier data.
            Dim content As DataObject = gvCopy.GetClipboardContent()
            If content Is Nothing Then
                Clipboard.Clear()
            Else
                ' True asks for the data to stay on the clipboard after the application exits.
                Clipboard.SetDataObject(content, True)
            End If
        Catch ex As Exception
            HandleException("Error copying data.", ex)
        End Try
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            'Get selected contract IDs
            Dim contractIds As String = String.Join(",", lstContracts.CheckedItems.Cast(Of Object).Select(Function(item) CType(item, ListItem).Value).ToArray())
            If contractIds = "" Then
                MessageError.ShowDialog("Contracts Required", "You must select at least one contract before printing.")
                Return
            End If

            'Create report
            Dim report As New ReportProcessQueue
            ' The report is configured with a name, setup, parameters, preview and return type
            ' before ProcessReport runs. The same comma-joined IDs are passed under the key
            ' ContractIds.
            report.SetReport_Name("AuditVehicleReport2")
            report.SetReport_Setup(JR.CAMSReportingSetup)
            report.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"ContractIds", contractIds}})
            report.SetReport_Preview(True)
            report.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)

            'Run report
            report.ProcessReport()
            ' The report opens as a child window of MDI and stays open after this handler returns.
            report.MdiParent = MDI
            report.Show()
        Catch ex As Exception
            HandleException("Error generating report.", ex)
        End Try
    End Sub
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        ' Each SetItemChecked call raises the list's ItemCheck event for that item.
        For i As Integer = 0 To lstContracts.Items.Count - 1
            lstContracts.SetItemChecked(i, True)
        Next
    End Sub
    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For i As Integer = 0 To lstContracts.Items.Count - 1
            lstContracts.SetItemChecked(i, False)
        Next
    End Sub
End Class
