''' <summary>
''' ClientContactEntry's contact page: the contact's employee, type, status, start and end, location, travel time, short
''' description (required) and description; whether the contract is billed hourly (its bill period); and a compliance
''' check to schedule on another day. The form reads the controls and saves; hasChanged tells it of unsaved edits.
''' </summary>
Public Class ClientContactEntry_ContactInfo
    Inherits UserControl

    ''' <summary>
    ''' Becomes True through _Edited on any edit, and is reset to False only as the last step of
    ''' SetValues.
    ''' </summary>
    Public Property hasChanged As Boolean = False
    ''' <summary>
    ''' _Validate calls this with True when the validator holds no errors, so the form can allow or
    ''' block saving.
    ''' </summary>
    Public Property onValidChanged As OnValidationDelegate

    Private _contact As Logic.CustomerContact
    ''' <summary>
    ''' Next free y for _AddField. Field initialisers run in declaration order, so this must stay
    ''' above the control fields; placed below them, it would still be 0 while they are laid out.
    ''' </summary>
    Private _top As Integer = 12
    Friend validator As New Validator

    ''' <summary>
    ''' Each _AddField call places its label and control under the previous one, so the order of
    ''' these declarations is the order on the page.
    ''' </summary>
    Friend ddlEmployee As ComboBox = _AddField("Employee", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlType As ComboBox = _AddField("Contact Type", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    ''' <summary>
    ''' Editable, unlike the other two lists, so a status outside Open and Completed can still be
    ''' shown; its TextChanged also counts as an edit.
    ''' </summary>
    Friend ddlStatus As ComboBox = _AddField("Status", New ComboBox)
    Friend dtStart As DateTimePicker = _AddField("Start", New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt"})
    Friend dtEnd As DateTimePicker = _AddField("End", New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/dd/yyyy hh:mm tt"})
    Friend txtTravelTime As NumericTextbox = _AddField("Travel Time (hours)", New NumericTextbox With {.allowDecimals = True})
    Friend txtLocation As TextBox = _AddField("Location", New TextBox)
    Friend txtHourly As TextBox = _AddField("Billed Hourly", New TextBox With {.ReadOnly = True})
    Friend txtShortDescription As TextBox = _AddField("Short Description", New TextBox)
    Friend txtDescription As TextBox = _AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 120)
    ''' <summary>
    ''' WithEvents lets chkComplianceScheduled_CheckedChanged enable the date below; the date starts
    ''' disabled to match the unchecked box.
    ''' </summary>
    Friend WithEvents chkComplianceScheduled As CheckBox = _AddField("Schedule Compliance Check", New CheckBox)
    Friend dtComplianceCheck As DateTimePicker = _AddField("Compliance Check On", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Enabled = False})

    ''' <summary>
    ''' Wires every edit event to _Edited; only the short description also runs _Validate, as it is
    ''' the one required field.
    ''' </summary>
    Sub New()
        ddlStatus.Items.AddRange({"Open", "Completed"})
        For Each ctl In {ddlEmployee, ddlType, ddlStatus}
            AddHandler ctl.SelectedIndexChanged, AddressOf _Edited
            AddHandler ctl.TextChanged, AddressOf _Edited
        Next
        For Each dt In {dtStart, dtEnd, dtComplianceCheck}
            AddHandler dt.ValueChanged, AddressOf _Edited
        Next
        For Each txt As TextBox In {txtTravelTime, txtLocation, txtShortDescription, txtDescription}
            AddHandler txt.TextChanged, AddressOf _Edited
        Next
        AddHandler chkComplianceScheduled.CheckedChanged, AddressOf _Edited
        AddHandler txtShortDescription.TextChanged, AddressOf _Validate
    End Sub

    ''' <summary>
    ''' Puts a 150-wide label at x 12 and the control at x 165 on the current row, then moves _top
    ''' down by the control's height plus 6. For example, the 120-high description pushes the next
    ''' row 126 below it. Check boxes keep their own width; other controls get 300.
    ''' </summary>
    Private Function _AddField(Of T As Control)(label As String, ctl As T, Optional height As Integer = 0) As T
        Me.Controls.Add(New Label With {.Text = label, .Location = New Point(12, _top + 3), .Size = New Size(150, 20)})
        ctl.Location = New Point(165, _top)
        If TypeOf ctl IsNot CheckBox Then ctl.Width = 300
        If height > 0 Then ctl.Height = height
        Me.Controls.Add(ctl)
        _top += ctl.Height + 6
        Return ctl
    End Function

    ''' <summary>
    ''' Filling the controls raises the edit handlers, so hasChanged is cleared last. _Validate runs
    ''' just before that, so the form learns at once whether the loaded short description is empty.
    ''' </summary>
    Public Sub SetValues(contact As Logic.CustomerContact)
        _contact = contact
        _FillList(ddlEmployee, Logic.Employee.ListActive(), contact.employeeID)
        _FillList(ddlType, Logic.CustomerContactType.List(), contact.contactTypeID)
        ' Only a new contact (id 0) with no status defaults to Open; a saved contact shows its
        ' stored status, even an empty one.
        ddlStatus.Text = If(contact.id = 0 AndAlso contact.status = "", "Open", contact.status)
        ' A null start or end leaves the picker at the value it already holds.
        If contact.startTime <> Logic.DateExtensions.NullDate Then dtStart.Value = contact.startTime
        If contact.endTime <> Logic.DateExtensions.NullDate Then dtEnd.Value = contact.endTime
        txtTravelTime.Value = contact.travelTime
        txtLocation.Text = contact.location
        txtShortDescription.Text = contact.shortDescription
        txtDescription.Text = contact.description
        txtHourly.Text = If(_BillPeriod(contact.contractID) = "Hourly", "YES", "NO")
        ' The compliance check is not loaded from the contact: each load starts it unchecked and
        ' dated today.
        chkComplianceScheduled.Checked = False
        dtComplianceCheck.Value = Date.Today
        _Validate(Nothing, Nothing)
        hasChanged = False
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))

    End Sub

    ''' <summary>Fills the short description with the chosen contact type's description (its name when it has none).</summary>
    Public Sub LoadShortDescription()
        ' Id 0 is the blank first entry added by _FillList, so no chosen type leaves the short
        ' description as it is.
        If ddlType.SelectedId = 0 Then Return
        Dim type As New Logic.CustomerContactType(ddlType.SelectedId)
        txtShortDescription.Text = If(type.description = "", type.name, type.description)
    End Sub

    ''' <summary>
    ''' Looks up the name of the contract's bill period by joining ServiceContract to
    ''' ServiceContractBillPeriod, with the id passed as a parameter rather than in the SQL text.
    ''' Any name other than exactly Hourly shows as NO.
    ''' </summary>
    Private Shared Function _BillPeriod(contractId As Integer) As String
        Using connection As New SqlConnection(Logic.Database.ConnectionString)
            connection.Open()
            Dim command As New SqlCommand("SELECT BP.Name FROM ServiceContract SC JOIN ServiceContractBillPeriod BP ON SC.BillPeriodID=BP.ID WHERE SC.ID=@id", connection)
            command.Parameters.AddWithValue("id", contractId)
            Return Logic.Conversion.ToString(command.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Rebuilds the list with a blank entry of id 0 first, so a selected id of 0 picks the blank.
    ''' </summary>
    Private Shared Sub _FillList(ddl As ComboBox, items As IEnumerable(Of KeyValuePair(Of Integer, String)), selected As Integer)
        ddl.Items.Clear()
        ddl.Items.Add(New ListItem("", 0))
        For Each item In items
            ddl.Items.Add(New ListItem(item.Value, item.Key))
        Next
        ddl.SelectId(selected)
    End Sub

    ''' <summary>
    ''' Runs alongside _Edited on the same event, so ticking the box both enables the date and marks
    ''' the page changed.
    ''' </summary>
    Private Sub chkComplianceScheduled_CheckedChanged(sender As Object, e As EventArgs) Handles chkComplianceScheduled.CheckedChanged
        dtComplianceCheck.Enabled = chkComplianceScheduled.Checked
    End Sub

    Private Sub _Edited(sender As Object, e As EventArgs)
        hasChanged = True
    End Sub

    Private Sub _Validate(sender As Object, e As EventArgs)
        ' Whitespace-only text counts as empty; once the text has a character, the error is set to
        ' Nothing and the required mark goes away.
        validator.SetError(txtShortDescription, If(txtShortDescription.Text.Trim.Length = 0, "required", Nothing))
        ' Reports the validator's overall state, not only this field's.
        If onValidChanged IsNot Nothing Then onValidChanged.Invoke(Not validator.HasErrors())
    End Sub
End Class
