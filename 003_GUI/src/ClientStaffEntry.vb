''' <summary>
''' A contact person of a client contract: name (required), title, category, phones, email, address and notes. Opened
''' by the contract's client staff tab and the Search Navigator; onChange is called after each save.
''' </summary>
Public Class ClientStaffEntry
    Inherits EntryForm

    ''' <summary>
    ''' Declared as Object, so its members are resolved at run time; any type NewStaff returns must
    ''' expose every member that _FillData and Save use.
    ''' </summary>
    Private _staff As Object 'Logic.ClientStaff here, Logic.ProspectStaff in ProspectClientStaffEntry
    ''' <summary>
    ''' Created with the form in Sub New and reset after each load; Save signals it through btnSave.
    ''' </summary>
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' Invoked only after a successful save, so the opener can refresh; a refused or failed save
    ''' does not call it.
    ''' </summary>
    Public Property onChange As OnChangeCallback

    Friend txtName As TextBox = AddField("Name", New TextBox)
    Friend txtTitle As TextBox = AddField("Title", New TextBox)
    Friend ddlCategory As ComboBox = AddField("Category", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtPhone1 As TextBox = AddField("Phone 1", New TextBox)
    ''' <summary>
    ''' The phone type lists are editable, so a stored type outside Office, Cell, Fax and Home is
    ''' still shown and saved as text.
    ''' </summary>
    Friend ddlPhoneType1 As ComboBox = AddField("Phone 1 Type", New ComboBox)
    Friend txtPhone2 As TextBox = AddField("Phone 2", New TextBox)
    Friend ddlPhoneType2 As ComboBox = AddField("Phone 2 Type", New ComboBox)
    Friend txtPhone3 As TextBox = AddField("Phone 3", New TextBox)
    Friend ddlPhoneType3 As ComboBox = AddField("Phone 3 Type", New ComboBox)
    Friend txtEmail As TextBox = AddField("Email", New TextBox)
    Friend txtAddress As TextBox = AddField("Address", New TextBox)
    Friend txtCity As TextBox = AddField("City", New TextBox)
    ''' <summary>
    ''' Holds at most two characters.
    ''' </summary>
    Friend txtState As TextBox = AddField("State", New TextBox With {.MaxLength = 2})
    Friend txtZip As TextBox = AddField("Zip", New TextBox)
    Friend txtNotes As TextBox = AddField("Notes", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 60)

    Sub New()
        Me.Text = "Client Staff Entry"
        For Each ddl In {ddlPhoneType1, ddlPhoneType2, ddlPhoneType3}
            ddl.Items.AddRange({"Office", "Cell", "Fax", "Home"})
        Next
        ' Comes after the type lists are filled; every AddField call has already run as a field
        ' initialiser before this constructor body.
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    ''' <summary>
    ''' Loads an existing staff record through NewStaff and shows it.
    ''' </summary>
    Public Sub LoadById(staffId As Integer)
        _staff = NewStaff(staffId)
        _FillData()
    End Sub

    ''' <summary>
    ''' A new record gets its owner before the fields are filled; with the base SetOwner, the owner
    ''' is the contract.
    ''' </summary>
    Public Sub LoadNew(ownerId As Integer)
        _staff = NewStaff(0)
        SetOwner(_staff, ownerId)
        _FillData()
    End Sub

    ''' <summary>
    ''' Overridable pair: a derived form returns another staff type here and sets its own owner
    ''' field in SetOwner. An id of 0 means a new, empty record.
    ''' </summary>
    Protected Overridable Function NewStaff(id As Integer) As Object
        Return If(id = 0, New Logic.ClientStaff, New Logic.ClientStaff(id))
    End Function

    Protected Overridable Sub SetOwner(staff As Object, ownerId As Integer)
        staff.contractID = ownerId
    End Sub

    Private Sub _FillData()
        txtName.Text = _staff.name
        txtTitle.Text = _staff.title
        FillList(ddlCategory, Logic.ClientStaff.ListCategories(), _staff.categoryID)
        txtPhone1.Text = _staff.phone1
        ddlPhoneType1.Text = _staff.phoneType1
        txtPhone2.Text = _staff.phone2
        ddlPhoneType2.Text = _staff.phoneType2
        txtPhone3.Text = _staff.phone3
        ddlPhoneType3.Text = _staff.phoneType3
        txtEmail.Text = _staff.email
        txtAddress.Text = _staff.address
        txtCity.Text = _staff.city
        txtState.Text = _staff.state
        txtZip.Text = _staff.zip
        txtNotes.Text = _staff.notes
        ' Both run after the fields are filled, so the errors and the monitor start from the
        ' loaded record.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits and tells the opener; False (nothing saved) while the name is empty.</summary>
    Public Function Save() As Boolean
        ' Whitespace-only names are refused before any field is written, so a refused save leaves
        ' the record unchanged.
        If Not Require(txtName, txtName.Text.Trim.Length > 0) Then Return False
        Try
            _staff.name = txtName.Text.Trim
            _staff.title = txtTitle.Text
            _staff.categoryID = ddlCategory.SelectedId
            _staff.phone1 = txtPhone1.Text
            _staff.phoneType1 = ddlPhoneType1.Text
            _staff.phone2 = txtPhone2.Text
            _staff.phoneType2 = ddlPhoneType2.Text
            _staff.phone3 = txtPhone3.Text
            _staff.phoneType3 = ddlPhoneType3.Text
            _staff.email = txtEmail.Text
            _staff.address = txtAddress.Text
            _staff.city = txtCity.Text
            _staff.state = txtState.Text
            _staff.zip = txtZip.Text
            _staff.notes = txtNotes.Text
            ' The record is saved under the current user's username.
            _staff.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            If onChange IsNot Nothing Then onChange.Invoke()
            Return True
        Catch ex As Exception
            ' On failure the error is shown and onChange is skipped.
            Me.HandleException("Error saving client staff.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
