''' <summary>
''' Hours an employee spent on a day: the employee (the signed-in user for a new entry), date, time type (required),
''' hours and description. Opened by the MDI and the Search Navigator.
''' </summary>
Public Class EmployeeTimeEntry
    Inherits EntryForm

    ''' <summary>
    ''' The record being edited. LoadById or LoadNew must run before Save, because Save writes every
    ''' field back into this object.
    ''' </summary>
    Private _time As Logic.EmployeeTime
    ''' <summary>
    ''' Built in the constructor after EndFields. _FillData calls Reset after each load, and Save
    ''' calls SignalSave with btnSave after each successful save.
    ''' </summary>
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' These initializers run before the constructor body. Each AddField call therefore stacks its
    ''' control below the previous one in declaration order, and EndFields can then place the
    ''' buttons under all five.
    ''' </summary>
    Friend ddlEmployee As ComboBox = AddField("Employee", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend dtDate As DateTimePicker = AddField("Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short})
    Friend ddlType As ComboBox = AddField("Type", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    ''' <summary>
    ''' Hours run from 0 to 24 in quarter steps, shown to two decimals.
    ''' </summary>
    Friend numHours As NumericUpDown = AddField("Hours", New NumericUpDown With {.DecimalPlaces = 2, .Increment = 0.25D, .Maximum = 24})
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 80)

    Sub New()
        Me.Text = "Employee Time"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(timeId As Integer)
        _time = New Logic.EmployeeTime(timeId)
        _FillData()
    End Sub

    Public Sub LoadNew()
        _time = New Logic.EmployeeTime With {.employeeID = Logic.User.current.id, .tranDate = Date.Today}
        _FillData()
    End Sub

    Private Sub _FillData()
        FillList(ddlEmployee, Logic.Employee.ListActive(), _time.employeeID)
        ' A NullDate leaves the picker on its own current value.
        If _time.tranDate <> Logic.DateExtensions.NullDate Then dtDate.Value = _time.tranDate
        FillList(ddlType, Logic.EmployeeTime.ListTypes(), _time.typeID)
        ' The stored hours are clamped to the picker's 0–24 range, because NumericUpDown throws if
        ' Value is set outside that range. For example, 30 becomes 24 and -1 becomes 0.
        numHours.Value = CDec(Math.Min(Math.Max(_time.hours, 0), 24))
        txtDescription.Text = _time.description
        ' Clears a "required" mark left on ddlType by an earlier failed Save.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while no time type is chosen.</summary>
    Public Function Save() As Boolean
        ' FillList's blank first row has id 0, so a blank choice marks the field and stops the
        ' save.
        If Not Require(ddlType, ddlType.SelectedId <> 0) Then Return False
        Try
            _time.employeeID = ddlEmployee.SelectedId
            _time.tranDate = dtDate.Value.Date
            _time.typeID = ddlType.SelectedId
            _time.hours = CDbl(numHours.Value)
            _time.description = txtDescription.Text
            ' If this throws, the edited values already copied into _time stay there. The user
            ' sees the error, and Save returns False.
            _time.Save(Logic.User.current.username)
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving employee time.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
