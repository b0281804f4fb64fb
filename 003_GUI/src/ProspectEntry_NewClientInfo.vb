' A user control that edits a Prospect's new-client billing, mileage, contact and service-item
' fields. Initialize loads the four dropdowns on a thread pool and adds the items on the UI
' thread. SetValues stores the prospect, copies its fields into the controls and reports validity
' through onValidation. GetUserEdits writes the control values back into that same prospect
' object. When the user changes the billing start date or partner agreement, the minimum term
' expiry is recalculated, and the lead source dropdown follows ProspectSource creation, deletion
' and update events.
Imports Logic

Public Class ProspectEntry_NewClientInfo


    ''' <summary>
    ''' Called by _Validate with True when the validator reports no errors; the host assigns it to
    ''' learn whether this tab's data is acceptable.
    ''' </summary>
    Public Delegate Sub OnValidationDelegate(isValid As Boolean)
    Public Property onValidation As OnValidationDelegate

    Private _prospect As Prospect

    ''' <summary>
    ''' The three handlers below keep ddlLeadSource in step with lead sources that are added,
    ''' removed or renamed while this control is open.
    ''' </summary>
    Private WithEvents _eventsPS As New ProspectSource.DataEventing 'ProspectSources
    ''' <summary>
    ''' Set while _FillClient writes controls, so the ValueChanged and SelectedIndexChanged handlers
    ''' do not call SetMinBillingTerm and overwrite the prospect's stored MinTermExpire with a
    ''' recalculated one.
    ''' </summary>
    Private Updating As Boolean = False

    Private Sub _eventsPS_Creation(id As Integer, name As String) Handles _eventsPS.Creation
        ddlLeadSource.AddItem(id, name)
    End Sub

    Private Sub _eventsPS_Deletion(id As Integer) Handles _eventsPS.Deletion
        ddlLeadSource.RemoveId(id)
    End Sub

    Private Sub _eventsPS_Update(id As Integer, name As String) Handles _eventsPS.Update
        ddlLeadSource.UpdateItem(id, name)
    End Sub

    ''' <summary>
    ''' Detaches the lead source handlers when the parent form closes, so later lead source events
    ''' no longer reach this control's dropdown.
    ''' </summary>
    Private Sub Parent_FormClosing(sender As Object, e As System.EventArgs)
        RemoveHandler ProspectSource.DataEventing.Creation, AddressOf _eventsPS_Creation
        RemoveHandler ProspectSource.DataEventing.Deletion, AddressOf _eventsPS_Deletion
        RemoveHandler ProspectSource.DataEventing.Update, AddressOf _eventsPS_Update


    End Sub


    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' At design time there is no running parent form whose closing can be hooked.
        If Me.DesignMode Or System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then Exit Sub
        AddHandler Me.ParentForm.FormClosing, AddressOf Parent_FormClosing

    End Sub

    Private Sub ddlLeadSource_SelectedIndexChanged() Handles ddlLeadSource.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Needs SetValues to have run first, because it writes into the stored _prospect rather than a
    ''' new object. Dates pass through Unclip to pair with the Clip applied in _FillClient. Service
    ''' items are rebuilt as new Prospect.ServiceItemData objects from the list's current rows.
    ''' </summary>
    Public Sub GetUserEdits()
        With _prospect
            .soldByID = ddlSoldBy.SelectedId
            .sourceID = ddlLeadSource.SelectedId
            .PartnerAgreementID = ddlPartnerAgreement.SelectedItem.Value
            .reference = txtReference.Text
            .billPeriodID = ddlBillPeriod.SelectedId
            .bmsFee = txtBmsFee.Value
            .hourlyRate = txtHourlyRate.Value
            .paidAmountAtSigning = txtSetupfee.Value
            .billingStartDate = dtBillingStart.Value.Unclip
            .MinTermExpire = dtMinTermExpire.Value.Unclip
            .creditCardAuth = ddlCardAuth.Text
            .mileageBillFrom = txtMileageFrom.Text
            .splitMileageWith = txtMileageSplit.Text
            .projectedMilesPerVisit = txtMileageProjected.Value
            .billingPOC = txtBillingPOC.Text
            .derName = txtDerName.Text
            .derEmail = txtDerEmail.Text
            .derTitle = txtDerTitle.Text
            .derPhone = txtDerPhone.Text
            .serviceItems = lstServiceItems.Items.Select(
                Function(item) New Prospect.ServiceItemData With {
                    .id = item.Id,
                    .EditedBy = item.EditedBy,
                    .EditedDate = item.EditedDate,
                    .Checked = item.Checked
                }).ToList()

        End With
    End Sub


    ''' <summary>
    ''' Runs the list queries on the thread pool so the UI does not block. It adds the items through
    ''' Invoke because the controls must be changed on the thread that created them.
    ''' </summary>
    Public Sub Initialize(threadPool As ThreadPool)

        threadPool.Enqueue(
         Sub()

             ' A blank ListItem goes first in each list, so a dropdown can show no choice for an
             ' unset ID.
             Dim soldBys = {New ListItem()}.Concat(
                 Employee.ListOBDAVIOEmployees.Select(
                     Function(emp) New ListItem(emp.Value, emp.Key))).ToArray()

             Dim billPeriods = {New ListItem()}.Concat(
                 ServiceContractBillPeriod.List().Select(
                     Function(period) New ListItem(period.Value, period.Key))).ToArray()

             Dim leadSources = {New ListItem()}.Concat(
                 ProspectSource.List().Select(
                     Function(source) New ListItem(source.Value, source.Key))).ToArray()
             Dim partnerAgreements = {New ListItem()}.Concat(
                PartnerAgreement.List().Select(
                     Function(agreement) New ListItem(agreement.Value, agreement.Key))).ToArray()

             Invoke(Sub()

                        ddlSoldBy.Items.AddRange(soldBys)
                        ddlLeadSource.Items.AddRange(leadSources)
                        ddlPartnerAgreement.Items.AddRange(partnerAgreements)
                        ddlBillPeriod.Items.AddRange(billPeriods)


                    End Sub)
         End Sub)

    End Sub

    ''' <summary>
    ''' The order matters: the prospect is stored, then the controls are filled, and only then is
    ''' validity reported to onValidation.
    ''' </summary>
    Public Sub SetValues(prospect As Prospect)
        _prospect = prospect

        _FillClient()

        _Validate()

    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
    End Sub

    Private Sub _FillClient()
        Updating = True
        With _prospect
            ddlSoldBy.SelectId(.soldByID, True)
            ddlLeadSource.SelectId(.sourceID, True)
            ddlBillPeriod.SelectId(.billPeriodID, True)
            txtReference.Text = .reference
            txtBmsFee.Value = .bmsFee
            txtHourlyRate.Value = .hourlyRate
            txtSetupfee.Value = .paidAmountAtSigning
            dtBillingStart.Value = .billingStartDate.Clip()
            dtMinTermExpire.Value = .MinTermExpire.Clip()
            ddlCardAuth.Text = .creditCardAuth
            txtMileageFrom.Text = .mileageBillFrom
            txtMileageSplit.Text = .splitMileageWith
            txtBillingPOC.Text = .billingPOC
            ddlPartnerAgreement.SelectId(CInt(.PartnerAgreementID), True)
            txtMileageProjected.Value = JR.GetValue(.projectedMilesPerVisit)
            txtDerName.Text = .derName
            txtDerEmail.Text = .derEmail
            txtDerTitle.Text = .derTitle
            txtDerPhone.Text = .derPhone
            lstServiceItems.Items =
                .serviceItems.Select(
                    Function(item) New ServiceItemsList.ServiceItemData With {
                        .Id = item.id,
                        .EditedBy = item.EditedBy,
                        .EditedDate = item.EditedDate,
                        .Checked = item.Checked
                    }).ToList()

            ' Reassigned on every fill, after Items is replaced.
            lstServiceItems.DisabledItems = {"Crash Response Requested (Where Available)"}.ToList()

        End With
        Updating = False
    End Sub

    ''' <summary>
    ''' Invokes the callback only when a host has assigned one.
    ''' </summary>
    Private Sub _Validate()

        validator.Clear()

        If Not onValidation Is Nothing Then
            onValidation.Invoke(Not validator.HasErrors)
        End If


    End Sub

    ''' <summary>
    ''' Only user changes recompute the term. Changes made while _FillClient is running are ignored.
    ''' </summary>
    Private Sub dtBillingStart_ValueChanged(sender As Object, e As EventArgs) Handles dtBillingStart.ValueChanged

        If Not Updating Then
            SetMinBillingTerm()
        End If

    End Sub

    ''' <summary>
    ''' Requires ParentForm to be a ProspectEntry, because it reads the client type from that form's
    ''' prospect info tab. For example, if the client type says "Partner Setting or 1 Year", the
    ''' partner agreement's term is "2 Years" and billing starts in March of year N, the expiry
    ''' becomes March of year N+2. An unrecognized term, or no selected partner agreement, leaves
    ''' dtMinTermExpire unchanged.
    ''' </summary>
    Public Sub SetMinBillingTerm()

        Dim prospectClientTypeID As Long = 0
        ' With no client type selected, the ID stays 0 and the method changes nothing.
        If Not CType(ParentForm, ProspectEntry).tabProspectInfo_Contents.ddlClientType.SelectedIndex < 0 Then
            prospectClientTypeID = CType(ParentForm, ProspectEntry).tabProspectInfo_Contents.ddlClientType.SelectedItem.value
        End If

        If prospectClientTypeID > 0 Then

            Dim newClientType As New CustomerClientType(prospectClientTypeID)

            If newClientType.minTermExpire = "None" Or newClientType.minTermExpire = "" Then

                ' "None" or an empty setting means no minimum term, shown as a fixed far-future
                ' date.
                dtMinTermExpire.Value = "9/9/9998"
            ElseIf newClientType.minTermExpire = "Partner Setting or 1 Year" And ddlPartnerAgreement.SelectedIndex >= 0 Then

                Dim minTerm As String = PartnerAgreement.GetMinTerm(ddlPartnerAgreement.SelectedItem.Value)

                If minTerm = "None" Then
                    dtMinTermExpire.Value = "9/9/9998"
                ElseIf minTerm = "" Or minTerm = "1 Year" Then
                    dtMinTermExpire.Value = DateAdd(DateInterval.Year, 1, dtBillingStart.Value)
                ElseIf minTerm = "2 Years" Then
                    dtMinTermExpire.Value = DateAdd(DateInterval.Year, 2, dtBillingStart.Value)
                ElseIf minTerm = "3 Years" Then
                    dtMinTermExpire.Value = DateAdd(DateInterval.Year, 3, dtBillingStart.Value)
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' The same guard as the billing start handler applies here.
    ''' </summary>
    Private Sub ddlPartnerAgreement_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlPartnerAgreement.SelectedIndexChanged

        If Not Updating Then
            SetMinBillingTerm()
        End If

    End Sub




End Class
