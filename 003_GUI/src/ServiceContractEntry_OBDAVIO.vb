''' <summary>
''' The contract window: the client and contract on its first page, the contract's tabs on the others. Opened by the
''' MDI (new contract), the Search Navigator, the calendar and the billing navigators. The tabs and their documents
''' controls read the open contract's id from _ContractId. The tabs live in the program and in its C# half, both
''' built above this window, so each is made by its class name when present and called late-bound with the calls
''' every tab has (Initialize, UpdatePerPermissions, SetValues).
''' </summary>
Public Class ServiceContractEntry_OBDAVIO
    Inherits EntryForm

    Public Shared _ContractId As Long

    Private _contract As Logic.ServiceContract
    Private _customer As Logic.Customer
    Private _monitor As SaveMonitor
    Private _threadPool As Logic.ThreadPool
    Private _tabs As New List(Of Object)

    Public tabDrivers_Contents As Object
    Public tabClientContacts_Contents As Object
    Public tabWebApps_Contents As Object

    Friend tabs As New TabControl With {.Location = New Point(0, 0), .Size = New Size(760, 520), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend tabClientInfo As TabPage = _AddPage("Client Info")
    Friend txtClientName As TextBox = AddField("Client Name", New TextBox)
    Friend txtDOTNumber As TextBox = AddField("DOT Number", New TextBox)
    Friend ddlStatus As ComboBox = AddField("Status", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend dtContractDate As DateTimePicker = AddField("Contract Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend dtContractEndDate As DateTimePicker = AddField("Contract End Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend ddlContractManager As ComboBox = AddField("Contract Manager", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtBillTo As TextBox = AddField("Bill To", New TextBox)
    Friend txtAddress1 As TextBox = AddField("Address", New TextBox)
    Friend txtAddress2 As TextBox = AddField("", New TextBox)
    Friend txtCity As TextBox = AddField("City", New TextBox)
    Friend txtState As TextBox = AddField("State", New TextBox With {.MaxLength = 2})
    Friend txtZip As TextBox = AddField("Zip", New TextBox)
    Friend txtPhone As TextBox = AddField("Phone", New TextBox)
    Friend txtEmail As TextBox = AddField("Email", New TextBox)
    Friend txtContact As TextBox = AddField("Contact", New TextBox)

    Sub New()
        Me.Text = "Service Contract"
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.ClientSize = New Size(760, 560)
        ddlStatus.Items.AddRange({"Active", "Inactive"})
        Me.Controls.Add(tabs)
        btnSave.Location = New Point(580, 528)
        btnClose.Location = New Point(668, 528)
        btnSave.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(btnSave)
        Me.Controls.Add(btnClose)

        _threadPool = New Logic.ThreadPool(Me)
        For Each hosted In {
            ({"Client Staff", "ServiceContractEntry_ClientStaff"}),
            ({"Service Items", "ServiceContractEntry_ServiceItems_OBDAVIO"}), ({"Qualified Drivers", "ServiceContractEntry_QualifiedDrivers"}),
            ({"Notifications", "ServiceContractEntry_Notifications"}), ({"Tab Notifications", "ServiceContractEntry_TabNotifications"}),
            ({"Maintenance Schedules", "ServiceContractEntry_MaintenanceSchedules"}), ({"Maintenance Records", "ServiceContractEntry_VehicleMaintenanceRecords"}),
            ({"Web Apps", "ServiceContractEntry_WebApp"})}
            Dim contents = _NewTab(hosted(1))
            If contents Is Nothing Then Continue For
            _AddPage(hosted(0)).Controls.Add(contents)
            contents.Dock = DockStyle.Fill
            _tabs.Add(contents)
            If hosted(1) = "ServiceContractEntry_WebApp" Then tabWebApps_Contents = contents
            _Call(contents, "Initialize", _threadPool)
            If Logic.User.current IsNot Nothing Then _Call(contents, "UpdatePerPermissions", Logic.User.current.GeneratePermissionFunc)
        Next

        _monitor = New SaveMonitor(Me, tabClientInfo)
    End Sub

    Private Function _AddPage(title As String) As TabPage
        Dim page As New TabPage(title) With {.AutoScroll = True}
        tabs.TabPages.Add(page)
        FieldsOn(page)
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
        txtClientName.Text = _customer.name
        txtDOTNumber.Text = _customer.DOTNumber
        ddlStatus.SelectedItem = If(_contract.isActive, "Active", "Inactive")
        SetDate(dtContractDate, _contract.contractDate)
        SetDate(dtContractEndDate, _contract.contractEndDate)
        FillList(ddlContractManager, Logic.Employee.ListContractManagers(), _contract.contractManagerID)
        txtBillTo.Text = _contract.billTo
        txtAddress1.Text = _contract.address1
        txtAddress2.Text = _contract.address2
        txtCity.Text = _contract.city
        txtState.Text = _contract.state
        txtZip.Text = _contract.zip
        txtPhone.Text = _contract.phone1
        txtEmail.Text = _contract.email
        txtContact.Text = _contract.contact
        If _contract.id > 0 Then
            For Each contents In _tabs
                _Call(contents, "SetValues", _contract)
            Next
        End If
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the client and the contract; False (nothing saved) while the client name is empty.</summary>
    Public Function Save() As Boolean
        If Not Require(txtClientName, txtClientName.Text.Trim.Length > 0) Then
            tabs.SelectedTab = tabClientInfo
            Return False
        End If
        Try
            _customer.name = txtClientName.Text.Trim
            _customer.DOTNumber = txtDOTNumber.Text
            If _customer.id = 0 Then
                _customer.address1 = txtAddress1.Text
                _customer.city = txtCity.Text
                _customer.state = txtState.Text
                _customer.zip = txtZip.Text
                _customer.phone1 = txtPhone.Text
                _customer.email = txtEmail.Text
            End If
            _customer.Save(Logic.User.current.username)
            _contract.customerID = _customer.id
            _contract.status = CStr(ddlStatus.SelectedItem)
            _contract.contractDate = GetDate(dtContractDate)
            _contract.contractEndDate = GetDate(dtContractEndDate)
            _contract.contractManagerID = ddlContractManager.SelectedId
            _contract.billTo = txtBillTo.Text
            _contract.address1 = txtAddress1.Text
            _contract.address2 = txtAddress2.Text
            _contract.city = txtCity.Text
            _contract.state = txtState.Text
            _contract.zip = txtZip.Text
            _contract.phone1 = txtPhone.Text
            _contract.email = txtEmail.Text
            _contract.contact = txtContact.Text
            _contract.Save(Logic.User.current.username)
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
