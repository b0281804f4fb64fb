''' <summary>
''' A drug or alcohol test of a contract's driver: the driver (required), type, reason, status, dates, whether it is
''' DOT, billable, completed or positive, and notes. Opened by the Search Navigator over the contract, the calendar and
''' the follow-up testing window; its documents control (DrugAndAlcoholDocuments) reads the shared ids.
''' </summary>
Public Class DrugAndAlcoholTestEntry_OBDAVIO
    Inherits EntryForm

    ''' <summary>
    ''' These fields are Shared, so every instance of this form writes the same two fields, and
    ''' whichever instance filled or saved last sets them.
    ''' </summary>
    Public Shared _ContractId As Long
    Public Shared _DrugAlcoholTestId As Long

    ''' <summary>
    ''' Stays Nothing until LoadById or LoadNew runs, and Save relies on it.
    ''' </summary>
    Private _test As Logic.DrugAlcoholTest
    Private _monitor As SaveMonitor

    Friend ddlDriver As ComboBox = AddField("Driver", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlTestType As ComboBox = AddField("Test Type", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlReason As ComboBox = AddField("Reason", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlStatus As ComboBox = AddField("Status", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend dtTestDate As DateTimePicker = AddField("Test Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend dtDueDate As DateTimePicker = AddField("Due Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend chkDot As CheckBox = AddField("DOT", New CheckBox)
    Friend chkBillable As CheckBox = AddField("Billable", New CheckBox)
    Friend chkCompleted As CheckBox = AddField("Completed", New CheckBox)
    Friend chkPositive As CheckBox = AddField("Positive", New CheckBox)
    Friend txtNotes As TextBox = AddField("Notes", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 60)

    ''' <summary>
    ''' VB runs the field initializers, and with them every AddField call, before this body, so
    ''' EndFields sees all the fields.
    ''' </summary>
    Sub New()
        Me.Text = "Drug & Alcohol Test Entry"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    Public Sub LoadById(testId As Integer)
        _test = New Logic.DrugAlcoholTest(testId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        _test = New Logic.DrugAlcoholTest With {.contractID = contractId}
        _FillData()
    End Sub

    Private Sub _FillData()
        ' The shared ids are set before the lists are filled.
        _ContractId = _test.contractID
        _DrugAlcoholTestId = _test.id
        ' Only the contract's drivers are offered; the test's driverID chooses the selection.
        FillList(ddlDriver, Logic.Driver.ListForContract(_test.contractID), _test.driverID)
        FillList(ddlTestType, Logic.DrugAlcoholTest.ListTypes(), _test.testTypeID)
        FillList(ddlReason, Logic.DrugAlcoholTest.ListReasons(), _test.TestReasonID)
        FillList(ddlStatus, Logic.DrugAlcoholTest.ListStatuses(), _test.TestStatusID)
        SetDate(dtTestDate, _test.testDate)
        SetDate(dtDueDate, _test.dueDate)
        ' isDot is nullable, so Nothing shows as unchecked, and Save writes back a definite True
        ' or False.
        chkDot.Checked = _test.isDot.GetValueOrDefault
        chkBillable.Checked = _test.billable
        chkCompleted.Checked = _test.completed
        chkPositive.Checked = _test.testPositive
        txtNotes.Text = _test.notes
        ' These run last, once every control holds the loaded values.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while no driver is chosen.</summary>
    Public Function Save() As Boolean
        ' When no driver is chosen, the method returns before anything is written to _test.
        If Not Require(ddlDriver, ddlDriver.SelectedId <> 0) Then Return False
        Try
            _test.driverID = ddlDriver.SelectedId
            _test.driverName = ddlDriver.Text
            _test.testTypeID = ddlTestType.SelectedId
            _test.TestReasonID = ddlReason.SelectedId
            _test.TestStatusID = ddlStatus.SelectedId
            _test.status = ddlStatus.Text
            _test.testDate = GetDate(dtTestDate)
            _test.dueDate = GetDate(dtDueDate)
            _test.isDot = chkDot.Checked
            _test.billable = chkBillable.Checked
            ' The completion stamp is set only when Completed goes from unchecked to checked. A
            ' test that was already completed keeps its original date, and unchecking the box
            ' leaves the date in place.
            If chkCompleted.Checked AndAlso Not _test.completed Then
                _test.completedDate = Date.Now
                _test.completedDateBy = Logic.User.current.username
            End If
            _test.completed = chkCompleted.Checked
            _test.testPositive = chkPositive.Checked
            _test.notes = txtNotes.Text
            _test.Save(Logic.User.current.username)
            ' The id is read back after Save, so a new test's documents can use its id.
            _DrugAlcoholTestId = _test.id
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving drug and alcohol test.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
