' Lists the contract's client contacts, read straight from the database, and opens the contact
' form to view one or add one. SetValues stores the contract id and reloads. The "Show closed" box
' and the contact form's change callback both call RefreshData, which clears the grid and runs one
' query filtered by that id. The contact form is fetched by name from FormRegistry, given the
' callback, loaded, then shown modally over this control's form.
Imports System.Data.SqlClient

''' <summary>
''' The contract window's client contacts tab (tabClientContacts_Contents): the contacts with the client logged for the
''' contract (CustomerContact), open ones only unless "Show closed" is checked; a double-click opens the contact, New a new
''' one (ClientContactEntry, late-bound: it is a C# form). RefreshData reloads the list.
''' </summary>
Public Class ServiceContractEntry_ClientContacts
    Inherits UserControl

    ''' <summary>
    ''' Set by SetValues. Both the list query and LoadNew use it, so SetValues must run before
    ''' either.
    ''' </summary>
    Private _contractId As Integer
    Friend WithEvents gvContacts As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents chkShowClosed As New CheckBox With {.Text = "Show closed", .Dock = DockStyle.Top}
    Friend WithEvents btnNew As New Button With {.Text = "New Contact", .Dock = DockStyle.Top}

    Sub New()
        gvContacts.Columns.Add("colId", "ID")
        gvContacts.Columns.Add("colDate", "Date")
        gvContacts.Columns.Add("colType", "Type")
        gvContacts.Columns.Add("colDescription", "Description")
        gvContacts.Columns.Add("colStatus", "Status")
        ' The hidden first column holds the contact ID that the double-click handler reads back.
        gvContacts.Columns(0).Visible = False
        Me.Controls.Add(gvContacts)
        Me.Controls.Add(chkShowClosed)
        Me.Controls.Add(btnNew)
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)
        _contractId = contract.id
        RefreshData()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        btnNew.Enabled = permFunc("Client Contact Entry/Edit")
    End Sub

    ''' <summary>Reloads the list; keepShown is what the web application tab passes (the list is rebuilt either way).</summary>
    Public Sub RefreshData(Optional keepShown As Boolean = False)
        ' The grid is emptied first, so each call shows one fresh result set rather than appending
        ' to the last.
        gvContacts.Rows.Clear()
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' When @all is 1 the status test is skipped. Otherwise rows whose status is exactly
            ' 'Closed' are dropped, and a null status counts as open through ISNULL. Rows come
            ' newest StartTime first, and a missing contact type shows as blank.
            Using command As New SqlCommand("SELECT CC.ID, CC.StartTime, ISNULL(T.Name,''), ISNULL(CC.ShortDescription,''), ISNULL(CC.Status,'') FROM CustomerContact CC LEFT JOIN CustomerContactType T ON CC.ContactTypeID=T.ID
                WHERE CC.ContractID=@contractId AND (@all=1 OR ISNULL(CC.Status,'')<>'Closed') ORDER BY CC.StartTime DESC", connection)
                command.Parameters.AddWithValue("contractId", _contractId)
                ' The check box's state decides the filter on every reload, so toggling it and
                ' calling RefreshData is all that is needed.
                command.Parameters.AddWithValue("all", If(chkShowClosed.Checked, 1, 0))
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        ' A null StartTime shows as blank; any other value is shown as a short
                        ' date in the current culture.
                        gvContacts.Rows.Add(reader(0), If(IsDBNull(reader(1)), "", CDate(reader(1)).ToShortDateString), reader(2), reader(3), reader(4))
                    End While
                End Using
            End Using
        End Using
    End Sub

    Private Sub chkShowClosed_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowClosed.CheckedChanged
        RefreshData()
    End Sub

    Private Sub gvContacts_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvContacts.CellDoubleClick
        ' Row index -1 is the column header, so double-clicking it opens nothing.
        If e.RowIndex < 0 Then Return
        Try
            Dim entry = FormRegistry.Get("ClientContactEntry")
            ' The callback ignores its categories argument and simply reloads the whole list
            ' whenever the contact form reports a change.
            entry.onChange = New ClientContactEntry.OnChangeDelegate(Sub(categories) RefreshData())
            entry.LoadById(CInt(gvContacts.Rows(e.RowIndex).Cells(0).Value))
            ' The form is shown modally with this control's window as owner, so the user returns
            ' here after closing it.
            CType(entry, Form).ShowModal(Me.FindForm())
        Catch ex As Exception
            Me.HandleException("Error opening the contact.", ex)
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            Dim entry = FormRegistry.Get("ClientContactEntry")
            entry.onChange = New ClientContactEntry.OnChangeDelegate(Sub(categories) RefreshData())
            entry.LoadNew(_contractId)
            CType(entry, Form).ShowModal(Me.FindForm())
        Catch ex As Exception
            Me.HandleException("Error opening a new contact.", ex)
        End Try
    End Sub
End Class
