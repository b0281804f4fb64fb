''' <summary>
''' The contract window's client info tab: the client (chosen in the list; fixed once the contract is saved until Enable
''' is clicked), its USDOT, type and carrier flags, and the contract's status, manager, DBA name, mailing address, two
''' contacts, FMCSA access and its specialists' load. SetValues shows a contract, GetUserEdits writes the boxes back into
''' it (and its client); onValidation is told whether a client is chosen. Save and Delete act on the window's contract.
''' </summary>
Partial Public Class ServiceContractEntry_ClientInfo_OBDAVIO

    ''' <summary>
    ''' The specialists' load rows are edited only in memory by the load buttons. Grid row N always
    ''' shows _loads(N), and SaveExtra writes the whole list for the contract id.
    ''' </summary>
    Private _loads As New List(Of Logic.ContractLoad)
    ''' <summary>
    ''' The commodity and operation classification ids: loaded in SetValues, replaced in
    ''' GetUserEdits, saved in SaveExtra.
    ''' </summary>
    Private _commodities As New Logic.ServiceContractCommodities

    ''' <summary>
    ''' Splits a comma list, trims each piece and drops empty ones, so " a, ,b " gives {"a", "b"}.
    ''' GetUserEdits joins them back with ", ", so the text round-trips as "a, b".
    ''' </summary>
    Private Shared Function _Others(text As String) As List(Of String)
        Return text.Split(","c).Select(Function(item) item.Trim).Where(Function(item) item <> "").ToList()
    End Function

    Public Property onValidation As OnValidationDelegate
        Get
            Return _onValidation
        End Get
        Set(value As OnValidationDelegate)
            _onValidation = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each list is cleared or replaced before it is filled, so calling Initialize again does not
    ''' duplicate items. The three state lists are filled from the same State.List.
    ''' </summary>
    Public Sub Initialize(threadPool As Logic.ThreadPool)
        _threadPool = threadPool
        ddlClient.ReplaceItems(Logic.Customer.ListAll())
        ddlContractManager.ReplaceItems(Logic.Employee.ListContractManagers())
        ddlLoadSpecialist.ReplaceItems(Logic.Employee.ListContractSpecialists())
        ddlStatus.Items.Clear()
        ddlStatus.Items.AddRange({"Active", "Inactive"})
        For Each ddl In {ddlState, ddlContact1State, ddlContact2State}
            ddl.Items.Clear()
            ddl.Items.AddRange(Logic.State.List().ToArray())
        Next
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' A single permission governs Save, Delete and Enable, and its result is also kept in
        ' LoadPerm.
        LoadPerm = permFunc("Service Contract Entry/Edit")
        btnSave.Enabled = LoadPerm
        btnDelete.Enabled = LoadPerm
        btnEnable.Enabled = LoadPerm
    End Sub

    Public Sub SetValues(contract As Logic.ServiceContract)
        _contract = contract
        Dim client = contract.customer
        ' A new contract has id 0. It shows a blank id, keeps the client list enabled, and skips
        ' the lookups for documents, commodities, entered/edited stamps and loads below.
        txtId.Text = If(contract.id = 0, "", contract.id.ToString)
        ddlClient.ReplaceItems(Logic.Customer.ListAll())  ' clients added since the window opened
        ddlClient.SelectId(contract.customerID)
        ' A saved contract's client is locked here; only btnEnable unlocks it.
        ddlClient.Enabled = (contract.id = 0)
        ddlStatus.Text = contract.status
        ddlContractManager.SelectId(contract.contractManagerID)
        txtDbaName.Text = contract.dbaName
        ddlSafetyRating.Text = contract.safetyRating
        chkIsAgency.Checked = contract.isEmploymentAgency
        txtBillTo.Text = contract.billTo
        txtAddress1.Text = contract.address1
        txtAddress2.Text = contract.address2
        txtCity.Text = contract.city
        ddlState.Text = contract.state
        txtZip.Text = contract.zip
        txtContact1.Text = contract.contact
        txtContact1Title.Text = contract.primaryContactTitle
        txtContact1Email.Text = contract.primaryContactEmail
        txtContact1Address.Text = contract.primaryContactAddress
        txtContact1City.Text = contract.primaryContactCity
        ddlContact1State.Text = contract.primaryContactState
        txtContact1Zip.Text = contract.primaryContactZip
        txtContact1Phone1.Text = contract.primaryContactPhone1
        txtContact1Phone2.Text = contract.primaryContactPhone2
        ddlContact1Phone1.Text = contract.primaryContactPhone1Type
        ddlContact1Phone2.Text = contract.primaryContactPhone2Type
        txtContact2.Text = contract.secondaryContact
        txtContact2Title.Text = contract.secondaryContactTitle
        txtContact2Email.Text = contract.secondaryContactEmail
        txtContact2Address.Text = contract.secondaryContactAddress
        txtContact2City.Text = contract.secondaryContactCity
        ddlContact2State.Text = contract.secondaryContactState
        txtContact2Zip.Text = contract.secondaryContactZip
        txtContact2Phone1.Text = contract.secondaryContactPhone1
        txtContact2Phone2.Text = contract.secondaryContactPhone2
        ddlContact2Phone1.Text = contract.secondaryContactPhone1Type
        ddlContact2Phone2.Text = contract.secondaryContactPhone2Type
        txtProjectedMiles.Text = contract.ProjectedMileage.ToString
        chkFMCSAAutoEnabled.Checked = contract.FMCSAAutoEnabled
        ' A date in year 1900 or earlier counts as unset and leaves the picker unchecked.
        ' GetUserEdits writes NullDate for an unchecked picker.
        dtFMCSAStartDate.Checked = contract.FMCSAStartDate.Year > 1900
        If dtFMCSAStartDate.Checked Then dtFMCSAStartDate.Value = contract.FMCSAStartDate
        txtTCSFMCSAUserName.Text = contract.TCSFMCSAUserName
        txtTCSFMCSAPassword.Text = contract.TCSFMCSAPassword
        txtMcNumber.Text = contract.MCNumber
        txtEin.Text = contract.EIN
        txtUSDOTPIN.Text = contract.USDOTPIN
        txtFMCSAUsername.Text = contract.FMCSAUserName
        txtFMCSAPassword.Text = contract.FMCSAPassword
        txtActiveDrivers.Text = contract.activeDrivers.ToString
        txtActiveVehicles_Trucks.Text = contract.activeVehiclesTrucks.ToString
        txtActiveVehicles_Trailers.Text = contract.activeVehiclesTrailers.ToString
        txtGrossRevenue.Text = contract.grossRevenue.ToString
        dtGrossRevenue.Checked = contract.grossRevenueDate.Year > 1900
        If dtGrossRevenue.Checked Then dtGrossRevenue.Value = contract.grossRevenueDate
        txtAnnualMileage.Text = contract.annualMileage.ToString
        dtAnnualMileage.Checked = contract.annualMileageDate.Year > 1900
        If dtAnnualMileage.Checked Then dtAnnualMileage.Value = contract.annualMileageDate
        txtMileageBillFrom.Text = contract.mileageBillFrom
        txtSplitMileageWith.Text = contract.splitMileageWith
        ddlCarrierOperation.Text = contract.carrierOperation
        chkHouseholdGoods.Checked = contract.householdGoods
        chkReviewPortalDocs.Checked = contract.reviewPortalDocs
        ' The count is built from the contract and is refreshed after "mark all reviewed".
        lblDocsToBeSorted.Text = If(contract.id = 0, "", contract.CountDocsToReview() & " document(s) to be reviewed")
        _commodities = If(contract.id = 0, New Logic.ServiceContractCommodities, New Logic.ServiceContractCommodities(contract.id))
        ctlCommodityHauled.SelectedIds = _commodities.commodityHauledIds
        ctlCommodityHauled.SelectedOthers = _Others(contract.commoditiesHauledOther)
        ctlOperationClassification.SelectedIds = _commodities.operationClassificationIds
        ctlOperationClassification.SelectedOthers = _Others(contract.operationClassificationOther)
        txtEntered.Text = If(contract.id = 0, "", contract.enteredBy & " " & contract.enteredDate.ToShortDateString)
        txtEdited.Text = If(contract.id = 0, "", contract.editedBy & " " & contract.editedDate.ToShortDateString)
        ' The client fields come from contract.customer, the same object that GetUserEdits writes
        ' them back into.
        _ShowClient(client)
        _loads = If(contract.id = 0, New List(Of Logic.ContractLoad), Logic.ContractLoad.ListFor(contract.id))
        _RefreshLoads()
        ' Validation runs last, so onValidation is told about the client just selected for this
        ' contract.
        _Validate()
    End Sub

    ''' <summary>The client's own fields (USDOT, type, carrier flags, notes).</summary>
    Private Sub _ShowClient(client As Logic.Customer)
        txtDot.Text = client.DOTNumber
        ' Type id 0 shows blank; any other id builds a CustomerClientType from it to get the name.
        txtClientType.Text = If(client.clientTypeID = 0, "", New Logic.CustomerClientType(client.clientTypeID).name)
        chkHazmat.Checked = client.hasmat
        chkTanker.Checked = client.tanker
        chkPassenger.Checked = client.passengerCarrier
        txtNotes.Text = client.notes
    End Sub

    Public Sub GetUserEdits()
        ' Copies every box back into _contract and its customer without saving anything, so
        ' SetValues must have run first to set _contract. The commodity ids go to _commodities,
        ' not to the contract.
        _contract.customerID = ddlClient.SelectedId
        _contract.status = ddlStatus.Text
        _contract.contractManagerID = ddlContractManager.SelectedId
        _contract.dbaName = txtDbaName.Text
        _contract.safetyRating = ddlSafetyRating.Text
        _contract.isEmploymentAgency = chkIsAgency.Checked
        _contract.billTo = txtBillTo.Text
        _contract.address1 = txtAddress1.Text
        _contract.address2 = txtAddress2.Text
        _contract.city = txtCity.Text
        _contract.state = ddlState.Text
        _contract.zip = txtZip.Text
        _contract.contact = txtContact1.Text
        _contract.primaryContactTitle = txtContact1Title.Text
        _contract.primaryContactEmail = txtContact1Email.Text
        _contract.primaryContactAddress = txtContact1Address.Text
        _contract.primaryContactCity = txtContact1City.Text
        _contract.primaryContactState = ddlContact1State.Text
        _contract.primaryContactZip = txtContact1Zip.Text
        _contract.primaryContactPhone1 = txtContact1Phone1.Text
        _contract.primaryContactPhone2 = txtContact1Phone2.Text
        _contract.primaryContactPhone1Type = ddlContact1Phone1.Text
        _contract.primaryContactPhone2Type = ddlContact1Phone2.Text
        _contract.secondaryContact = txtContact2.Text
        _contract.secondaryContactTitle = txtContact2Title.Text
        _contract.secondaryContactEmail = txtContact2Email.Text
        _contract.secondaryContactAddress = txtContact2Address.Text
        _contract.secondaryContactCity = txtContact2City.Text
        _contract.secondaryContactState = ddlContact2State.Text
        _contract.secondaryContactZip = txtContact2Zip.Text
        _contract.secondaryContactPhone1 = txtContact2Phone1.Text
        _contract.secondaryContactPhone2 = txtContact2Phone2.Text
        _contract.secondaryContactPhone1Type = ddlContact2Phone1.Text
        _contract.secondaryContactPhone2Type = ddlContact2Phone2.Text
        ' Every numeric box goes through Logic.Conversion rather than a direct parse.
        _contract.ProjectedMileage = Logic.Conversion.ToDouble(txtProjectedMiles.Text)
        _contract.FMCSAAutoEnabled = chkFMCSAAutoEnabled.Checked
        ' Unchecked pickers become NullDate, matching the unset test in SetValues.
        _contract.FMCSAStartDate = If(dtFMCSAStartDate.Checked, dtFMCSAStartDate.Value.Date, Logic.DateExtensions.NullDate)
        _contract.TCSFMCSAUserName = txtTCSFMCSAUserName.Text
        _contract.TCSFMCSAPassword = txtTCSFMCSAPassword.Text
        _contract.MCNumber = txtMcNumber.Text
        _contract.EIN = txtEin.Text
        _contract.USDOTPIN = txtUSDOTPIN.Text
        _contract.FMCSAUserName = txtFMCSAUsername.Text
        _contract.FMCSAPassword = txtFMCSAPassword.Text
        _contract.activeDrivers = Logic.Conversion.ToInteger(txtActiveDrivers.Text)
        _contract.activeVehiclesTrucks = Logic.Conversion.ToInteger(txtActiveVehicles_Trucks.Text)
        _contract.activeVehiclesTrailers = Logic.Conversion.ToInteger(txtActiveVehicles_Trailers.Text)
        _contract.grossRevenue = Logic.Conversion.ToDouble(txtGrossRevenue.Text)
        _contract.grossRevenueDate = If(dtGrossRevenue.Checked, dtGrossRevenue.Value.Date, Logic.DateExtensions.NullDate)
        _contract.annualMileage = Logic.Conversion.ToDouble(txtAnnualMileage.Text)
        _contract.annualMileageDate = If(dtAnnualMileage.Checked, dtAnnualMileage.Value.Date, Logic.DateExtensions.NullDate)
        _contract.mileageBillFrom = txtMileageBillFrom.Text
        _contract.splitMileageWith = txtSplitMileageWith.Text
        _contract.carrierOperation = ddlCarrierOperation.Text
        _contract.householdGoods = chkHouseholdGoods.Checked
        _contract.reviewPortalDocs = chkReviewPortalDocs.Checked
        ' Joins the free-text "other" entries with ", ", the form _Others splits again on the next
        ' load.
        _contract.commoditiesHauledOther = String.Join(", ", ctlCommodityHauled.SelectedOthers)
        _contract.operationClassificationOther = String.Join(", ", ctlOperationClassification.SelectedOthers)
        _commodities.commodityHauledIds = ctlCommodityHauled.SelectedIds
        _commodities.operationClassificationIds = ctlOperationClassification.SelectedIds
        ' The client's USDOT, flags and notes are written onto the customer object held by the
        ' contract; SaveExtra saves it.
        Dim client = _contract.customer
        client.DOTNumber = txtDot.Text
        client.hasmat = chkHazmat.Checked
        client.tanker = chkTanker.Checked
        client.passengerCarrier = chkPassenger.Checked
        client.notes = txtNotes.Text
    End Sub

    ''' <summary>Saves the client's fields and the specialists' load once the window has saved the contract.</summary>
    Public Sub SaveExtra()
        ' All three saves are keyed by _contract.id. Nothing here catches an exception, so a
        ' failure in one skips the saves after it.
        _contract.customer.Save(Logic.User.current.username)
        Logic.ContractLoad.SaveFor(_contract.id, _loads)
        _commodities.Save(_contract.id)
    End Sub

    Private Function _Validate() As Boolean
        ' The only rule checked is that a client is chosen: SelectedId 0 marks the list
        ' "required".
        validator.SetError(ddlClient, If(ddlClient.SelectedId = 0, "required", Nothing))
        ' onValidation, when set, receives True when no error remains, on every call.
        If _onValidation IsNot Nothing Then _onValidation.Invoke(Not validator.HasErrors)
        Return Not validator.HasErrors
    End Function

    Private Sub _RefreshLoads()
        gvLoad.Rows.Clear()
        For Each item In _loads
            ' Each row holds a leading 0, the specialist id, the specialist's name looked up among
            ' ddlLoadSpecialist's items by value (Nothing when absent), load, overnight and
            ' travel, then three blanks. Row order equals list order, which Update and Delete rely
            ' on.
            gvLoad.Rows.Add(0, item.specialistId, ddlLoadSpecialist.Items.Cast(Of ListItem).Where(Function(i) i.Value = item.specialistId).Select(Function(i) i.Text).FirstOrDefault,
                            item.load, item.overnight, item.travel, "", "", "")
        Next
        ' The totals are sums of hours over every row, so 1.5 and 2.25 give 3.75.
        txtLoadtotal.Text = _loads.Sum(Function(item) item.load).ToString
        txtOvernightTotal.Text = _loads.Sum(Function(item) item.overnight).ToString
        txtTravelTotal.Text = _loads.Sum(Function(item) item.travel).ToString
    End Sub

    Private Function _EditedLoad() As Logic.ContractLoad
        ' Minutes are turned into fractions of an hour: 1 hour and 30 minutes gives 1 + 30/60 =
        ' 1.5. Overnight is taken as entered.
        Return New Logic.ContractLoad With {.specialistId = ddlLoadSpecialist.SelectedId,
            .load = Logic.Conversion.ToDouble(txtLoadHours.Text) + Logic.Conversion.ToDouble(txtLoadMinutes.Text) / 60,
            .overnight = Logic.Conversion.ToDouble(txtOvernight.Text),
            .travel = Logic.Conversion.ToDouble(txtTravelHours.Text) + Logic.Conversion.ToDouble(txtTravelMinutes.Text) / 60}
    End Function

    Private Sub btnNewLoad_Click(sender As Object, e As EventArgs) Handles btnNewLoad.Click
        ' Without a chosen specialist no row is added.
        If ddlLoadSpecialist.SelectedId = 0 Then Return
        _loads.Add(_EditedLoad())
        _RefreshLoads()
    End Sub

    Private Sub btnUpdateLoad_Click(sender As Object, e As EventArgs) Handles btnUpdateLoad.Click
        If gvLoad.CurrentRow Is Nothing OrElse ddlLoadSpecialist.SelectedId = 0 Then Return
        ' Replaces the list entry at the grid's current row index, which works because
        ' _RefreshLoads rebuilds the grid in list order.
        _loads(gvLoad.CurrentRow.Index) = _EditedLoad()
        _RefreshLoads()
    End Sub

    Private Sub btnDeleteLoad_Click(sender As Object, e As EventArgs) Handles btnDeleteLoad.Click
        If gvLoad.CurrentRow Is Nothing Then Return
        ' Removes by the same row-to-list index, then rebuilds the grid and totals.
        _loads.RemoveAt(gvLoad.CurrentRow.Index)
        _RefreshLoads()
    End Sub

    Private Sub ddlLoadSpecialist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlLoadSpecialist.SelectedIndexChanged
        ' Keeps New disabled until a specialist is picked, matching the guard in btnNewLoad_Click.
        btnNewLoad.Enabled = ddlLoadSpecialist.SelectedId <> 0
    End Sub

    Private Sub ddlClient_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlClient.SelectedIndexChanged
        ' Before the first SetValues there is no contract, and list changes are ignored.
        If _contract Is Nothing Then Return
        ' Shows the picked client's own fields from a Customer built from its id. The contract's
        ' customerID changes only in GetUserEdits.
        _ShowClient(New Logic.Customer(ddlClient.SelectedId))
        _Validate()
    End Sub

    Private Sub ddlStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlStatus.SelectedIndexChanged
    End Sub

    Private Sub ddlContractManager_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlContractManager.SelectedIndexChanged
    End Sub

    ''' <summary>Lets the user move a saved contract to another client.</summary>
    Private Sub btnEnable_Click(sender As Object, e As EventArgs) Handles btnEnable.Click
        ' Only re-enables the list; the new client is stored when the window next calls
        ' GetUserEdits.
        ddlClient.Enabled = True
    End Sub

    Private Sub btnSave_Click_1(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A late-bound call to a method named Save on the hosting form, so saving goes through the
        ' window rather than through this control.
        CallByName(Me.FindForm(), "Save", CallType.Method)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' An unsaved contract (id 0) has nothing to delete.
        If _contract Is Nothing OrElse _contract.id = 0 Then Return
        Using prompt As New YesNoPrompt
            prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this contract?", Me.FindForm())
            ' Any choice other than yes stops here, before Delete is called.
            If prompt.choice = False Then Return
        End Using
        Try
            _contract.Delete()
            ' The window closes only after Delete returns. If it throws, the window stays open and
            ' the error is shown.
            Me.FindForm().Close()
        Catch ex As Exception
            Me.HandleException("Error deleting the contract.", ex)
        End Try
    End Sub

    Private Sub btnMarkAllDocsReviewed_Click(sender As Object, e As EventArgs) Handles btnMarkAllDocsReviewed.Click
        ' Documents belong to a saved contract, so id 0 does nothing.
        If _contract Is Nothing OrElse _contract.id = 0 Then Return
        Try
            _contract.MarkAllDocsReviewed(Logic.User.current.username)
            ' The label is recounted through the contract after marking rather than simply set to
            ' zero.
            lblDocsToBeSorted.Text = _contract.CountDocsToReview() & " document(s) to be reviewed"
        Catch ex As Exception
            Me.HandleException("Error marking the documents reviewed.", ex)
        End Try
    End Sub

    Private Sub ctlCommodityHauled_Load(sender As Object, e As EventArgs) Handles ctlCommodityHauled.Load
    End Sub

    Private Sub txtContact2Phone3_Load(sender As Object, e As EventArgs) Handles txtContact2Phone3.Load
    End Sub
End Class
