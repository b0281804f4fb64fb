' Shows and saves the new client setup checklist as 21 lines, each pairing a check box, a date
' picker and a by-whom box with a name. CallByName reads and writes the checklist's "is", "date"
' and "by" properties for that name. Initialize must run once to hook every check box to
' _LineChecked, which dates and signs a line checked by hand; _loading stops SetValues' own
' changes from doing that. SaveChecklist builds the contract from its id, writes only the
' checklist and saves it. Progress is the checked share, rounded: 7 of 21 gives 33%.
Partial Public Class ServiceContractEntry_NewClientSetup_OBDAVIO

    ''' <summary>Each checklist line: its check box, date, by-whom box and the NewClientSetupCheckList name (is/date/by).</summary>
    Private Function _Lines() As List(Of Tuple(Of CheckBox, DateTimePicker, TextBox, String))
        Dim lines As New List(Of Tuple(Of CheckBox, DateTimePicker, TextBox, String))
        Dim add = Sub(chk As CheckBox, dt As DateTimePicker, txt As TextBox, name As String) lines.Add(Tuple.Create(chk, dt, txt, name))
        add(chkSharefile, dtSharefile, txtSharefile, "SharefileAccountCreated")
        add(chkServiceItems, dtServiceItems, txtServiceItems, "ServiceItemsChecked")
        add(chkMcs150, dtMcs150, txtMCS150, "MCS150_OnFile")
        add(chkMcs90, dtMcs90, txtMCS90, "MCS90_OnFile")
        add(chkFmcsa, dtFmcsa, txtFmcsa, "FmcsaPortalAccess")
        add(chkDriversEntered, dtDrivers, txtDriversEntered, "DriversEntered")
        add(chkDriverFolders, dtDriverFolders, txtDriverFolders, "DriverFoldersCreated")
        add(chkVehicles, dtVehicles, txtVehicles, "VehiclesEntered")
        add(chkVehicleFolders, dtVehicleFolders, txtVehicleFolders, "VehicleFoldersCreated")
        add(chkAccidents, dtAccidents, txtAccidentsEntered, "AccidentsEntered")
        add(chkAccidentRegister, dtAccidentRegister, txtAccidentRegister, "AccidentRegisterCreated")
        add(chkRoadsideInspections, dtRoadsideInspections, txtRoadsideInspections, "RoadsideInspectionsEntered")
        add(chkSmsScores, dtSmsScores, txtSmsScores, "SmsScoresEntered")
        add(chkHazmatRegistration, dtHazmatRegistration, txtHazmatRegistration, "HazmatRegistration")
        add(chkHazmatTraining, dtHazmatTraining, txtHazmatTraining, "HazmatTrainingOnFile")
        add(chkCompanyPolicies, dtCompanyPolicies, txtCompanyPolicies, "CompanyPolieisGenerated")
        add(chkClientTraining, dtClientTraining, txtClientTraining, "ClientTrainingScheduled")
        add(chkDACCFForms, dtDACCF, txtDACCF, "DACCFFormsSent")
        add(chkDAClinicRelationships, dtDAClinicRelationships, txtDAClinic, "DAClinicRelationshipsEstablished")
        add(chkDAConsortium, dtDAConsortium, txtDAConsortium, "DAConsortiumSetup")
        add(chkDAReasonableSuspicionTraining, dtDAReasonableSuspicion, txtDATraining, "DAReasonableSuspicionTraining")
        Return lines
    End Function

    Private _loading As Boolean

    Public Sub Initialize(threadPool As Logic.ThreadPool)
        For Each line In _Lines()
            AddHandler line.Item1.CheckedChanged, AddressOf _LineChecked
        Next
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)
        _contract = contract
        _loading = True
        Dim checklist = contract.checklistNewClientSetup
        For Each line In _Lines()
            line.Item1.Checked = CBool(CallByName(checklist, "is" & line.Item4, CallType.Get))
            Dim done = CDate(CallByName(checklist, "date" & line.Item4, CallType.Get))
            line.Item2.Checked = (done <> Logic.DateExtensions.NullDate)
            If line.Item2.Checked Then line.Item2.Value = done
            line.Item3.Text = CStr(CallByName(checklist, "by" & line.Item4, CallType.Get))
        Next
        _loading = False
        _ShowProgress()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        btnSave.Enabled = permFunc("Service Contract Entry/Edit")
    End Sub

    Public Sub GetUserEdits(checklist As Logic.NewClientSetupCheckList)
        For Each line In _Lines()
            CallByName(checklist, "is" & line.Item4, CallType.Set, line.Item1.Checked)
            CallByName(checklist, "date" & line.Item4, CallType.Set, If(line.Item2.Checked, line.Item2.Value.Date, Logic.DateExtensions.NullDate))
            CallByName(checklist, "by" & line.Item4, CallType.Set, line.Item3.Text)
        Next
    End Sub

    ''' <summary>Saves the checklist with the contract.</summary>
    Public Sub SaveChecklist()
        Try
            Dim contract As New Logic.ServiceContract(_contract.id)
            GetUserEdits(contract.checklistNewClientSetup)
            contract.Save(Logic.User.current.username)
            _contract.checklistNewClientSetup = contract.checklistNewClientSetup
        Catch ex As Exception
            Me.HandleException("Error saving the new client setup checklist.", ex)
        End Try
    End Sub

    ''' <summary>A line checked by hand is dated today and signed by the user; unchecked, both are cleared.</summary>
    Private Sub _LineChecked(sender As Object, e As EventArgs)
        If _loading Then Return
        Dim line = _Lines().First(Function(l) l.Item1 Is sender)
        line.Item2.Checked = line.Item1.Checked
        If line.Item1.Checked Then line.Item2.Value = Date.Today
        line.Item3.Text = If(line.Item1.Checked, Logic.User.current.username, "")
        _ShowProgress()
    End Sub

    Private Sub _ShowProgress()
        Dim lines = _Lines()
        Dim percent = CInt(100 * lines.Where(Function(l) l.Item1.Checked).Count / lines.Count)
        pbComplete.Value = percent
        lblNewClientPercentComplete.Text = percent & "% Complete"
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveChecklist()
    End Sub
End Class
