' A Windows form for editing automation server alert rules for each service contract, the
' company-wide email and polling settings, and the due days for each document issue. The
' constructor checks permissions, fills the contract list, then fills the alert grid for the
' selected contract, the email settings and the due-days list. Grid rows overlay contract-specific
' alert rows on the ContractID 0 defaults. Selecting a row copies its cells into the edit fields.
' Save writes the alert back through AutomationServer_Alert, and writes CompanySettings only when
' a settings control changed. The grid's SelectionChanged handler is kept in a field so
' _FillGridview can detach it while it rebuilds the rows.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Logic

Public Class AutomationServerSettings
    ''' <summary>
    ''' _FillAutoServInfo copies these company settings into the controls, and _Save copies the
    ''' controls back into it.
    ''' </summary>
    Private _settings As CompanySettings
    ''' <summary>
    ''' Dirty flag for the poll and email controls, so that CompanySettings.Update runs only after a
    ''' real edit.
    ''' </summary>
    Private _settings_Changed As Boolean = False

    Sub New()
        InitializeComponent()
        ' In the designer, skip permission checks and database work.
        If DesignMode Or LicenseManager.UsageMode = LicenseUsageMode.Designtime Then Exit Sub
        Dim permFunc As Func(Of String, Boolean) = Logic.User.current.GeneratePermissionFunc
        UpdatePerPermissions(permFunc)
        ' If permission is missing, UpdatePerPermissions has already arranged for the form to
        ' close, so nothing is loaded.
        If Not permFunc("Company Info") Then Exit Sub
        ' The handler is stored rather than wired with Handles so _FillGridview can remove and
        ' re-add it. It is first attached at the end of _FillGridview.
        _gvAlerts_SelectionChanged = AddressOf gvAlerts_SelectionChanged

        LoadClients()

        ' _FillGridview reads ddlSelect.SelectedId as the contract, so the Default entry is
        ' selected before the grid is filled.
        ddlSelect.SelectId(0, True)
        ' _FillAutoServInfo reads every value from _settings, so it must run after this
        ' assignment.
        _settings = New CompanySettings
        _FillGridview()
        _FillAutoServInfo()
        _FillAutoIssueDueDays()
    End Sub

    ''' <summary>
    ''' Inside the constructor the form has no handle yet and cannot close, so closing is deferred
    ''' to the Shown event. Driver email options are hidden unless the company setting isOBDAVIO is
    ''' true.
    ''' </summary>
    Public Overloads Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc("Company Info") Then
            If IsHandleCreated Then
                Me.Close()
            Else
                AddHandler Me.Shown, Sub(s, ev) Me.Close()
            End If
        Else
            If Not CompanySettings.LoadCached().isOBDAVIO Then
                chkEmailDriver.Visible = False
                colEmailDriver.Visible = False
            End If
        End If
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The grid is reloaded after saving so that row IDs and edit stamps come from the database. If
    ''' the save fails, the error is reported and the form closes.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        Try
            _Save()
            _FillGridview()
        Catch ex As Exception
            Me.HandleException("Error saving automation server settings.", ex)
            Me.Close()
        End Try
    End Sub

    Private _gvAlerts_CurrentCell_old As DataGridViewCell
    Private _gvAlerts_SelectionChanged As EventHandler

    ''' <summary>
    ''' Keeps a cell selected: an empty selection restores the previously current cell instead of
    ''' leaving the edit fields orphaned.
    ''' </summary>
    Private Sub gvAlerts_SelectionChanged(sender As Object, e As EventArgs)
        If gvAlerts.SelectedCells.Count = 0 Then
            gvAlerts.SelectCell(_gvAlerts_CurrentCell_old)
            Exit Sub
        End If

        Dim currCell = gvAlerts.CurrentCell
        ' Fields reload only when the row changes. Moving from row 2 column A to row 2 column B
        ' keeps unsaved edits, while moving to row 3 overwrites them with row 3's values.
        If currCell.RowIndex <> _gvAlerts_CurrentCell_old.RowIndex Then
            Try
                _LoadAlert(currCell.OwningRow)
            Catch ex As Exception
                Me.HandleException("Error opening alert.", ex)
                Close()
            End Try
        End If

        ' Recorded even when the row is unchanged, so the next comparison uses the latest cell.
        _gvAlerts_CurrentCell_old = currCell
    End Sub

    ''' <summary>
    ''' The alert fields are absent from this list because the alert itself is saved on every Save.
    ''' Only these controls mark company settings as dirty.
    ''' </summary>
    Private Sub settings_Changed(sender As System.Object, e As System.EventArgs) Handles txtDelay.TextChanged, chkEmailSSL.CheckedChanged, _
        txtEmailFrom.TextChanged, txtEmailUser.TextChanged, txtEmailServer.TextChanged, txtEmailPort.TextChanged, txtEmailPassword.TextChanged, _
        txtEmailFooter.TextChanged
        _settings_Changed = True
    End Sub
    Private Sub _ClearAlert()
        txtId.Text = ""
        txtCategory.Text = ""
        txtItem.Text = ""
        txtEmailDaysInAdvance.Text = ""
        chkEmailSpecialists.Checked = False
        chkEmailClient.Checked = False
        chkEmailDriver.Checked = False
        chkAutoCreateIssue.Checked = False
        txtCreateDaysInAdvance.Text = ""
        ddlPriority.Text = ""
        chkAutoCloseIssue.Checked = False
        txtNotes.Text = ""
        txtEmailBody.Text = ""
        txtEmailSubject.Text = ""
    End Sub
    Private Sub _FillAutoServInfo()
        With _settings
            txtDelay.Text = .automationServerPoll
            txtEmailFrom.Text = .automationServerEmailFrom
            txtEmailServer.Text = .automationServerEmailServer
            txtEmailPort.Text = .automationServerEmailServerPort
            chkEmailSSL.Checked = .automationServerEmailUseSSLTLS
            txtEmailUser.Text = .automationServerEmailUser
            txtEmailPassword.Text = .automationServerEmailPassword
            txtEmailFooter.Text = .automationServerEmailFooter
        End With

        ' Filling the controls above raises TextChanged and CheckedChanged, which set the flag. It
        ' is reset here so the loaded values don't count as edits.
        _settings_Changed = False
    End Sub


    Private Sub _FillGridview()
        ' Detached so that clearing, adding and selecting rows doesn't run _LoadAlert on a
        ' half-built grid or compare against a stale cell. On the first call nothing is attached,
        ' and the removal has no effect.
        RemoveHandler gvAlerts.SelectionChanged, _gvAlerts_SelectionChanged

        Dim showSpecialist As Boolean = CompanySettings.LoadCached().isOBDAVIO

        ' Def holds the default rows (ContractID 0). A contract's own row matches on Category and
        ' Item. ISNULL takes the contract value for EmailClient, EmailDriver, DaysInAdvance,
        ' CreateIssueDaysInAdvance and Notes; the other columns always come from the default. For
        ' example, with a default DaysInAdvance of 30 and a contract row of 10, the grid shows 10.
        ' Without a contract row it shows 30 and ID 0.
        Dim sql As String = "SELECT  ISNULL(A2.ID,0) AS ID,@ContractID AS ContractID,Def.Category,Def.Item,Def.EmailContractSpecialist,ISNULL(A2.EmailClient,Def.EmailClient) AS EmailClient,ISNULL(A2.EmailDriver,Def.EmailDriver) AS EmailDriver,ISNULL(A2.DaysInAdvance,Def.DaysInAdvance) AS DaysInAdvance,Def.CreateIssue,ISNULL(A2.CreateIssueDaysInAdvance,Def.CreateIssueDaysInAdvance) AS CreateIssueDaysInAdvance,Def.IssuePriority,Def.AutoCloseIssue,ISNULL(A2.Notes,Def.Notes) AS Notes,Def.EmailSubject,Def.EmailBody,A2.LastEditedBy,A2.LastEditedDate
                FROM (SELECT * FROM AutomationServer_Alert2 WHERE ContractID=0) Def LEFT JOIN AutomationServer_Alert2 A2 ON Def.Category=A2.Category AND Def.Item=A2.Item AND A2.ContractID=@ContractID ORDER BY Def.Category,Def.Item"

        gvAlerts.Rows.Clear()

        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            Dim cmd = New SqlClient.SqlCommand(sql, conn)
            ' The same parameter fills the ContractID output column and the join condition. For
            ' Default (0), each default row joins to itself.
            cmd.Parameters.AddWithValue("ContractID", ddlSelect.SelectedId)
            Dim dr = cmd.ExecuteReader

            While dr.Read()
                ' Values are positional, so their order must match the grid's column order.
                gvAlerts.Rows.Add(dr("ID"), dr("Category"), dr("Item"), dr("EmailContractSpecialist"), dr("EmailClient"), dr("EmailDriver"), dr("DaysInAdvance"), dr("CreateIssue"), dr("CreateIssueDaysInAdvance"), dr("IssuePriority"), dr("AutoCloseIssue"), dr("EmailSubject"), dr("EmailBody"), dr("Notes"), dr("LastEditedBy"), dr("LastEditedDate"))
            End While
        End Using

        DataGridViewExtensions.AutoResizeCells(gvAlerts, True)

        ' The first row is selected and recorded as the previous cell before the handler is
        ' re-attached. The next user selection change then compares against it.
        If gvAlerts.Rows.Count <> 0 Then
            gvAlerts.SelectRow(0)
            _gvAlerts_CurrentCell_old = gvAlerts.CurrentCell
            _LoadAlert(gvAlerts.Rows(0))
        Else
            _ClearAlert()
        End If

        AddHandler gvAlerts.SelectionChanged, _gvAlerts_SelectionChanged

    End Sub
    ''' <summary>
    ''' Items are appended with the label "Category - Item" and the row ID as value, without
    ''' clearing, so this runs once from the constructor.
    ''' </summary>
    Private Sub _FillAutoIssueDueDays()

        Dim cmd As New SqlCommand
        Dim conn As New SqlConnection(Database.ConnectionString)
        Try
            conn.Open()
            cmd.Connection = conn
            Dim sql As String
            Dim dr As SqlDataReader
            sql = "SELECT ID,Category,Item,DueDays FROM AutomationServer_DocIssues ORDER BY Category,Item"

            cmd.CommandText = sql
            dr = cmd.ExecuteReader()
            While dr.Read
                ddlAutoIssueDueDays.Items.Add(New ListItem(dr("Category") + " - " + dr("Item").ToString(), CType(dr("ID"), Integer)))
            End While
            dr.Close()
        Catch ex As Exception
            Me.HandleException("An Error Occurred while Loading Items", ex)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies a grid row into the edit fields by column name. The names must match the grid's
    ''' designer columns.
    ''' </summary>
    Private Sub _LoadAlert(row As DataGridViewRow)
        With row.Cells
            txtId.Text = .Item("colId").Value
            txtCategory.Text = .Item("colCategory").Value
            txtItem.Text = .Item("colItem").Value
            txtEmailDaysInAdvance.Text = .Item("colEmailDaysInAdvance").Value
            chkEmailSpecialists.Checked = .Item("colEmailSpecialist").Value
            chkEmailClient.Checked = .Item("colEmailClient").Value
            chkEmailDriver.Checked = .Item("colEmailDriver").Value
            chkAutoCreateIssue.Checked = .Item("colCreateIssue").Value
            txtCreateDaysInAdvance.Text = .Item("colIssueDaysInAdvance").Value
            ddlPriority.Text = .Item("colIssuePriority").Value
            chkAutoCloseIssue.Checked = .Item("colAutoCloseIssue").Value
            txtNotes.Text = .Item("colNotes").Value
            txtEmailSubject.Text = .Item("colEmailSubject").Value
            txtEmailBody.Text = .Item("colEmailBody").Value
        End With
    End Sub


    ''' <summary>
    ''' Builds the alert from the edit fields, with the ID shown in txtId (0 when the grid row had
    ''' no contract-specific row) and the contract chosen in ddlSelect. The alert is updated before
    ''' any settings are written.
    ''' </summary>
    Private Sub _Save()
        Dim id As Integer = Logic.Conversion.ToInteger(txtId.Text)
        Dim contractID As Integer = Logic.Conversion.ToInteger(ddlSelect.SelectedId)
        Dim alert As New AutomationServer_Alert(id)
        With alert
            .ContractID = contractID
            .category = txtCategory.Text
            .item = txtItem.Text
            .daysInAdvance = txtEmailDaysInAdvance.Text
            .emailContractSpecialist = chkEmailSpecialists.Checked
            .emailClient = chkEmailClient.Checked
            .emailDriver = chkEmailDriver.Checked
            .createIssue = chkAutoCreateIssue.Checked
            .createIssueDaysInAdvance = txtCreateDaysInAdvance.Text
            .autoCloseIssue = chkAutoCloseIssue.Checked
            .notes = txtNotes.Text
            .EmailSubject = txtEmailSubject.Text
            .EmailBody = txtEmailBody.Text
            .issuePriority = ddlPriority.Text
        End With

        alert.Update()

        ' Settings are written only when a poll or email control changed since the last fill or
        ' save. The flag is then cleared.
        If _settings_Changed Then
            With _settings
                .automationServerPoll = txtDelay.Text
                .automationServerEmailFrom = txtEmailFrom.Text
                .automationServerEmailServer = txtEmailServer.Text
                .automationServerEmailServerPort = txtEmailPort.Text
                .automationServerEmailUseSSLTLS = chkEmailSSL.Checked
                .automationServerEmailUser = txtEmailUser.Text
                .automationServerEmailPassword = txtEmailPassword.Text
                .automationServerEmailFooter = txtEmailFooter.Text
            End With

            _settings.Update()
            _settings_Changed = False
        End If
    End Sub

    ''' <summary>
    ''' "Default" with value 0 comes first and matches the ContractID 0 rows that _FillGridview
    ''' treats as defaults. Only active contracts follow, labelled "Name - ID" and ordered by
    ''' customer name.
    ''' </summary>
    Private Sub LoadClients()
        Dim cmd As New SqlCommand
        Dim conn As New SqlConnection(Database.ConnectionString)
        Try
            ddlSelect.Items.Add(New ListItem("Default", 0))

            conn.Open()
            cmd.Connection = conn
            Dim sql As String
            Dim dr As SqlDataReader
            sql = "SELECT  ServiceContract.ID, Customer.Name FROM ServiceContract left join Customer on CustomerID = customer.ID"
            sql &= " WHERE ServiceContract.Status='Active'"
            sql &= " order by Name,ServiceContract.ID"
            cmd.CommandText = sql
            dr = cmd.ExecuteReader()
            While dr.Read
                ddlSelect.Items.Add(New ListItem(dr("Name") + " - " + dr("ID").ToString(), CType(dr("ID"), Integer)))
            End While
            dr.Close()
        Catch ex As Exception
            Me.HandleException("An Error Occurred while Loading Contracts", ex)
        Finally
            conn.Close()
        End Try
    End Sub
    Private Sub ddlAutoIssueDueDays_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlAutoIssueDueDays.SelectedIndexChanged
        ' Only entries with an ID above 0 are looked up. The due days of the chosen document issue
        ' are shown in the text box.
        If ddlAutoIssueDueDays.SelectedItem.Value > 0 Then
            Dim cmd As New SqlCommand
            Dim dr As SqlDataReader
            Dim conn As New SqlConnection(Database.ConnectionString)
            Try
                Cursor.Current = Cursors.WaitCursor
                conn.Open()
                cmd.Connection = conn
                cmd.CommandText = "SELECT * FROM AutomationServer_DocIssues WHERE ID=@ID"
                cmd.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = ddlAutoIssueDueDays.SelectedItem.Value
                dr = cmd.ExecuteReader
                If dr.Read Then
                    txtAutoIssueDueDays.Text = dr("DueDays")
                End If
                dr.Close()
            Catch ex As Exception
                Me.HandleException("An Error Occurred while Loading Item", ex)
            Finally
                conn.Close()
                Cursor.Current = Cursors.Default
            End Try

        End If
    End Sub

    Private Sub btnSaveAutoIssueDueDays_Click(sender As Object, e As EventArgs) Handles btnSaveAutoIssueDueDays.Click
        ' Saves only when an entry with a positive ID is selected. The text box value goes through
        ' JR.GetValue before being written as DueDays.
        If ddlAutoIssueDueDays.SelectedItem IsNot Nothing AndAlso ddlAutoIssueDueDays.SelectedItem.Value > 0 Then
            Dim cmd As New SqlCommand
            Dim conn As New SqlConnection(Database.ConnectionString)
            Try
                Cursor.Current = Cursors.WaitCursor
                conn.Open()
                cmd.Connection = conn
                cmd.CommandText = "UPDATE AutomationServer_DocIssues SET DueDays=@DueDays WHERE ID=@ID"
                cmd.Parameters.Add(New SqlParameter("@ID", SqlDbType.BigInt)).Value = ddlAutoIssueDueDays.SelectedItem.Value
                cmd.Parameters.Add(New SqlParameter("@DueDays", SqlDbType.BigInt)).Value = JR.GetValue(txtAutoIssueDueDays.Text)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Me.HandleException("An Error Occurred while Saving Item", ex)
            Finally
                conn.Close()
                Cursor.Current = Cursors.Default
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Switching contract rebuilds the grid and reloads the first row, so unsaved alert edits are
    ''' discarded.
    ''' </summary>
    Private Sub ddlSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlSelect.SelectedIndexChanged
        _FillGridview()
    End Sub
End Class
