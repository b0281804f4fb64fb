' Lets a user browse, create, edit and delete client web accounts, keeping the account being
' edited in _user and copying it to and from the controls. Choosing an entry in ddlAccount
' replaces _user, and an id of 0 gives a blank new account. _RefreshAccount then pushes the
' account's fields, contract ticks and edit log into the form. Saving copies the controls back
' into _user and then creates or saves it. The contract tree and CAMS login list are read straight
' from the database on load, and contractNodes maps each contract id to its tree node so ticks can
' be read and set whatever the nesting.
Imports System.Data.SqlClient

Public Class ClientWebAccountEntry
    ''' <summary>
    ''' Account shown in the form; replaced on every dropdown change, and read back by save and
    ''' delete.
    ''' </summary>
    Dim _user As Logic.ClientAccount
    Private _monitor As SaveMonitor
    ''' <summary>
    ''' Starts True so the edit log grid is sized the first time it becomes visible, even if it was
    ''' filled while hidden.
    ''' </summary>
    Private _gvEditLog_NeedsResized As Boolean = True

    Public Sub New()
        'constructor
        InitializeComponent()

        'Dont do anything if in the designer
        If DesignMode Or ComponentModel.LicenseManager.UsageMode = ComponentModel.LicenseUsageMode.Designtime Then Exit Sub

        'Set Permissions
        UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc())
        ' Created after the permission check, so it exists even when that check has scheduled the
        ' form to close.
        _monitor = New SaveMonitor(Me, Nothing)

    End Sub

    Public Sub LoadById(acctId As Integer)
        ' Loading relies on the dropdown's SelectedIndexChanged handler, which rebuilds _user from
        ' the chosen id.
        ddlAccount.SelectId(acctId, True)
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Client Web Account Entry/Edit") Then
            ' When called from the constructor the window has no handle yet, so the close is put
            ' off until the form is first shown.
            If IsHandleCreated Then Me.Close() Else AddHandler Me.Shown, Sub(s, ev) Me.Close()
            Exit Sub
        End If
        ' Delete has its own permission, separate from the entry/edit right that keeps the form
        ' open.
        Me.btnDelete.HasPermission = permFunc("Delete Client Web Account")
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A blank account is in place before any control is filled, so _RefreshAccount never sees
        ' Nothing.
        _user = New Logic.ClientAccount()

        _RefreshAccount()
        _RefreshCAMSLogins()
        ddlAccount.Items.Clear()
        clbPerms.Items.Clear()
        ddlPrimary.Items.Clear()

        ' The leading empty ListItem gives the dropdown a blank choice above the real accounts.
        ddlAccount.Items.AddRange((New ListItem() {New ListItem}).Concat(Logic.ClientAccount.ListAll.Select(Function(acct) New ListItem(acct.Value, acct.Key))).ToArray())
        clbPerms.Items.AddRange(Logic.WebClientPerms.ListAll.Select(Function(perm) New ListItem(perm.Value, perm.Key)).ToArray())

        ' As with the account list, a blank first entry allows no primary agency to be chosen.
        ddlPrimary.Items.AddRange((New ListItem() {New ListItem}).Concat(Logic.ServiceContract.ListActiveAgencies.Select(Function(agency) New ListItem(agency.Value, agency.Key))).ToArray())
        _RefreshContracts()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            Using prompt As New YesNoPrompt
                prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this client web account?", Nothing)
                ' Deletion runs only on a Yes; afterwards the list is reloaded and selection goes
                ' back to a new, empty account.
                If prompt.choice Then
                    _user.Delete()
                    _RefreshList()
                    btnNew_Click(sender, e) 'clear entry
                End If
            End Using
        Catch ex As Exception
            Me.HandleException("Error deleting account.", ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        'Clear dropdown to create new account.
        'ddlAccount_SelectedIndexChanged() will handle clearing the details.
        ddlAccount.SelectId(0, True)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            _user.username = txtUsername.Text
            _user.email = txtEmail.Text
            _user.nameFirst = txtNameFirst.Text
            _user.nameMiddle = txtNameMiddle.Text
            _user.nameLast = txtNameLast.Text
            _user.nameSuffix = txtNameSuffix.Text
            ' Permissions and contracts are read as id lists: checked list items, and ticked nodes
            ' at any depth of the contract tree.
            _user.PermissionIds = clbPerms.SelectedIds()
            _user.primaryContractId = ddlPrimary.SelectedId()
            _user.ContractIds = _GetContracts()
            _user.AccessSuspended = chkAccessSuspended.Checked
            ' Index 0 is the blank entry whose value is 0, so choosing it stores 0 as well.
            If cmbCAMSLogins.SelectedIndex >= 0 Then
                _user.CAMSLoginID = CLng(CType(cmbCAMSLogins.SelectedItem, ListItem).Value.ToString())
            Else
                _user.CAMSLoginID = 0
            End If

            ' An id of 0 marks an account not yet in the database.
            If _user.id = 0 Then
                _user.Create()
                ' The password is always set on creation, since the new account has none yet.
                _user.ChangePassword(txtPassword.Text)

                MessageSuccess.ShowDialog("Account Created", "The client web account has been created.")

                ' Reloading the list with the new id selects it, which reads the account back
                ' through the dropdown handler.
                _RefreshList(_user.id)
            Else
                _user.Save()

                ' A non-zero trimmed length counts as True, so a blank or all-space box leaves the
                ' existing password unchanged.
                If txtPassword.Text.Trim.Length Then
                    _user.ChangePassword(txtPassword.Text)
                End If

                _monitor.SignalSave(btnSave)

                _RefreshAccount()
            End If
        Catch ex As InvalidOperationException
            MessageError.ShowDialog("Error Saving Account", ex.Message)

        Catch ex As Exception
            Me.HandleException("Error saving account.", ex)
        End Try
    End Sub

    Private Sub ddlAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlAccount.SelectedIndexChanged
        Try
            Dim id As Integer = ddlAccount.SelectedId
            ' Ids of 0 or below, as with the blank entry, start a new account instead of loading
            ' one.
            If id > 0 Then
                _user = New Logic.ClientAccount(id)
            Else
                _user = New Logic.ClientAccount()
            End If
            _RefreshAccount()
        Catch ex As Exception
            Me.HandleException("Error loading account.", ex)
        End Try
    End Sub

    Private Sub gvEditLog_VisibleChanged() Handles gvEditLog.VisibleChanged

        ' Sizing is done only once after each refresh, because _RefreshEditLog resets the flag
        ' when it fills the grid while hidden.
        If _gvEditLog_NeedsResized Then
            _gvEditLog_NeedsResized = False
            gvEditLog.AutoResizeCells(False)
        End If

    End Sub
#Region "RefreshData"
    ''' <summary>
    ''' Stored in each tree node's Tag so a node can be mapped back to its contract and owning
    ''' contract.
    ''' </summary>
    Public Structure ContractData
        Public Property id As Integer
        Public Property parentId As Integer
    End Structure
    ''' <summary>
    ''' Holds every contract node, nested or not, so select, read and tick helpers can reach
    ''' children without walking the tree.
    ''' </summary>
    Dim contractNodes As New Dictionary(Of Integer, TreeNode)

    Private Sub _RefreshContracts()
        lstContracts.Nodes.Clear()

        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()

            ' The third column is the owner contract id, with 0 when there is none; rows whose
            ' owner contract is 'InActive' are left out.
            Dim command As New SqlCommand("SELECT sc.ID, c.Name + ' - ' + CONVERT(VARCHAR(MAX),sc.ID), ISNULL(c.OwnerContractID,0)
                FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID left join ServiceContract sc2 on c.OwnerContractId=sc2.ID
				WHERE SC.Status='Active' and isnull(sc2.Status,'')<>'InActive'", connection)

            ' Non-admin users see only unowned contracts where they are a specialist or the
            ' contract manager; admins get every active contract.
            If Logic.User.current.userType <> "Admin" Then 'disabled for Admin so they will see all the CustomerContracts
                command.CommandText &= vbCrLf + "
                    AND ISNULL(c.OwnerContractId,0)=0
                    AND (sc.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId)
                    OR sc.ContractManagerID = @userId)"
                command.Parameters.AddWithValue("userId", Logic.User.current.id)
            End If

            command.CommandText &= " ORDER BY c.Name, sc.ID"

            ' First, let's create a list to hold the root nodes
            Dim rootNodes As List(Of TreeNode) = New List(Of TreeNode)()

            ' Now, let's execute the query and read the results
            Dim reader As SqlDataReader = command.ExecuteReader()
            Dim contract As ContractData
            Dim node As TreeNode
            While reader.Read()
                contract = New ContractData
                contract.id = CType(reader(0), Integer)
                contract.parentId = CType(reader(2), Integer)
                node = New TreeNode(Convert.ToString(reader(1))) With {.Tag = contract}
                contractNodes.Add(contract.id, node) 'add to contractNodes dictionary

                ' A child whose owner has not been read yet is held in rootNodes, because the
                ' ORDER BY can return a child before its owner. Example: contract 12 owned by 5
                ' arrives first and waits there until the owner is read.
                If contract.parentId > 0 Then
                    If contractNodes.ContainsKey(contract.parentId) Then
                        contractNodes(contract.parentId).Nodes.Add(node)
                    Else
                        rootNodes.Add(node)
                    End If
                End If
            End While

            'add back the ones that needed to be reconciled against the parent node further in the loop and got added to the rootNodes
            For Each cn As TreeNode In rootNodes
                ' Tag is always set above; the fallback gives id and parentId of 0, which matches
                ' no owner.
                contract = If(cn.Tag, New ContractData)
                If contractNodes.ContainsKey(contract.parentId) Then contractNodes(contract.parentId).Nodes.Add(cn)
            Next

            lstContracts.BeginUpdate()
            ' Now that we've created the dictionary, we can add the root nodes to the TreeView
            For Each dtnode As TreeNode In contractNodes.Values
                ' Nodes still without a parent, including children whose owner was never returned,
                ' appear at the top level.
                If dtnode.Parent Is Nothing Then
                    lstContracts.Nodes.Add(dtnode)
                End If
            Next
            lstContracts.EndUpdate()

            lstContracts.ExpandAll()

        End Using
    End Sub

    Private Sub _RefreshCAMSLogins()
        cmbCAMSLogins.Items.Clear()
        Dim reader As SqlDataReader
        Using conn As New SqlConnection(Logic.Database.ConnectionString)
            conn.Open()

            'nothing selected
            cmbCAMSLogins.Items.Add(New ListItem("", 0))

            Dim com As New SqlCommand("SELECT ID, lastName + ', ' + firstName AS fullName FROM Employee WHERE ISNULL(UserName,'')<>'' AND Inactive=0 ORDER BY LastName, FirstName, ID", conn)

            reader = com.ExecuteReader()
            While reader.Read
                cmbCAMSLogins.Items.Add(New ListItem(CType(reader("fulLName"), String), CType(reader("ID"), Integer)))
            End While
            reader.Close()
        End Using
    End Sub

    Private Function _GetContracts() As List(Of Integer)
        Dim contractList As New List(Of Integer)

        For Each node As TreeNode In contractNodes.Values
            Dim contract As ContractData = If(node.Tag, New ContractData)
            ' Reads ticks from the dictionary, so nested contracts are included as well as
            ' top-level ones.
            If node.Checked Then contractList.Add(contract.id)
        Next

        Return contractList

    End Function
    Private Sub _SelectContracts(ids As List(Of Integer))
        For Each node As TreeNode In contractNodes.Values
            Dim contract As ContractData = If(node.Tag, New ContractData)
            ' Replaces the whole tick state: any contract not in ids is unticked.
            node.Checked = ids.Contains(contract.id)
        Next

    End Sub

    Private Sub _RefreshAccount()
        ' New accounts show "(new)" in place of the id 0.
        txtId.Text = If(_user.id <> 0, _user.id, "(new)")
        txtUsername.Text = _user.username
        txtNameFirst.Text = _user.nameFirst
        txtNameMiddle.Text = _user.nameMiddle
        txtNameLast.Text = _user.nameLast
        txtNameSuffix.Text = _user.nameSuffix
        txtEmail.Text = _user.email
        clbPerms.SelectIds(_user.PermissionIds)
        ddlPrimary.SelectId(_user.primaryContractId, True)
        chkAccessSuspended.Checked = _user.AccessSuspended
        _SelectContracts(_user.ContractIds)
        If _user.CAMSLoginID > 0 Then
            JR.LoadItemInCombo(cmbCAMSLogins, _user.CAMSLoginID, True)
        Else
            cmbCAMSLogins.SelectedIndex = -1
        End If


        ' A new account cannot be deleted, and "New" would just clear it, so both buttons are
        ' disabled.
        If _user.id = 0 Then
            btnNew.Enabled = False
            btnDelete.Enabled = False
            txtLastLogin.Text = ""
            txtUsername.Enabled = True
            txtPassword.Width = txtUsername.Width
            reminder.SetReminder(txtPassword, Nothing)
        Else
            btnNew.Enabled = True
            btnDelete.Enabled = True
            txtLastLogin.Text = If(_user.dateLastLogin, "")
            ' For an existing account the password box is narrowed and given a reminder that blank
            ' means no change.
            txtPassword.Width = txtUsername.Width - 8
            reminder.SetReminder(txtPassword, "Leave this blank to not change the password.")
        End If

        _RefreshEditLog()

    End Sub

    Private Sub _RefreshEditLog()

        gvEditLog.Rows.Clear()

        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim command As New SqlCommand("SELECT FieldName,OldValue,NewValue,EditDate,EditBy
                FROM EditLog WHERE Item='web_ClientAccount' AND ItemID=@acctId", connection)
            command.Parameters.AddWithValue("acctId", _user.id)

            Dim reader As SqlDataReader = command.ExecuteReader()
            While reader.Read
                ' Editor and edit date are joined into the last column as "date - by".
                gvEditLog.Rows.Add(New Object() {reader(0), reader(1), reader(2), reader(3) & " - " & reader(4)})
            End While
        End Using

        ' The grid is sized now only if visible; otherwise the flag passes the job to the
        ' VisibleChanged handler.
        If gvEditLog.Visible Then
            gvEditLog.AutoResizeCells(False)
        Else
            _gvEditLog_NeedsResized = True
        End If

    End Sub

    'Refresh the dropdownlist of wc accounts
    Private Sub _RefreshList(Optional ByVal selectId As Integer = Nothing)
        ddlAccount.Items.Clear()
        ddlAccount.Items.AddRange(Logic.ClientAccount.ListAll.Select(Function(account) New ListItem(account.Value, account.Key)).ToArray())

        ' Selecting the id that is already selected may not raise a change, so the handler is
        ' called directly to reload from the database.
        If ddlAccount.SelectedId = selectId Then 'force reloading account
            ddlAccount_SelectedIndexChanged(Nothing, Nothing)
        Else
            ddlAccount.SelectId(selectId, True)
        End If

    End Sub
#End Region

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        ' Goes through the dictionary, so nested contract nodes are ticked as well.
        For Each node As TreeNode In contractNodes.Values
            node.Checked = True
        Next

    End Sub

    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        For Each node As TreeNode In contractNodes.Values
            node.Checked = False
        Next

    End Sub

    Private Sub btnSelectContractMgr_Click(sender As Object, e As EventArgs) Handles btnSelectContractMgr.Click

        Dim cm As New List(Of Integer)
        Dim contractManagerId As Int64 = 0
        ' Index 0 is the blank login, so nothing happens unless a real employee is chosen.
        If cmbCAMSLogins.SelectedIndex > 0 Then
            contractManagerId = CLng(CType(cmbCAMSLogins.SelectedItem, ListItem).Value.ToString())
            Using conn As New SqlConnection(Logic.Database.ConnectionString)
                conn.Open()
                Dim com As New SqlCommand("SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=@ContractManagerID", conn)
                com.Parameters.AddWithValue("ContractManagerID", contractManagerId)
                Dim reader = com.ExecuteReader
                While reader.Read
                    cm.Add(CType(reader(0), Integer))
                End While
            End Using


            ' Only top-level nodes are checked against the list, and matches are added to the
            ' existing ticks without clearing any.
            For i As Integer = 0 To lstContracts.Nodes.Count - 1
                Dim contract As ContractData = If(lstContracts.Nodes(i).Tag, New ContractData)
                If cm.Contains(contract.id) Then lstContracts.Nodes(i).Checked = True
            Next
        End If

    End Sub
End Class
