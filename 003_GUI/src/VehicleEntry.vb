''' <summary>
''' A contract's vehicle: unit (required), year, make, model, VIN, type, tag, whether it is in service and which of the
''' contract's maintenance schedules apply to it (ticked; ServiceItemEntry and the portal offer those). Opened by
''' the Search Navigator over the contract and by the calendar; its documents control (VehiclesDocuments) reads the
''' shared ids.
''' </summary>
Public Class VehicleEntry
    Inherits EntryForm

    ''' <summary>
    ''' These are Shared, so every open vehicle window shares them; the one that loaded or saved
    ''' last sets what the documents control reads.
    ''' </summary>
    Public Shared _ContractId As Long
    Public Shared _VehicleId As Long

    Private _vehicle As Logic.Vehicle
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' Field initializers run in declaration order before the body of Sub New, so AddField receives
    ''' the boxes in this order and EndFields runs after all of them.
    ''' </summary>
    Friend txtUnit As TextBox = AddField("Unit", New TextBox)
    Friend txtYear As TextBox = AddField("Year", New TextBox)
    Friend txtMake As TextBox = AddField("Make", New TextBox)
    Friend txtModel As TextBox = AddField("Model", New TextBox)
    Friend txtVIN As TextBox = AddField("VIN", New TextBox)
    ''' <summary>
    ''' The type list only takes listed types, while Owned / Leased is a plain combo box that also
    ''' accepts typed text.
    ''' </summary>
    Friend ddlType As ComboBox = AddField("Type", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlOwnedLeased As ComboBox = AddField("Owned / Leased", New ComboBox)
    Friend txtLocation As TextBox = AddField("Location", New TextBox)
    Friend txtTagNumber As TextBox = AddField("Tag Number", New TextBox)
    Friend txtTagState As TextBox = AddField("Tag State", New TextBox With {.MaxLength = 2})
    ''' <summary>
    ''' ShowCheckBox lets a date be left unset; SetDate and GetDate carry the value between the
    ''' picker and the vehicle.
    ''' </summary>
    Friend dtTagExpiration As DateTimePicker = AddField("Tag Expiration", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend chkNotInService As CheckBox = AddField("Not In Service", New CheckBox)
    Friend dtNotInService As DateTimePicker = AddField("Not In Service Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend txtNotes As TextBox = AddField("Notes", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 60)
    Friend lstMaintenanceSchedules As CheckedListBox = AddField("Maintenance Schedules", New CheckedListBox With {.CheckOnClick = True}, 80)

    Sub New()
        Me.Text = "Vehicle Entry"
        ddlOwnedLeased.Items.AddRange({"Owned", "Leased"})
        EndFields()
        ' The monitor is made last, once every field exists.
        _monitor = New SaveMonitor(Me)
    End Sub

    ''' <summary>Loads the vehicle (the callers' second argument, always False, has no use left here).</summary>
    Public Sub LoadById(vehicleId As Integer, Optional flag As Boolean = False)
        ' The flag is never read.
        _vehicle = New Logic.Vehicle(vehicleId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        ' A new vehicle starts with only its contract set, so _FillData shows empty boxes and that
        ' contract's schedules.
        _vehicle = New Logic.Vehicle With {.contractId = contractId}
        _FillData()
    End Sub

    Private Sub _FillData()
        ' The shared ids are set before the boxes are filled, so anything reading them sees this
        ' vehicle.
        _ContractId = _vehicle.contractId
        _VehicleId = _vehicle.id
        txtUnit.Text = _vehicle.unit
        txtYear.Text = _vehicle.unitYear
        txtMake.Text = _vehicle.make
        txtModel.Text = _vehicle.model
        txtVIN.Text = _vehicle.vin
        FillList(ddlType, Logic.Vehicle.ListTypes(), _vehicle.typeID)
        ddlOwnedLeased.Text = _vehicle.ownedLeased
        txtLocation.Text = _vehicle.location
        txtTagNumber.Text = _vehicle.tagNumber
        txtTagState.Text = _vehicle.tagState
        SetDate(dtTagExpiration, _vehicle.tagExpiration)
        chkNotInService.Checked = _vehicle.notInService
        SetDate(dtNotInService, _vehicle.notInServiceDate)
        txtNotes.Text = _vehicle.notes
        ' The schedules depend on the vehicle's contract, so the list is cleared and rebuilt on
        ' every load; otherwise a reload would add the items a second time.
        lstMaintenanceSchedules.Items.Clear()
        For Each schedule In Logic.Vehicle.ListMaintenanceSchedules(_vehicle.contractId)
            lstMaintenanceSchedules.Items.Add(New ListItem(schedule.Value, schedule.Key))
        Next
        ' Ticks are set only after the list is rebuilt, because SelectIds can only tick items
        ' already present.
        lstMaintenanceSchedules.SelectIds(_vehicle.maintenanceScheduleIds)
        ' Leftover marks from an earlier failed Save are cleared, and the monitor is reset only
        ' after every box holds the loaded values.
        validator.Clear()
        _monitor.Reset()
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while the unit is empty.</summary>
    Public Function Save() As Boolean
        ' The unit is checked after trimming, so a unit of only spaces fails and nothing is saved.
        If Not Require(txtUnit, txtUnit.Text.Trim.Length > 0) Then Return False
        Try
            ' Only the unit is trimmed; the other boxes are stored exactly as typed.
            _vehicle.unit = txtUnit.Text.Trim
            _vehicle.unitYear = txtYear.Text
            _vehicle.make = txtMake.Text
            _vehicle.model = txtModel.Text
            _vehicle.vin = txtVIN.Text
            _vehicle.typeID = ddlType.SelectedId
            _vehicle.ownedLeased = ddlOwnedLeased.Text
            _vehicle.location = txtLocation.Text
            _vehicle.tagNumber = txtTagNumber.Text
            _vehicle.tagState = txtTagState.Text
            _vehicle.tagExpiration = GetDate(dtTagExpiration)
            _vehicle.notInService = chkNotInService.Checked
            _vehicle.notInServiceDate = GetDate(dtNotInService)
            _vehicle.notes = txtNotes.Text
            ' SelectedIds returns the ticked ids, the same form that SelectIds took in _FillData.
            _vehicle.maintenanceScheduleIds = lstMaintenanceSchedules.SelectedIds()
            _vehicle.Save()
            ' The shared id is read again after Save, so it follows _vehicle.id as Save leaves it.
            _VehicleId = _vehicle.id
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            ' On any exception the window stays open with its edits, and False tells the caller
            ' that nothing was confirmed saved.
            Me.HandleException("Error saving vehicle.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
