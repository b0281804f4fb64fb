''' <summary>
''' A contact with a prospect (call, visit, mail): its type, employee, status, start and end, place, travel time, a
''' short description (required) and the full one. Opened by the prospect's contacts tab and the Search Navigator;
''' onChange is called after each save.
''' </summary>
Public Class ProspectContactEntry
    Inherits EntryForm

    ''' <summary>
    ''' The record being edited, set by LoadById or LoadNew; one of them has to run before Save,
    ''' which writes every box back into this object and saves it.
    ''' </summary>
    Private _contact As Logic.ProspectContact
    ''' <summary>
    ''' Built over this form once the fields exist; _FillData resets it after each load and Save
    ''' signals it after each successful save.
    ''' </summary>
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' Optional; invoked only after the contact itself was saved, never after a failed save or an
    ''' empty short description.
    ''' </summary>
    Public Property onChange As OnChangeCallback

    Friend ddlType As ComboBox = AddField("Type", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlEmployee As ComboBox = AddField("Employee", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    ''' <summary>
    ''' Left editable, unlike the other lists, so a status other than Open or Completed can be
    ''' typed; Save stores whatever text the box holds.
    ''' </summary>
    Friend ddlStatus As ComboBox = AddField("Status", New ComboBox)
    Friend dtStart As DateTimePicker = AddField("Start", New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt"})
    Friend dtEnd As DateTimePicker = AddField("End", New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt"})
    Friend txtLocation As TextBox = AddField("Location", New TextBox)
    ''' <summary>
    ''' Quarter-hour steps from 0 to 99 hours with two decimals; _FillData clamps the stored value
    ''' into this range, because a NumericUpDown refuses a Value outside Minimum and Maximum.
    ''' </summary>
    Friend numTravelTime As NumericUpDown = AddField("Travel Time (hours)", New NumericUpDown With {.DecimalPlaces = 2, .Increment = 0.25D, .Maximum = 99})
    Friend txtShortDescription As TextBox = AddField("Short Description", New TextBox)
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 80)

    Sub New()
        Me.Text = "Prospect Contact"
        ddlStatus.Items.AddRange({"Open", "Completed"})
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(contactId As Integer)
        _contact = New Logic.ProspectContact(contactId)
        _FillData()
    End Sub

    ''' <summary>
    ''' A new contact defaults to the current user, status Open, and a start and end of now; its
    ''' type id keeps its default, which FillList then selects by.
    ''' </summary>
    Public Sub LoadNew(prospectId As Integer)
        _contact = New Logic.ProspectContact With {.prospectID = prospectId, .employeeID = Logic.User.current.id, .status = "Open",
                                                   .startTime = Date.Now, .endTime = Date.Now}
        _FillData()
    End Sub

    Private Sub _FillData()
        FillList(ddlType, Logic.CustomerContactType.List(), _contact.contactTypeID)
        FillList(ddlEmployee, Logic.Employee.ListActive(), _contact.employeeID)
        ddlStatus.Text = _contact.status
        ' A record with no start leaves the picker on the value it already had, so a blank date is
        ' never pushed into it.
        If _contact.startTime <> Logic.DateExtensions.NullDate Then dtStart.Value = _contact.startTime
        If _contact.endTime <> Logic.DateExtensions.NullDate Then dtEnd.Value = _contact.endTime
        txtLocation.Text = _contact.location
        ' Clamps before converting, so a stored -1 shows as 0, 120 shows as 99 and 1.5 stays 1.5.
        numTravelTime.Value = CDec(Math.Min(Math.Max(_contact.travelTime, 0), 99))
        txtShortDescription.Text = _contact.shortDescription
        txtDescription.Text = _contact.description
        ' Runs last, after every box has been filled from the record.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits and tells the opener; False (nothing saved) while the short description is empty.</summary>
    Public Function Save() As Boolean
        ' Require decides before anything is copied, so an empty or all-blank short description
        ' leaves _contact untouched.
        If Not Require(txtShortDescription, txtShortDescription.Text.Trim.Length > 0) Then Return False
        Try
            _contact.contactTypeID = ddlType.SelectedId
            _contact.employeeID = ddlEmployee.SelectedId
            _contact.status = ddlStatus.Text
            _contact.startTime = dtStart.Value
            _contact.endTime = dtEnd.Value
            _contact.location = txtLocation.Text
            _contact.travelTime = CDbl(numTravelTime.Value)
            _contact.shortDescription = txtShortDescription.Text.Trim
            _contact.description = txtDescription.Text
            ' The user name is passed along with the save; the monitor and the opener are told
            ' only after this call returns without an exception.
            _contact.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            If onChange IsNot Nothing Then onChange.Invoke()
            Return True
        Catch ex As Exception
            ' Any failure while copying or saving lands here, so the caller gets False and
            ' onChange is not called.
            Me.HandleException("Error saving prospect contact.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The result is ignored here; the window stays open after a save either way.
        Save()
    End Sub
End Class
