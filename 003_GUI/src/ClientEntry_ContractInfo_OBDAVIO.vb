''' <summary>
''' ClientEntry_OBDAVIO's first page: the client's name (required), address, phones, e-mail, web site, DOT number, client
''' type, notes and flags (Customer), and the client's contracts (read only). onValidation tells the form whether it may save.
''' </summary>
Public Class ClientEntry_ContractInfo_OBDAVIO
    Inherits UserControl

    ''' <summary>
    ''' _Validate calls this with True when the validator has no errors, on each name edit and at
    ''' the end of SetValues.
    ''' </summary>
    Public Property onValidation As OnValidationDelegate

    ''' <summary>
    ''' The client from SetValues; GetUserEdits writes the controls back into this same object, so
    ''' SetValues must come first.
    ''' </summary>
    Private _client As Logic.Customer
    ''' <summary>
    ''' _top and _left are the next free position for _AddField; both sit above the control fields
    ''' because initialisers run in declaration order.
    ''' </summary>
    Private _top As Integer = 12
    Private _left As Integer = 12
    Friend validator As New Validator

    Friend txtName As TextBox = _AddField("Client Name", New TextBox)
    Friend txtAddress1 As TextBox = _AddField("Address", New TextBox)
    Friend txtAddress2 As TextBox = _AddField("Address 2", New TextBox)
    Friend txtCity As TextBox = _AddField("City", New TextBox)
    Friend ddlState As ComboBox = _AddField("State", New ComboBox)
    Friend txtZip As TextBox = _AddField("Zip", New TextBox)
    Friend txtPhone1 As TextBox = _AddField("Phone", New TextBox)
    Friend txtPhone2 As TextBox = _AddField("Phone 2", New TextBox)
    Friend txtFax As TextBox = _AddField("Fax", New TextBox)
    Friend txtEmail As TextBox = _AddField("E-mail", New TextBox)
    Friend txtWebsite As TextBox = _AddField("Web Site", New TextBox)
    Friend txtDOTNumber As TextBox = _AddField("DOT Number", New TextBox)
    ''' <summary>
    ''' Runs as a field initialiser between the two groups of fields. It resets _top to 12 and _left
    ''' to 480, so Client Type and every field after it form a second column that starts back at the
    ''' top.
    ''' </summary>
    Private _secondColumn As Integer = _StartColumn(480)
    Friend ddlClientType As ComboBox = _AddField("Client Type", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend chkInActive As CheckBox = _AddField("Inactive", New CheckBox)
    Friend chkHasmat As CheckBox = _AddField("Hazmat", New CheckBox)
    Friend chkPassengerCarrier As CheckBox = _AddField("Passenger Carrier", New CheckBox)
    Friend chkTanker As CheckBox = _AddField("Tanker", New CheckBox)
    Friend txtNotes As TextBox = _AddField("Notes", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 100)
    ''' <summary>
    ''' Filled from the database in SetValues and never written back by GetUserEdits.
    ''' </summary>
    Friend lstContracts As ListBox = _AddField("Contracts", New ListBox, 100)

    ''' <summary>
    ''' The state list is editable (not DropDownList), so a stored state missing from it still shows
    ''' as text.
    ''' </summary>
    Sub New()
        ddlState.Items.AddRange(Logic.State.List().ToArray())
        AddHandler txtName.TextChanged, AddressOf _Validate
    End Sub

    ''' <summary>
    ''' The label goes at _left and the control 125 to its right, so in the second column the label
    ''' sits at x 480 and the control at x 605. Each row moves _top down by the control's height
    ''' plus 6.
    ''' </summary>
    Private Function _AddField(Of T As Control)(label As String, ctl As T, Optional height As Integer = 0) As T
        Me.Controls.Add(New Label With {.Text = label, .Location = New Point(_left, _top + 3), .Size = New Size(120, 20)})
        ctl.Location = New Point(_left + 125, _top)
        If TypeOf ctl IsNot CheckBox Then ctl.Width = 300
        If height > 0 Then ctl.Height = height
        Me.Controls.Add(ctl)
        _top += ctl.Height + 6
        Return ctl
    End Function

    ''' <summary>Puts the fields after this call in a column starting at x = left.</summary>
    Private Function _StartColumn(left As Integer) As Integer
        _left = left
        _top = 12
        Return left
    End Function

    ''' <summary>
    ''' Rebuilds the client type list with a blank entry of id 0 first. SetValues selects the
    ''' client's type from this list, so this must have run before it.
    ''' </summary>
    Public Sub Initialize(threadPool As Logic.ThreadPool)
        ddlClientType.Items.Clear()
        ddlClientType.Items.Add(New ListItem("", 0))
        For Each type In Logic.CustomerClientType.List()
            ddlClientType.Items.Add(New ListItem(type.Value, type.Key))
        Next
    End Sub

    Public Sub SetValues(client As Logic.Customer)
        _client = client
        txtName.Text = client.name
        txtAddress1.Text = client.address1
        txtAddress2.Text = client.address2
        txtCity.Text = client.city
        ' Setting Text rather than an index keeps any state value, whether listed or not.
        ddlState.Text = client.state
        txtZip.Text = client.zip
        txtPhone1.Text = client.phone1
        txtPhone2.Text = client.phone2
        txtFax.Text = client.fax
        txtEmail.Text = client.email
        txtWebsite.Text = client.website
        txtDOTNumber.Text = client.DOTNumber
        ddlClientType.SelectId(client.clientTypeID)
        chkInActive.Checked = client.inActive
        chkHasmat.Checked = client.hasmat
        chkPassengerCarrier.Checked = client.passengerCarrier
        chkTanker.Checked = client.tanker
        txtNotes.Text = client.notes
        ' Cleared first so that loading another client does not add to the previous client's
        ' contracts.
        lstContracts.Items.Clear()
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            ' One line per contract of this client, in id order; contract 42 shows as 42 -
            ' followed by its status.
            Dim command As New SqlCommand("SELECT ID, Status FROM ServiceContract WHERE CustomerID=@id ORDER BY ID", connection)
            command.Parameters.AddWithValue("id", client.id)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    lstContracts.Items.Add(reader("ID") & " - " & Logic.Conversion.ToString(reader("Status")))
                End While
            End Using
        End Using
        ' Reports validity for the loaded name, so the form knows at once whether it may save.
        _Validate(Nothing, Nothing)
    End Sub

    Public Sub GetUserEdits()
        ' Only the name is trimmed, matching the check in _Validate; the other texts are stored as
        ' typed.
        _client.name = txtName.Text.Trim
        _client.address1 = txtAddress1.Text
        _client.address2 = txtAddress2.Text
        _client.city = txtCity.Text
        _client.state = ddlState.Text
        _client.zip = txtZip.Text
        _client.phone1 = txtPhone1.Text
        _client.phone2 = txtPhone2.Text
        _client.fax = txtFax.Text
        _client.email = txtEmail.Text
        _client.website = txtWebsite.Text
        _client.DOTNumber = txtDOTNumber.Text
        _client.clientTypeID = ddlClientType.SelectedId
        _client.inActive = chkInActive.Checked
        _client.hasmat = chkHasmat.Checked
        _client.passengerCarrier = chkPassengerCarrier.Checked
        _client.tanker = chkTanker.Checked
        _client.notes = txtNotes.Text
    End Sub

    Private Sub _Validate(sender As Object, e As EventArgs)
        ' Whitespace-only counts as empty; the error is removed (set to Nothing) once the name has
        ' text.
        validator.SetError(txtName, If(txtName.Text.Trim.Length = 0, "required", Nothing))
        If onValidation IsNot Nothing Then onValidation.Invoke(Not validator.HasErrors())
    End Sub
End Class
