'The handlers the form's events call for: the vendor list fills as the form loads, choosing a vendor shows it, and
'closing with unsaved edits asks first (as the other entry forms do).
Partial Public Class VendorEntry

    Private Sub VendorEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
        _LoadLists()
    End Sub

    'The lists the boxes choose from (vendors, states, contracts), filled once; an edit of the vendor's boxes marks it unsaved.
    Private Sub _LoadLists()
        ' A filled state list marks the lists as already loaded, so a second call neither adds
        ' duplicates nor attaches the handlers twice.
        If cmbState.Items.Count > 0 Then Return
        LoadVendors()
        cmbState.Items.AddRange(Logic.State.List().ToArray())
        cmbContactState.Items.AddRange(Logic.State.List().ToArray())
        For Each item In Logic.ServiceContract.ListAll()
            cmbCAContract.Items.Add(New ListItem(item.Value, item.Key))
        Next
        ' Only TabPage1's direct children get the handlers; boxes nested in panels don't mark the
        ' vendor unsaved, and check boxes get both events.
        For Each ctl As Control In TabPage1.Controls
            AddHandler ctl.TextChanged, Sub() NotSaved = True
            If TypeOf ctl Is CheckBox Then AddHandler DirectCast(ctl, CheckBox).CheckedChanged, Sub() NotSaved = True
        Next
    End Sub

    Private Sub ddlVendor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlVendor.SelectedIndexChanged
        ' A vendor loads only when the selection differs from the one shown, so index -1 (after
        ' New) or reselecting the current vendor does nothing.
        If ddlVendor.SelectedIndex >= 0 AndAlso ddlVendor.SelectedId() <> _vendor.id Then LoadVendor(CStr(ddlVendor.SelectedId()))
    End Sub

    Private Sub VendorEntry_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If NotSaved Then
            ' YesNoPrompt is used through its shared choice, which is read after the dialog
            ' closes; choosing No cancels the close.
            YesNoPrompt.ShowDialog("Changes Made", "You have edited the vendor.  Do you want to close without saving?", Nothing)
            If Not YesNoPrompt.choice Then e.Cancel = True
        End If
    End Sub

    'Save writes the boxes LoadVendor fills back to their columns of the vendor's row (a new row for a new vendor); the
    'services tab's No/Yes lists (ddl) stay out: LoadVendor can't show those number columns in them.
    Private Sub btnSaveCustomer_Click(sender As Object, e As EventArgs) Handles btnSaveCustomer.Click
        ' TOP 0 returns no rows, only Vendor's column names, and those names decide which boxes
        ' are saved.
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("SELECT TOP 0 * FROM Vendor", conn)
            conn.Open()
            Dim values As New Dictionary(Of String, Object)
            Using reader = cmd.ExecuteReader()
                For i = 0 To reader.FieldCount - 1
                    ' Each column is matched to a box named prefix + column at any depth, e.g.
                    ' column City -> txtCity; if more than one prefix matches, the later one
                    ' overwrites the value.
                    For Each prefix In {"txt", "chk", "cmb"}
                        Dim found = Controls.Find(prefix & reader.GetName(i), True)
                        ' ID, EnteredBy and EditedBy are skipped in any letter case, because the
                        ' statements below set them themselves.
                        If found.Length = 0 OrElse {"ID", "EnteredBy", "EditedBy"}.Contains(reader.GetName(i), StringComparer.OrdinalIgnoreCase) Then Continue For
                        ' A check box gives a Boolean, and every other box gives its Text as a
                        ' string.
                        values(reader.GetName(i)) = If(TypeOf found(0) Is CheckBox, DirectCast(found(0), CheckBox).Checked, found(0).Text)
                    Next
                Next
            End Using
            If _vendor.id = 0 Then
                ' Example with columns Name and City: "INSERT INTO Vendor (Name, City, EnteredBy,
                ' EnteredDate, EditedBy, EditedDate) VALUES (@Name, @City, @By, GETDATE(), @By,
                ' GETDATE())", and SCOPE_IDENTITY then returns the new row's id.
                cmd.CommandText = "INSERT INTO Vendor (" & String.Join(", ", values.Keys) & ", EnteredBy, EnteredDate, EditedBy, EditedDate) VALUES (" &
                    String.Join(", ", values.Keys.Select(Function(name) "@" & name)) & ", @By, GETDATE(), @By, GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS int)"
            Else
                ' SELECT @ID makes ExecuteScalar return the id in both branches, so the code below
                ' handles new and existing vendors alike.
                cmd.CommandText = "UPDATE Vendor SET " & String.Join(", ", values.Keys.Select(Function(name) name & "=@" & name)) & ", EditedBy=@By, EditedDate=GETDATE() WHERE ID=@ID; SELECT @ID"
            End If
            For Each pair In values
                cmd.Parameters.AddWithValue("@" & pair.Key, pair.Value)
            Next
            cmd.Parameters.AddWithValue("@By", User.current.username)
            ' @ID is added in both cases, and the INSERT simply never refers to it.
            cmd.Parameters.AddWithValue("@ID", _vendor.id)
            Dim id = CInt(cmd.ExecuteScalar())
            ' The vendor list is refilled before the vendor is shown, so a newly inserted vendor
            ' can be selected.
            LoadVendors()
            LoadVendor(CStr(id))
        End Using
        ' Listeners are told only after the connection is closed, and only when the save did not
        ' throw.
        If onChange IsNot Nothing Then onChange.Invoke()
    End Sub

    Private Sub btnNewCustomer_Click(sender As Object, e As EventArgs) Handles btnNewCustomer.Click
        ' A fresh vendor's id is 0, so the next Save takes the INSERT branch.
        _vendor = New Logic.Vendor
        ' Index -1 makes ddlVendor_SelectedIndexChanged skip loading.
        ddlVendor.SelectedIndex = -1
        For Each ctl As Control In TabPage1.Controls
            ' Clearing fires the TextChanged and CheckedChanged handlers, which set NotSaved; that
            ' is why it is reset at the end.
            If TypeOf ctl Is TextBoxBase Then ctl.Text = ""
            If TypeOf ctl Is CheckBox Then DirectCast(ctl, CheckBox).Checked = False
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).SelectedIndex = -1
        Next
        dgCA.DataSource = Nothing
        NotSaved = False
    End Sub

    Private Sub btnDeleteCustomer_Click(sender As Object, e As EventArgs) Handles btnDeleteCustomer.Click
        YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this vendor?", Nothing)
        If Not YesNoPrompt.choice Then Return
        ' Both deletes run as one batch, with the vendor's VendorClient rows removed before the
        ' vendor row itself.
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("DELETE FROM VendorClient WHERE VendorID=@ID; DELETE FROM Vendor WHERE ID=@ID", conn)
            cmd.Parameters.AddWithValue("@ID", _vendor.id)
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' Reusing the New handler clears the boxes and NotSaved, so closing after a delete doesn't
        ' prompt.
        btnNewCustomer_Click(sender, e)
        LoadVendors()
        If onChange IsNot Nothing Then onChange.Invoke()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    'The Client Association tab: the vendor's accounts with contracts (VendorClient rows, one per contract).
    Private Sub _LoadAccounts()
        ' One row per contract the vendor is linked to, in ContractID order; the grid's column
        ' names come from this SELECT.
        Using conn As New SqlConnection(Database.ConnectionString), adapter As New SqlDataAdapter("SELECT ContractID, AccountNumber, OverageFee, Notes FROM VendorClient WHERE VendorID=@ID ORDER BY ContractID", conn)
            adapter.SelectCommand.Parameters.AddWithValue("@ID", _vendor.id)
            Dim table As New DataTable
            adapter.Fill(table)
            ' Binding a new table replaces the grid's rows on every load.
            dgCA.DataSource = table
        End Using
    End Sub

    Private Sub dgCA_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCA.CellClick
        ' A click on the header row has RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Return
        Dim row = dgCA.Rows(e.RowIndex)
        txtCAID.Text = CStr(row.Cells("ContractID").Value)
        ' Selecting the contract in the combo box matters because Save and Delete read the
        ' contract from it, not from txtCAID.
        cmbCAContract.SelectId(CInt(row.Cells("ContractID").Value))
        txtCAAcctNumber.Text = Logic.Conversion.ToString(row.Cells("AccountNumber").Value)
        txtCAOverageFee.Text = Logic.Conversion.ToString(row.Cells("OverageFee").Value)
        txtCANotes.Text = Logic.Conversion.ToString(row.Cells("Notes").Value)
    End Sub

    Private Sub btnCANew_Click(sender As Object, e As EventArgs) Handles btnCANew.Click
        txtCAID.Text = ""
        cmbCAContract.SelectedIndex = -1
        txtCAAcctNumber.Text = ""
        txtCAOverageFee.Text = ""
        txtCANotes.Text = ""
    End Sub

    Private Sub btnCASave_Click(sender As Object, e As EventArgs) Handles btnCASave.Click
        ' The row is updated first, and only an UPDATE that touches 0 rows leads to an INSERT;
        ' e.g. a contract not yet linked to this vendor gets a new VendorClient row.
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("UPDATE VendorClient SET AccountNumber=@Acct, OverageFee=@Fee, Notes=@Notes, EditedBy=@By, EditedDate=GETDATE() WHERE VendorID=@ID AND ContractID=@Contract", conn)
            cmd.Parameters.AddWithValue("@Acct", txtCAAcctNumber.Text)
            ' The typed fee goes through Logic.Conversion.ToInteger before it is stored.
            cmd.Parameters.AddWithValue("@Fee", Logic.Conversion.ToInteger(txtCAOverageFee.Text))
            cmd.Parameters.AddWithValue("@Notes", txtCANotes.Text)
            cmd.Parameters.AddWithValue("@By", User.current.username)
            cmd.Parameters.AddWithValue("@ID", _vendor.id)
            cmd.Parameters.AddWithValue("@Contract", cmbCAContract.SelectedId())
            conn.Open()
            If cmd.ExecuteNonQuery() = 0 Then
                cmd.CommandText = "INSERT INTO VendorClient (VendorID, ContractID, AccountNumber, OverageFee, Notes, EnteredBy, EnteredDate, EditedBy, EditedDate) VALUES (@ID, @Contract, @Acct, @Fee, @Notes, @By, GETDATE(), @By, GETDATE())"
                cmd.ExecuteNonQuery()
            End If
        End Using
        ' txtCAID then shows the contract just saved, and the grid is reloaded to show the change.
        txtCAID.Text = CStr(cmbCAContract.SelectedId())
        _LoadAccounts()
    End Sub

    Private Sub btnCADelete_Click(sender As Object, e As EventArgs) Handles btnCADelete.Click
        Using conn As New SqlConnection(Database.ConnectionString), cmd As New SqlCommand("DELETE FROM VendorClient WHERE VendorID=@ID AND ContractID=@Contract", conn)
            cmd.Parameters.AddWithValue("@ID", _vendor.id)
            cmd.Parameters.AddWithValue("@Contract", cmbCAContract.SelectedId())
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' After the delete the account boxes are cleared and the grid reloaded, so the removed
        ' contract no longer shows.
        btnCANew_Click(sender, e)
        _LoadAccounts()
    End Sub
End Class
