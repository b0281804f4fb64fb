''' <summary>
''' The contract window: the contract's tabs, the client info first. Opened by the MDI (new contract), the Search
''' Navigator, the calendar and the billing navigators. The tabs and their documents controls read the open contract's
''' id from _ContractId. The tabs live in the program and in its C# half, both built above this window, so each is made
''' by its class name when present and called late-bound with the calls every tab has (Initialize, UpdatePerPermissions,
''' SetValues); the client info tab also with GetUserEdits/SaveExtra on Save and onValidation.
''' </summary>
Public Class ServiceContractEntry_OBDAVIO
    Inherits EntryForm

    Public Shared _ContractId As Long

    Private _contract As Logic.ServiceContract
    Private _customer As Logic.Customer
    Private _monitor As SaveMonitor
    Private _threadPool As Logic.ThreadPool
    Private _tabs As New List(Of Object)
    Private _clientValid As Boolean

    Public tabClientInfo_Contents As Object
    Public tabDrivers_Contents As Object
    Public tabClientContacts_Contents As Object
    Public tabWebApps_Contents As Object

    Friend tabs As New TabControl With {.Location = New Point(0, 0), .Size = New Size(1200, 660), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend tabClientInfo As TabPage

    Sub New()
        Me.Text = "Service Contract"
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.ClientSize = New Size(1200, 700)
        Me.Controls.Add(tabs)
        btnSave.Location = New Point(1020, 668)
        btnClose.Location = New Point(1108, 668)
        btnSave.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(btnSave)
        Me.Controls.Add(btnClose)
        ' the tabs' background loads hand their results to the window with Invoke, which needs its handle
        Me.CreateHandle()

        _threadPool = New Logic.ThreadPool(Me)
        For Each hosted In {
            ({"Client Info", "ServiceContractEntry_ClientInfo_OBDAVIO"}), ({"Billing", "ServiceContractEntry_Billing_OBDAVIO"}),
            ({"Client Staff", "ServiceContractEntry_ClientStaff"}), ({"Client Contacts", "ServiceContractEntry_ClientContacts"}),
            ({"Drivers", "ServiceContractEntry_Drivers"}),
            ({"Service Items", "ServiceContractEntry_ServiceItems_OBDAVIO"}), ({"Qualified Drivers", "ServiceContractEntry_QualifiedDrivers"}),
            ({"Vendors", "ServiceContractEntry_Vendors_OBDAVIO"}),
            ({"Notifications", "ServiceContractEntry_Notifications"}), ({"Tab Notifications", "ServiceContractEntry_TabNotifications"}),
            ({"Maintenance Schedules", "ServiceContractEntry_MaintenanceSchedules"}), ({"Maintenance Records", "ServiceContractEntry_VehicleMaintenanceRecords"}),
            ({"Web Apps", "ServiceContractEntry_WebApp"})}
            Dim contents = _NewTab(hosted(1))
            If contents Is Nothing Then Continue For
            Dim page = _AddPage(hosted(0))
            page.Controls.Add(contents)
            contents.Dock = DockStyle.Fill
            _tabs.Add(contents)
            If hosted(1) = "ServiceContractEntry_ClientInfo_OBDAVIO" Then
                tabClientInfo = page
                tabClientInfo_Contents = contents
                tabClientInfo_Contents.onValidation = New OnValidationDelegate(AddressOf _ClientInfoValidated)
            End If
            If hosted(1) = "ServiceContractEntry_WebApp" Then tabWebApps_Contents = contents
            If hosted(1) = "ServiceContractEntry_ClientContacts" Then tabClientContacts_Contents = contents
            If hosted(1) = "ServiceContractEntry_Drivers" Then tabDrivers_Contents = contents
            _Call(contents, "Initialize", _threadPool)
            If Logic.User.current IsNot Nothing Then _Call(contents, "UpdatePerPermissions", Logic.User.current.GeneratePermissionFunc)
        Next

        _monitor = New SaveMonitor(Me, tabs)
    End Sub

    ''' <summary>The client info tab tells whether a client is chosen; the tabs are marked while none is.</summary>
    Private Sub _ClientInfoValidated(isValid As Boolean)
        _clientValid = isValid
        validator.SetError(tabs, If(isValid, Nothing, "required"))
    End Sub

    Private Function _AddPage(title As String) As TabPage
        Dim page As New TabPage(title) With {.AutoScroll = True}
        tabs.TabPages.Add(page)
        Return page
    End Function

    ''' <summary>A new tab of the given class from whichever part of the program has it as a control; Nothing while none does.</summary>
    Private Shared Function _NewTab(name As String) As Control
        For Each part In {"GUI.CSharp", "GUI", "GUI.Controls"}
            Dim t As Type = Nothing
            Try
                t = Type.GetType("GUI." & name & ", " & part)
            Catch ex As IO.FileNotFoundException
            End Try
            If t IsNot Nothing AndAlso GetType(Control).IsAssignableFrom(t) Then Return CType(Activator.CreateInstance(t), Control)
        Next
        Return Nothing
    End Function

    Private Shared Sub _Call(tab As Object, name As String, arg As Object)
        If tab.GetType().GetMethod(name) IsNot Nothing Then CallByName(tab, name, CallType.Method, arg)
    End Sub

    Public Sub LoadById(contractId As Integer, Optional tabName As String = "", Optional refresh As Boolean = True)
        _contract = New Logic.ServiceContract(contractId)
        _FillData()
        For Each page As TabPage In tabs.TabPages
            If tabName <> "" AndAlso page.Text = tabName Then tabs.SelectedTab = page
        Next
    End Sub

    Public Sub LoadNew()
        _contract = New Logic.ServiceContract With {.contractDate = Date.Today}
        _FillData()
        tabs.SelectedTab = tabClientInfo
    End Sub

    Private Sub _FillData()
        _ContractId = _contract.id
        _customer = _contract.customer
        Me.Text = If(_contract.id = 0, "Service Contract - New", "Service Contract - " & _customer.name & " - " & _contract.id)
        For Each contents In _tabs
            If _contract.id > 0 OrElse contents Is tabClientInfo_Contents Then _Call(contents, "SetValues", _contract)
        Next
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the contract with its client info; False (nothing saved) while no client is chosen.</summary>
    Public Function Save() As Boolean
        If Not _clientValid Then
            tabs.SelectedTab = tabClientInfo
            Return False
        End If
        Try
            tabClientInfo_Contents.GetUserEdits()
            ' the other tabs' edits, gathered as each tab gives them, are saved after the contract's row so that they win
            Dim edits As Object() = {New Logic.ServiceContractNotifications, New Logic.ServiceContractDriverApplication,
                                     New Logic.ServiceContractSpecialistIds, New Logic.ServiceContractDriverQualifiedDrivers}
            For Each contents In _tabs
                For Each item In edits
                    If contents.GetType().GetMethod("GetUserEdits", {item.GetType()}) IsNot Nothing Then _Call(contents, "GetUserEdits", item)
                Next
            Next
            _contract.Save(Logic.User.current.username)
            tabClientInfo_Contents.SaveExtra()
            Using connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                connection.Open()
                Using transaction = connection.BeginTransaction()
                    Dim by = Logic.User.current.username
                    edits(0)._SaveEmailNotificationsNew(_contract.id, by, connection, transaction)
                    edits(0)._SaveTabNotifications(_contract.id, by, connection, transaction)
                    edits(1)._Save(_contract.id, by, connection, transaction)
                    edits(2)._Save(_contract.id, by, connection, transaction)
                    edits(3)._SaveDriverQualfiedDrivers(_contract.id, by, connection, transaction)
                    transaction.Commit()
                End Using
            End Using
            _monitor.SignalSave(btnSave)
            LoadById(_contract.id)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving service contract.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
