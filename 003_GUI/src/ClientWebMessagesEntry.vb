' Windows form for editing the single client web message stored on the Company table, alongside
' two notification lists, one for all contracts and one for a chosen contract. The constructor
' first checks permission and closes the form if it is denied, then fills the contract dropdown.
' Loading reads the message and its last-edit stamp, then refreshes both notification lists.
' Saving writes the message, reloads it and signals the save monitor. Picking a contract points
' the contract notification list at that id and refreshes it.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Logic

Public Class ClientWebMessagesEntry

    Private _monitor As SaveMonitor
    ''' <summary>
    ''' When the "Client Web Messages Entry/Edit" right is denied, the form closes; if no window
    ''' handle exists yet, as when called from the constructor, the close is attached to Shown so it
    ''' runs once the form is displayed.
    ''' </summary>
    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        If Not permFunc.Invoke("Client Web Messages Entry/Edit") Then
            If IsHandleCreated Then
                Close()
            Else
                AddHandler Shown, Sub(s, e) Close()
            End If
        End If

    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        _monitor = New SaveMonitor(Me, Nothing)

        ' Add any initialization after the InitializeComponent() call.
        Dim designModeEnabled = DesignMode Or LicenseManager.UsageMode = LicenseUsageMode.Designtime
        If (designModeEnabled) Then Return
        Me.UpdatePerPermissions(User.current.GeneratePermissionFunc())
        Me._RefreshContracts()

    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            _LoadForm()
            notificationsAll.RefreshData()
            notificationsContract.RefreshData()

        Catch ex As Exception

            Me.HandleException("Error loading client web messages.", ex)

        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Try

            Using conn As New SqlClient.SqlConnection(Database.ConnectionString)

                conn.Open()

                ' With no WHERE clause, every Company row gets the message, the editing username
                ' and the server's current time.
                Dim upsertCmd As New SqlClient.SqlCommand("UPDATE Company SET WebClientMessage=@message, 
                    WebClientMessageEditBy=@username, WebClientMessageEditDate=GETDATE()", conn)
                upsertCmd.Parameters.AddWithValue("message", txtMessage.Text)
                upsertCmd.Parameters.AddWithValue("username", User.current.username)
                upsertCmd.ExecuteNonQuery()

            End Using

        Catch ex As Exception

            Me.HandleException("Error saving client web message.", ex)
            ' Returning here skips the reload and save signal, so the typed text stays on screen
            ' after a failed save.
            Return

        End Try

        _ReloadForm()
        _monitor.SignalSave(btnSave)

    End Sub

    Private Sub ddlContracts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlContracts.SelectedIndexChanged

        Try

            Me.notificationsContract.ContractId = ddlContracts.SelectedId
            Me.notificationsContract.RefreshData()

        Catch ex As Exception

            Me.HandleException("Unable to refresh messages.", ex)

        End Try

    End Sub

    ''' <summary>
    ''' Reload errors are reported separately, because the save has already committed by the time
    ''' this runs.
    ''' </summary>
    Private Sub _ReloadForm()

        Try

            _LoadForm()

        Catch ex As Exception

            Me.HandleException("Error reloading client web message.", ex)

        End Try

    End Sub

    Private Sub _LoadForm()

        Using conn As New SqlClient.SqlConnection(Database.ConnectionString)

            conn.Open()

            Dim cmd As New SqlClient.SqlCommand("SELECT WebClientMessage, WebClientMessageEditBy, WebClientMessageEditDate FROM Company", conn)
            Dim rdr As SqlDataReader = cmd.ExecuteReader()

            ' Only the first Company row returned is shown.
            rdr.Read()

            txtMessage.Text = CStr(rdr("WebClientMessage"))
            txtEdited.Text = rdr("WebClientMessageEditBy") & " - " & rdr("WebClientMessageEditDate")

        End Using

    End Sub

    Private Sub _RefreshContracts()

        ' The current selection is remembered so it can be restored after the list is rebuilt; a
        ' value of 0 or less means there is nothing to restore.
        Dim curr = Me.ddlContracts.SelectedId()
        Me.ddlContracts.Items.Clear()

        Using conn As New SqlConnection(Database.ConnectionString)

            conn.Open()

            ' Each active contract linked to at least one web client account is listed once, with
            ' GROUP BY collapsing accounts that share a contract; labels read as the customer
            ' name, " - ", then the contract id.
            Dim cmd As New SqlCommand("SELECT sc.id AS contractId, cust.name + ' - ' + CONVERT(VARCHAR(MAX), sc.id) AS contractName
                FROM web_ClientAccount acct
                LEFT JOIN web_ClientContractsMap map ON map.clientId = acct.id
                LEFT JOIN ServiceContract sc ON sc.id=map.contractId
                LEFT JOIN Customer cust ON cust.id=sc.CustomerID
                WHERE NOT map.id IS NULL AND NOT sc.id is null and sc.Status='Active'
                GROUP BY sc.id, cust.name
                ORDER BY cust.name, sc.id", conn)
            Dim reader As SqlDataReader = cmd.ExecuteReader()

            While reader.Read()
                ddlContracts.AddItem(CInt(reader(0)), Convert.ToString(reader(1)))
            End While
        End Using

        If curr > 0 Then
            ddlContracts.SelectId(curr, True)
        End If

    End Sub

End Class
