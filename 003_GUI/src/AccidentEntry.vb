''' <summary>
''' A contract's accident: its date (required), driver, vehicles, place, injuries and what was done about it. Opened
''' by the Search Navigator over the contract; its documents control (AccidentsDocuments) reads the shared ids.
''' </summary>
Public Class AccidentEntry
    Inherits EntryForm

    ''' <summary>
    ''' Shared, so every AccidentEntry instance sees one pair of ids: those of the accident last
    ''' filled or saved. For a new accident, _AccidentId holds whatever id the new Logic.Accident
    ''' carries until Save stores the assigned one.
    ''' </summary>
    Public Shared _ContractId As Long
    Public Shared _AccidentId As Long

    Private _accident As Logic.Accident
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' The check box is the only way to leave the date empty, and Save will not run while it is
    ''' unchecked.
    ''' </summary>
    Friend dtAccidentDate As DateTimePicker = AddField("Accident Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend ddlDriver As ComboBox = AddField("Driver", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlVehicle1 As ComboBox = AddField("Vehicle", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlVehicle2 As ComboBox = AddField("Vehicle 2", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlVehicle3 As ComboBox = AddField("Vehicle 3", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend txtCityState As TextBox = AddField("City, State", New TextBox)
    ''' <summary>
    ''' These 999 maximums match the clamp in _FillData.
    ''' </summary>
    Friend numInjured As NumericUpDown = AddField("Number Injured", New NumericUpDown With {.Maximum = 999})
    Friend numFatal As NumericUpDown = AddField("Number Fatal", New NumericUpDown With {.Maximum = 999})
    Friend chkTowed As CheckBox = AddField("Vehicle Towed", New CheckBox)
    Friend chkHazMat As CheckBox = AddField("HazMat Release", New CheckBox)
    Friend chkReport As CheckBox = AddField("Accident Report", New CheckBox)
    Friend chkCited As CheckBox = AddField("Cited", New CheckBox)
    Friend chkPostAccident As CheckBox = AddField("Post-Accident Docs", New CheckBox)
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 80)

    Sub New()
        Me.Text = "Accident Entry"
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    ''' <summary>
    ''' LoadById reads an existing accident and LoadNew starts a blank one on the contract. Both go
    ''' through _FillData, so one of them must run before Save uses _accident.
    ''' </summary>
    Public Sub LoadById(accidentId As Integer)
        _accident = New Logic.Accident(accidentId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        _accident = New Logic.Accident With {.contractID = contractId}
        _FillData()
    End Sub

    Private Sub _FillData()
        _ContractId = _accident.contractID
        _AccidentId = _accident.id
        ' One list feeds all three vehicle drop-downs. Each label joins unit, year, make and model
        ' with spaces and trims only the ends: an empty unit with year 2019, make A and model B
        ' gives "2019 A B", but empty inner parts leave double spaces.
        Dim vehicles = (From v In Logic.Vehicle.ListForContract(_accident.contractID)
                        Select New KeyValuePair(Of Integer, String)(v.Key, Trim(v.Value.unit & " " & v.Value.unitYear & " " & v.Value.make & " " & v.Value.model))).ToList()
        SetDate(dtAccidentDate, _accident.accidentDate)
        FillList(ddlDriver, Logic.Driver.ListForContract(_accident.contractID), _accident.driverID)
        FillList(ddlVehicle1, vehicles, _accident.vehicleID)
        FillList(ddlVehicle2, vehicles, _accident.vehicle2ID)
        FillList(ddlVehicle3, vehicles, _accident.vehicle3ID)
        txtCityState.Text = _accident.cityState
        ' Clamped into 0 to 999 because a NumericUpDown throws on a value outside its range: -2
        ' shows as 0 and 1200 as 999.
        numInjured.Value = Math.Min(Math.Max(_accident.numberInjured, 0), 999)
        numFatal.Value = Math.Min(Math.Max(_accident.numberFatal, 0), 999)
        chkTowed.Checked = _accident.vehicleTowed
        chkHazMat.Checked = _accident.hazMatRelease
        chkReport.Checked = _accident.accidentReport
        chkCited.Checked = _accident.cited
        chkPostAccident.Checked = _accident.postAccidentDocumentation
        txtDescription.Text = _accident.description
        ' Both are cleared only after every field is set, so they start from the loaded accident.
        validator.Clear()
        _monitor.Reset()
    End Sub

    Private Sub _GetUserEdits()
        _accident.accidentDate = GetDate(dtAccidentDate)
        ' The names and descriptions stored next to the ids come from the drop-down text.
        _accident.driverID = ddlDriver.SelectedId
        _accident.driverName = ddlDriver.Text
        _accident.vehicleID = ddlVehicle1.SelectedId
        _accident.vehicleDesc = ddlVehicle1.Text
        _accident.vehicle2ID = ddlVehicle2.SelectedId
        _accident.vehicle2Desc = ddlVehicle2.Text
        _accident.vehicle3ID = ddlVehicle3.SelectedId
        _accident.vehicle3Desc = ddlVehicle3.Text
        _accident.cityState = txtCityState.Text
        _accident.numberInjured = CInt(numInjured.Value)
        _accident.numberFatal = CInt(numFatal.Value)
        _accident.vehicleTowed = chkTowed.Checked
        _accident.hazMatRelease = chkHazMat.Checked
        _accident.accidentReport = chkReport.Checked
        _accident.cited = chkCited.Checked
        _accident.postAccidentDocumentation = chkPostAccident.Checked
        _accident.description = txtDescription.Text
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while the accident date is empty.</summary>
    Public Function Save() As Boolean
        ' When the date box is unchecked, Require fails and nothing is copied into _accident or
        ' saved.
        If Not Require(dtAccidentDate, dtAccidentDate.Checked) Then Return False
        Try
            _GetUserEdits()
            _accident.Save(Logic.User.current.username)
            ' Published again after saving so the shared id names the stored accident; for a new
            ' accident the real id exists only from here.
            _AccidentId = _accident.id
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving accident.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
