' Shows the drivers assigned to the contract and opens the driver form to view one or add one.
' SetValues stores the contract id and reloads. RefreshData clears the grid and queries the Driver
' table for that id. The driver form, fetched by name from FormRegistry, is given RefreshData as
' its change callback, so changes made there reload this list.
Imports System.Data.SqlClient

''' <summary>
''' The contract window's drivers tab (tabDrivers_Contents): the contract's drivers (Driver.ContractID), terminated ones
''' marked; a double-click opens the driver, New a new one for the contract (DriverEntry, late-bound: it is a C# form).
''' RefreshData reloads the list, as the web application tab asks after a hire.
''' </summary>
Public Class ServiceContractEntry_Drivers
    Inherits UserControl

    ''' <summary>
    ''' Set by SetValues and used by both the query and LoadNew, so SetValues must run before
    ''' either.
    ''' </summary>
    Private _contractId As Integer
    Friend WithEvents gvDrivers As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents btnNew As New Button With {.Text = "New Driver", .Dock = DockStyle.Top}

    Sub New()
        gvDrivers.Columns.Add("colId", "ID")
        gvDrivers.Columns.Add("colName", "Name")
        gvDrivers.Columns.Add("colHireDate", "Hire Date")
        gvDrivers.Columns.Add("colTerminated", "Terminated")
        ' The hidden ID column is what the double-click handler reads to load the driver.
        gvDrivers.Columns(0).Visible = False
        Me.Controls.Add(gvDrivers)
        Me.Controls.Add(btnNew)
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)
        _contractId = contract.id
        RefreshData()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        btnNew.Enabled = permFunc("Driver Entry/Edit")
    End Sub

    Public Sub RefreshData()
        gvDrivers.Rows.Clear()
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' Names are built as "Last, First" with nulls shown as blanks, a null Terminated
            ' counts as not terminated, and rows are sorted by last name and then first name.
            Using command As New SqlCommand("SELECT ID, ISNULL(LastName,'') + ', ' + ISNULL(FirstName,''), HireDate, ISNULL(Terminated,0) FROM Driver WHERE ContractID=@contractId ORDER BY LastName, FirstName", connection)
                command.Parameters.AddWithValue("contractId", _contractId)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        ' A null hire date shows blank. A terminated driver shows "Yes"; everyone
                        ' else shows blank.
                        gvDrivers.Rows.Add(reader(0), reader(1), If(IsDBNull(reader(2)), "", CDate(reader(2)).ToShortDateString), If(CBool(reader(3)), "Yes", ""))
                    End While
                End Using
            End Using
        End Using
    End Sub

    Private Sub gvDrivers_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvDrivers.CellDoubleClick
        ' Row index -1 is the header row, so nothing opens for it.
        If e.RowIndex < 0 Then Return
        Try
            Dim entry = FormRegistry.Get("DriverEntry")
            ' RefreshData matches the delegate directly, so any change reported by the driver form
            ' reloads the whole list.
            entry.onChange = New DriverEntry.OnChangeDelegate(AddressOf RefreshData)
            entry.LoadById(CInt(gvDrivers.Rows(e.RowIndex).Cells(0).Value))
            CType(entry, Form).ShowModal(Me.FindForm())
        Catch ex As Exception
            Me.HandleException("Error opening the driver.", ex)
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            Dim entry = FormRegistry.Get("DriverEntry")
            entry.onChange = New DriverEntry.OnChangeDelegate(AddressOf RefreshData)
            ' The new driver form is given this contract's id.
            entry.LoadNew(_contractId)
            CType(entry, Form).ShowModal(Me.FindForm())
        Catch ex As Exception
            Me.HandleException("Error opening a new driver.", ex)
        End Try
    End Sub
End Class
