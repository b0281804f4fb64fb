''' <summary>
''' A roadside inspection of a contract's driver: its date (required), driver, vehicles, level, jurisdiction and
''' findings. Opened by the Search Navigator over the contract; its documents control (RoadSideInspectionsDocuments)
''' reads the shared ids.
''' </summary>
Public Class RoadsideInspectionEntry
    Inherits EntryForm

    ''' <summary>
    ''' These are Shared, so every open entry form uses one pair. Whichever form last loaded or
    ''' saved an inspection sets the ids the documents control reads.
    ''' </summary>
    Public Shared _ContractId As Long
    Public Shared _RoadSideInspectionId As Long

    Private _inspection As Logic.RoadsideInspection
    Private _monitor As SaveMonitor

    ''' <summary>
    ''' ShowCheckBox lets the date be left empty; an unchecked box means no date, and Save refuses
    ''' it.
    ''' </summary>
    Friend dtInspectionDate As DateTimePicker = AddField("Inspection Date", New DateTimePicker With {.Format = DateTimePickerFormat.Short, .ShowCheckBox = True})
    Friend ddlDriver As ComboBox = AddField("Driver", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlVehicle1 As ComboBox = AddField("Vehicle 1", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlVehicle2 As ComboBox = AddField("Vehicle 2", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    Friend ddlVehicle3 As ComboBox = AddField("Vehicle 3", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
    ''' <summary>
    ''' This box is not a DropDownList, so besides the levels 1 to 6 added in New it accepts typed
    ''' text.
    ''' </summary>
    Friend ddlLevel As ComboBox = AddField("Level of Inspection", New ComboBox)
    Friend txtJurisdiction As TextBox = AddField("Jurisdiction", New TextBox)
    Friend chkHaveCopy As CheckBox = AddField("Have Copy", New CheckBox)
    Friend chkViolation As CheckBox = AddField("Violation Discovered", New CheckBox)
    Friend chkRepair As CheckBox = AddField("Evidence of Repair", New CheckBox)
    Friend txtDescription As TextBox = AddField("Description", New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical}, 80)

    Sub New()
        Me.Text = "Roadside Inspection Entry"
        ddlLevel.Items.AddRange({"1", "2", "3", "4", "5", "6"})
        ' Every field already exists here, because field initializers run before this body.
        ' EndFields comes after the last field and before SaveMonitor wraps the form.
        EndFields()
        _monitor = New SaveMonitor(Me)
    End Sub

    ''' <summary>
    ''' Either LoadById or LoadNew must run before Save, because _inspection is Nothing until one of
    ''' them does.
    ''' </summary>
    Public Sub LoadById(inspectionId As Integer)
        _inspection = New Logic.RoadsideInspection(inspectionId)
        _FillData()
    End Sub

    Public Sub LoadNew(contractId As Integer)
        _inspection = New Logic.RoadsideInspection With {.contractID = contractId}
        _FillData()
    End Sub

    Private Sub _FillData()
        _ContractId = _inspection.contractID
        _RoadSideInspectionId = _inspection.id
        ' One list of vehicle labels serves all three vehicle boxes. Each label is unit, year,
        ' make and model joined by spaces, and Trim drops spaces at either end when the first or
        ' last part is empty.
        Dim vehicles = (From v In Logic.Vehicle.ListForContract(_inspection.contractID)
                        Select New KeyValuePair(Of Integer, String)(v.Key, Trim(v.Value.unit & " " & v.Value.unitYear & " " & v.Value.make & " " & v.Value.model))).ToList()
        SetDate(dtInspectionDate, _inspection.inspectionDate)
        FillList(ddlDriver, Logic.Driver.ListForContract(_inspection.contractID), _inspection.driverID)
        FillList(ddlVehicle1, vehicles, _inspection.vehicle1ID)
        FillList(ddlVehicle2, vehicles, _inspection.vehicle2ID)
        FillList(ddlVehicle3, vehicles, _inspection.vehicle3ID)
        ddlLevel.Text = _inspection.levelOfInspection
        txtJurisdiction.Text = _inspection.jurisdiction
        chkHaveCopy.Checked = _inspection.haveCopy
        chkViolation.Checked = _inspection.violationDiscovered
        chkRepair.Checked = _inspection.evidenceOfRepair
        txtDescription.Text = _inspection.inspectionDesc
        ' Clearing the validator and resetting the monitor come after every control holds the
        ' loaded values.
        validator.Clear()
        _monitor.Reset()
    End Sub

    Private Sub _GetUserEdits()
        _inspection.inspectionDate = GetDate(dtInspectionDate)
        _inspection.driverID = ddlDriver.SelectedId
        ' Both the selected id and the shown text are copied for the driver and for each vehicle.
        _inspection.driverName = ddlDriver.Text
        _inspection.vehicle1ID = ddlVehicle1.SelectedId
        _inspection.vehicle1Desc = ddlVehicle1.Text
        _inspection.vehicle2ID = ddlVehicle2.SelectedId
        _inspection.vehicle2Desc = ddlVehicle2.Text
        _inspection.vehicle3ID = ddlVehicle3.SelectedId
        _inspection.vehicle3Desc = ddlVehicle3.Text
        _inspection.levelOfInspection = ddlLevel.Text
        _inspection.jurisdiction = txtJurisdiction.Text
        _inspection.haveCopy = chkHaveCopy.Checked
        _inspection.violationDiscovered = chkViolation.Checked
        _inspection.evidenceOfRepair = chkRepair.Checked
        _inspection.inspectionDesc = txtDescription.Text
    End Sub

    ''' <summary>Saves the edits; False (nothing saved) while the inspection date is empty.</summary>
    Public Function Save() As Boolean
        If Not Require(dtInspectionDate, dtInspectionDate.Checked) Then Return False
        Try
            _GetUserEdits()
            _inspection.Save(Logic.User.current.username)
            ' A new inspection gets its id only from Save, so the shared id is refreshed to the
            ' saved record.
            _RoadSideInspectionId = _inspection.id
            _monitor.SignalSave(btnSave)
            Return True
        Catch ex As Exception
            Me.HandleException("Error saving roadside inspection.", ex)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
