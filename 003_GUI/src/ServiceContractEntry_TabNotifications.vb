' A user control for viewing and saving the sixteen per-tab notification texts of a service
' contract. SetValues fills the text boxes from a contract and disables the whole control when
' that contract is new. GetUserEdits copies the boxes back into a notifications object. The save
' button builds such an object, writes it in one database transaction and then signals the save to
' the parent form.
Imports Logic

Public Class ServiceContractEntry_TabNotifications
    Private _contract As Logic.ServiceContract

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Does nothing, so no control on this tab changes with the permission function.
    ''' </summary>
    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        'NOOP
    End Sub

    ''' <summary>
    ''' Each of the sixteen boxes overwrites its matching property on the caller's object, and a
    ''' blank box gives an empty string.
    ''' </summary>
    Public Sub GetUserEdits(serviceContractNotifications As Logic.ServiceContractNotifications)
        With serviceContractNotifications
            .TabNotification_Accidents = txtAccidents.Text
            .TabNotification_Billing = txtBilling.Text
            .TabNotification_ClientContacts = txtClientContacts.Text
            .TabNotification_ClientInfo = txtClientInfo.Text
            .TabNotification_Drivers = txtDrivers.Text
            .TabNotification_DrugAlcohol = txtDrugAlcohol.Text
            .TabNotification_Issues = txtIssues.Text
            .TabNotification_Notes = txtNotes.Text
            .TabNotification_Notifications = txtNotifications.Text
            .TabNotification_RegistrationDocs = txtRegistrationDocs.Text
            .TabNotification_Reports = txtReports.Text
            .TabNotification_RoadsideInspections = txtRoadsideInspections.Text
            .TabNotification_SafetyScores = txtSafetyScores.Text
            .TabNotification_ServiceItems = txtServiceItems.Text
            .TabNotification_Training = txtTraining.Text
            .TabNotification_Vehicles = txtVehicles.Text
        End With
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)
        _contract = contract

        ' An id of -1 marks a contract not yet saved. For such a contract the whole tab is
        ' disabled, so the save button can't be pressed before the contract exists.
        Dim isNewContract = (_contract.id = -1)

        Enabled = Not isNewContract

        With _contract
            txtAccidents.Text = .TabNotification_Accidents
            txtBilling.Text = .TabNotification_Billing
            txtClientContacts.Text = .TabNotification_ClientContacts
            txtClientInfo.Text = .TabNotification_ClientInfo
            txtDrivers.Text = .TabNotification_Drivers
            txtDrugAlcohol.Text = .TabNotification_DrugAlcohol
            txtIssues.Text = .TabNotification_Issues
            txtNotes.Text = .TabNotification_Notes
            txtNotifications.Text = .TabNotification_Notifications
            txtRegistrationDocs.Text = .TabNotification_RegistrationDocs
            txtReports.Text = .TabNotification_Reports
            txtRoadsideInspections.Text = .TabNotification_RoadsideInspections
            txtSafetyScores.Text = .TabNotification_SafetyScores
            txtServiceItems.Text = .TabNotification_ServiceItems
            txtTraining.Text = .TabNotification_Training
            txtVehicles.Text = .TabNotification_Vehicles
        End With
    End Sub
    Public Sub Initialize(threadPool As Logic.ThreadPool)
        'NOOP
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim notications As New Logic.ServiceContractNotifications
        GetUserEdits(notications)

        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Using tx = cn.BeginTransaction
                ' The save uses the contract id held by ServiceContractEntry_OBDAVIO and the
                ' current user's name.
                notications._SaveTabNotifications(ServiceContractEntry_OBDAVIO._ContractId,
                                          Logic.User.current.username,
                                          cn,
                                          tx)
                ' If the save throws, the transaction is disposed without this commit and its
                ' changes are rolled back.
                tx.Commit()
            End Using
        End Using

        ' This is reached only after a successful commit, because any exception above skips it.
        Dim saveMon As New SaveMonitor(ParentForm, Nothing)
        saveMon.SignalSave(Me.btnSave)
    End Sub
End Class
