' Applies a permission lookup to the main window. Each menu item is enabled, disabled or hidden
' according to the answer for a fixed permission text, and the same lookup is then passed to every
' open form. The area over the MDI client gets either a dashboard or a centred company logo.
' UpdatePerPermissions also starts the two timers, fetches the automation server status once,
' rebuilds CAMSReportingSetup from the cached company settings and marks the status label when the
' connection string names a test database. After the dashboard-or-logo step, one of _logo and
' _dashboard is set and the other has been removed from Controls, disposed and cleared. The
' handlers that follow open forms in three ways: through ShowNormal, through ShowModal with this
' window as owner, or by setting MdiParent and calling Show, usually followed by BringToFront.
Imports Logic
Imports obviVio

Partial Public Class MDI

#Region "Form Specific Functions"
''' <summary> Update the permissions in the form, updates in all open forms. </summary>
Public Sub UpdatePerPermissions(ByVal permFunc As Func(Of String, Boolean))
  ' Each line asks permFunc about one literal permission text and copies the answer into a menu
  ' item, so the text must match the name permFunc recognises exactly. The same text is asked many
  ' times, as "Administrative Item Entry/Edit" is here and on many lines below, so permFunc runs
  ' once per use and must give the same answer each time within one update.
  optAdministrative_ClientCarrierTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_ClientContactTaskTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_ClientContactTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  ' VB Or on Booleans evaluates both calls and enables the item if either is true. With "Client
  ' Entry/Edit" False and "Client View" True the item is enabled, so a view-only user can still
  ' open client entry.
  optAdministrative_ClientEntry.Enabled = permFunc.Invoke("Client Entry/Edit") Or permFunc.Invoke("Client View")
  optAdministrative_ClientServiceTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_ClientTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  ' Client and driver web accounts are gated separately, so a user can be given one without the
  ' other.
  optAdministrative_Web_ClientWebAccountEntry.Enabled = permFunc.Invoke("Client Web Account Entry/Edit")
  optAdministrative_Web_DriverWebAccountEntry.Enabled = permFunc.Invoke("Driver Web Account Entry/Edit")
  optAdministrative_CommodityHauledEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_OperationClassification.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_ContractEndReasonEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_DrugAlcoholTestTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  ' User entry follows the employee editing permission, not the shared administrative item
  ' permission used by the neighbouring lookup-table entries.
  optAdministrative_UserEntry.Enabled = permFunc.Invoke("Employee Entry/Edit")
  optAdministrative_EmployTimeTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_OnsiteContractReportTemplate.Enabled = permFunc.Invoke("Onsite Contract Report Edit")
  optAdministrative_PartnerAgreementEntry.Enabled = permFunc.Invoke("Partner Agreement Entry/Edit")
  optAdministrative_ProspectActionEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_ProspectSourceEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_RegistrationDocumentTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_TrainingTopicEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_UnmatchedMVRs.Enabled = permFunc.Invoke("Edit Unmatched MVR")
  optAdministrative_UserPermissionTemplateEntry.Enabled = permFunc.Invoke("User Permission Template Entry/Edit")
  optAdministrative_VehicleMakeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_VehicleTireSizeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_VehicleTypeEntry.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optAdministrative_DocSubCatEntryEdit.Enabled = permFunc.Invoke("Document Subcategory Entry/Edit")
  optAdministrative_EmployerEntryEdit.Enabled = permFunc.Invoke("Employer Entry/Edit")
  optAdminEDLEntryEdit.Enabled = permFunc.Invoke("ELD Entry/Edit")
  GoogleAPISetupToolStripMenuItem1.Enabled = permFunc.Invoke("Google API Setup")
  GoogleAPISyncToolStripMenuItem.Enabled = permFunc.Invoke("Google API Sync")
  optAdmin_TaskAssignment.Enabled = permFunc.Invoke("Task Assignment Entry")
  optAdmin_ImportDrivers.Enabled = permFunc.Invoke("Driver XLSX Import")
  optAdmin_ImportVehicles.Enabled = permFunc.Invoke("Vehicle XLSX Import")
  optAdminServiceContractParentChildSetupToolStripMenuItem.Enabled = permFunc.Invoke("Service Contract Parent/Child Setup")
  ErrorCodeLookupToolStripMenuItem.Enabled = permFunc.Invoke("Error Code Lookup")
  optAdmin_EmailsSent.Enabled = permFunc.Invoke("Automation Server - Emails Sent")
  optSuperVisionMVRTypeEntryEdit.Enabled = permFunc.Invoke("Administrative Item Entry/Edit")
  optVendorDA_UpdateLatLong.Enabled = permFunc.Invoke("Administrative Update Vendor Lat/Long")
  ' Both service agreement template items share one permission, so granting it enables both menu
  ' entries together.
  ServiceAgreementTemplateEntryEditToolStripMenuItem.Enabled = permFunc.Invoke("Service Agreement Template Entry/Edit")
  ServiceAgreementTemplateEntryEditNewToolStripMenuItem.Enabled = permFunc.Invoke("Service Agreement Template Entry/Edit")
  optIncidentCodePointEntryEdit.Enabled = permFunc.Invoke("Incident Code Point Entry/Edit")
  optIncidentCodePointByContract.Enabled = permFunc.Invoke("Incident Code Point By Contract")
  ' The calendar navigator follows the event entry permission, so a user cannot browse events
  ' without being allowed to edit them.
  optCalendar_EventEntry.Enabled = permFunc.Invoke("Calendar Event Entry/Edit")
  optCalendar_Navigator.Enabled = permFunc.Invoke("Calendar Event Entry/Edit")
  ' optDev is shown or hidden rather than enabled, and it depends only on
  ' User.current.isDeveloper. permFunc plays no part, so passing a different lookup cannot reveal
  ' or hide it.
  optDev.Visible = User.current.isDeveloper

  ' The old and new document manager items have separate permissions, so either can be offered
  ' without the other.
  optDocumentManagerOld.Enabled = permFunc.Invoke("Document Manager")
  optDocumentManagerNew.Enabled = permFunc.Invoke("Document Manager - New")
  optSC_DACHQueryFileImport.Enabled = permFunc.Invoke("DACH Query File Import")
  optDrugRandomizer_MultipleSelection.Enabled = permFunc.Invoke("Drug Randomizer")
  optDrugRandomizer_Navigator.Enabled = permFunc.Invoke("Drug Randomizer Navigator")
  optDrugRandomizer_ProfileEntry.Enabled = permFunc.Invoke("Drug Randomizer Profile Entry/Edit")
  optDrugRandomizer_Selection.Enabled = permFunc.Invoke("Drug Randomizer")
  optEmployeeTime_Entry.Enabled = permFunc.Invoke("Employee Time Entry/Edit")
  optEmployeeTime_Navigator.Enabled = permFunc.Invoke("Employee Time Navigator")
  ' Automation server settings and company settings share "Company Info", so granting it enables
  ' both.
  optFile_AutomationServerSettings.Enabled = permFunc.Invoke("Company Info")
  optFile_CompanySettings.Enabled = permFunc.Invoke("Company Info")
  optFinancial_BillingNavigator.Enabled = permFunc.Invoke("Billing Navigator")
  optFinancial_BillingNavigatorLiveMVR.Enabled = permFunc.Invoke("Billing Navigator")
  optFinancial_CreateEarlyPayCredits.Enabled = permFunc.Invoke("Create Early Pay Credits")
  optFinancial_QBSync.Enabled = permFunc.Invoke("QB Sync")
  ' The customer pricing report follows "Client Entry/Edit" alone. A user holding only "Client
  ' View" therefore gets it disabled, even though client entry itself is enabled for them.
  optReports_Financial_CustomerPricing.Enabled = permFunc.Invoke("Client Entry/Edit")
  optReports_Financial_InvoiceDetail.Enabled = permFunc.Invoke("Report - Invoice Detail")
  optReports_EmployeeReports_EmployeeActivityReport.Enabled = permFunc.Invoke("Report - Employee Activity")
  optReports_EmployeeReports_TimeReport.Enabled = permFunc.Invoke("Report - Employee Time")
  optReports_EmployeeReports_PermissionsDetail.Enabled = permFunc.Invoke("Report - Employee Permission Detail")
  optReports_ManagementReports_ClientManagementReport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ClientManagementNewReport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ClientValuation.Enabled = permFunc.Invoke("Report - Client Valuation Report")
  optReports_ManagementReports_ContractManagerRevenueReport.Enabled = permFunc.Invoke("Report - Contract Management Revenue Report")
  optReports_ManagementReports_ClientContactReport.Enabled = permFunc.Invoke("Report - Client Contact Report")
  optReports_ManagementReports_ClientContactExportReport.Enabled = permFunc.Invoke("Report - Client Contact Report")
  ' Client services, all six contract status report variants and the tier 1 customer report reuse
  ' "Report - Client Management Report", so one grant enables every one of them.
  optReports_ManagementReports_ClientServicesReport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractStatusReport_ByClient.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractStatusReport_ByDate.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractStatusReport_ByStatus.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractStatusReport_ByClientExport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractStatusReport_ByDateExport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractStatusReport_ByStatusExport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optTier1CustomerReport.Enabled = permFunc.Invoke("Report - Client Management Report")
  optReports_ManagementReports_ContractLoadReport.Enabled = permFunc.Invoke("Report - Contract Load & Overnight Report")
  optReports_ManagementReports_HAZMATExpiringReport.Enabled = permFunc.Invoke("Report - HAZMAT Expiring")
  ' Vendor export is gated by the vendor editing permission, not by a report permission.
  optReports_ManagementReports_VendorExport.Enabled = permFunc.Invoke("Vendor Entry/Edit")
  optReports_Prospects_ListingActive.Enabled = permFunc.Invoke("Report - Sales Leads Listing")
  optReports_Prospects_ListingAll.Enabled = permFunc.Invoke("Report - Sales Leads Listing")
  ' Both audit detail reports use the same edit-or-view rule as service contract entry and the
  ' service contract navigator further down.
  optReports_AuditReports_DriverDetail.Enabled = permFunc.Invoke("Service Contract Entry/Edit") Or permFunc.Invoke("Service Contract View")
  optReports_AuditReports_VehicleDetail.Enabled = permFunc.Invoke("Service Contract Entry/Edit") Or permFunc.Invoke("Service Contract View")
  optReports_DrugAlcoholRandomizer_RandomCompliance.Enabled = permFunc.Invoke("Drug Randomizer Program Compliance Report")
  optReports_DrugAlcoholRandomizer_ParticipationSummary.Enabled = permFunc.Invoke("Drug Randomizer Program Participation Summary Report")
  optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Enabled = permFunc.Invoke("Drug Randomizer Program Participation Summary Report")
  optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Enabled = permFunc.Invoke("Report - Drug Pool Profile Listing")
  optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Enabled = permFunc.Invoke("Report - Drug Pool Eligibility")
  optReports_DrugAlcoholRandomizer_PositiveTestReport.Enabled = permFunc.Invoke("Report - Positive Drug Test")
  optReports_DriverReports_DriverPrequal.Enabled = permFunc.Invoke("Driver Prequalification Report")
  optReports_DriverReports_DriverCDLSuspendedReport.Enabled = permFunc.Invoke("Driver CDL Suspended Report")
  optReports_DriverReports_DriverPreQualStatusReport.Enabled = permFunc.Invoke("Report - Driver PreQual Status")
  optReports_DriverReports_DriverPreQualStatusReportExport.Enabled = permFunc.Invoke("Report - Driver PreQual Status")
  optReports_DriverReports_NewDriverPrequalReport.Enabled = permFunc.Invoke("Report - Driver PreQual Status")
  optReports_CAMSDriverDataReport.Enabled = permFunc.Invoke("Report - CAMS Driver Data")
  optReports_CalendarReport.Enabled = permFunc.Invoke("Report - Calendar")

  ClientLossReportToolStripMenuItem.Enabled = permFunc.Invoke("Report - Client Loss Report")
  ClientResidualServicesReportToolStripMenuItem.Enabled = permFunc.Invoke("Report - Client Residual Services Report")
  optReports_ClientAttritionReport.Enabled = permFunc.Invoke("Report - Client Attrition Report")
  optReport_LiveMVR.Enabled = permFunc.Invoke("Report - LiveMVR Listing Report")
  optReports_PartnerAgreementReport.Enabled = permFunc.Invoke("Report - Partner Agreement Report")
  optReport_ClientRegistrationDocumentsToolStripMenuItem.Enabled = permFunc.Invoke("Report - Client Reg Doc Listing Report")
  optReport_ClientIRPIFTAToolStripMenuItem.Enabled = permFunc.Invoke("Report - Client IRP/IFTA Listing Report")
  optGARVINEXVendorAuditReport2.Enabled = permFunc.Invoke("Report - GARVINEX Vendor Audit Report")

  optDocMgrLogReport.Enabled = permFunc.Invoke("Report - Document Manager Log")
  ' Sales lead entry uses the edit-or-view pattern, so view-only users can still open it.
  optProspects_Entry.Enabled = permFunc.Invoke("Sales Lead Entry/Edit") Or permFunc.Invoke("Sales Lead View")
  optSalesNavigator.Enabled = permFunc.Invoke("Sales Navigator")
  optServiceContracts_Entry.Enabled = permFunc.Invoke("Service Contract Entry/Edit") Or permFunc.Invoke("Service Contract View")
  ' The mass update has its own permission, apart from the log book tracker it belongs to.
  optServiceContracts_HOSMassUpdate.Enabled = permFunc.Invoke("Log Book Tracker - Mass Update")
  optServiceContracts_HoursOfService.Enabled = permFunc.Invoke("Log Book Tracker")
  optServiceContracts_Navigator.Enabled = permFunc.Invoke("Service Contract Entry/Edit") Or permFunc.Invoke("Service Contract View")
  optServiceContracts_TrainingMassEntry.Enabled = permFunc.Invoke("Training Mass Entry")
  optVendorNetwork_CollectionSiteSearchNew.Enabled = permFunc.Invoke("Collection Site Search")
  optVendorNetwork_ProcessI3Bill.Enabled = permFunc.Invoke("obviVio Invoice Process")
  optVendorNetwork_ProcessVendorBill.Enabled = permFunc.Invoke("Process File From Vendor")
  optVendorNetwork_VendorEntry.Enabled = permFunc.Invoke("Vendor Entry/Edit")
  optVendorNetwork_ProcessSuperVision.Enabled = permFunc.Invoke("Process Supervision File")
  optReports_Financial_CustomerPricing.Enabled = permFunc.Invoke("Client Entry/Edit")

  ' This item is hidden rather than greyed out when the permission is missing.
  MVRDACHNavigatorToolStripMenuItem.Visible = permFunc.Invoke("ServiceContracts-MVRDACHNavigator")

  ChangeLogToolStripMenuItem.Enabled = permFunc.Invoke("View Change Log")
  ' Automatic and manual imports share "FMCSA Import", so they are always enabled or disabled
  ' together.
  optFMCSAImport.Enabled = permFunc.Invoke("FMCSA Import")
  optFMCSAImportManual.Enabled = permFunc.Invoke("FMCSA Import")
  optClientStaffImport.Enabled = permFunc.Invoke("Client Staff Import")

  optSCMapBuilder.Enabled = permFunc.Invoke("Google Map Builder")
  FollowUpTestingNavigatorToolStripMenuItem.Enabled = permFunc.Invoke("Follow-Up Testing Navigator")
  optFinancial_ProcessCustomerCCFees.Enabled = permFunc.Invoke("Customer CC Fee Import")
  ' Once the MDI's own items are set, the same delegate goes to every form open in the
  ' application, so those windows are refreshed with identical answers. Forms opened after this
  ' loop are not touched by this call.
  For Each frm As Form In Application.OpenForms
    frm.UpdatePerPermissions(permFunc)
  Next

  ' OrElse stops at the permission check. With "Dashboard" granted, the company settings are not
  ' read here and the dashboard is used. Without it, the dashboard is still used unless the cached
  ' company flag tested here is True, which is the only case that shows the logo.
  If permFunc.Invoke("Dashboard") OrElse Not CompanySettings.LoadCached().isOBDAVIO Then
    'remove the logo
    If _logo IsNot Nothing Then
      ' The logo is taken out of Controls before it is disposed, and the field is cleared. This
      ' lets the Is Nothing test in the other branch rebuild it if the permissions change back.
      Controls.Remove(_logo)
      _logo.Dispose()
      _logo = Nothing
    End If

    ' The dashboard is built only once but is refreshed with the new permissions on every call,
    ' including when it already existed.
    If _dashboard Is Nothing Then _CreateDashboard()
    _dashboard.UpdatePerPermissions(permFunc)
  Else
    'remove the dashboard
    If _dashboard IsNot Nothing Then
      ' Controls.Remove is given WrappedControl rather than the wrapper itself. The field is
      ' cleared after Dispose so that a later call can build a new dashboard.
      Controls.Remove(_dashboard.WrappedControl)
      _dashboard.Dispose()
      _dashboard = Nothing
    End If

    If _logo Is Nothing Then _CreateLogo()
  End If

  ' Both timers start here, so neither runs before the first permission update. Setting Enabled to
  ' True again on later calls leaves them running.
  clkTimeUpdate.Enabled = True
  clkAutoServUpdate.Enabled = True
  ' The status is fetched once straight away instead of waiting for the first timer tick.
  _FetchAutoServStatus()

  Dim setting As CompanySettings = CompanySettings.LoadCached()
  ' The third address line joins city, state and zip as "city, state zip" after trimming any
  ' trailing hyphens and spaces from the zip. For example, city "Springfield", state "IL" and zip
  ' "62701- " give "Springfield, IL 62701". The setup is rebuilt on every call from the current
  ' connection string and company details.
  CAMSReportingSetup = New ReportingClass.SetupClass(Database.ConnectionString, setting.name, setting.address1, setting.city & ", " & setting.state & " " & setting.zip.TrimEnd("-"c, " "c), setting.phone)

  'display we are connected to the test db on the status bar
  If Database.ConnectionString.ToLower().Contains("_test") Then
    lblStatus.BackColor = Color.Yellow
    lblStatus.ForeColor = Color.Black
    lblStatus.Text = "You are connected to a Test Database."
  End If
End Sub
#End Region

    Private Sub _CreateDashboard()
        ' First needs the form to contain an MdiClient, which exists only while the form is an MDI
        ' container. With no MdiClient, First throws InvalidOperationException.
        Dim mdiClient = Controls.OfType(Of MdiClient).First()

        'with the dashboard we will anchor and set to the borders, but leave a small gap so we can visually see the MDI
        Dim borderWidth = CDbl(mdiClient.Width - mdiClient.ClientSize.Width) / 2.0
        ' The border on each side is half the difference between outer size and client size. Width
        ' 804 with ClientSize.Width 800 gives 2, so the dashboard starts 2 pixels in from the
        ' client's left edge and is 800 wide, leaving that border visible. CInt rounds halves to
        ' even, so an odd difference of 5 gives 2.5, which becomes 2 when added to a Left of 0.
        Dim borderHeight = CDbl(mdiClient.Height - mdiClient.ClientSize.Height) / 2.0

        ' Parent is the form, not the MdiClient, so the dashboard sits over the client area as a
        ' sibling control. Anchoring to all four edges keeps the same inset as the form resizes.
        _dashboard = New DashboardWrapper(Me)
        With _dashboard
            .Parent = Me
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .Top = CInt(mdiClient.Top + borderHeight)
            .Left = CInt(mdiClient.Left + borderWidth)
            .Height = CInt(mdiClient.Height - borderHeight * 2)
            .Width = CInt(mdiClient.Width - borderWidth * 2)
        End With
    End Sub

    ''' <summary>
    ''' The MdiClient is found by scanning Controls and taking the first match. The image comes from
    ''' the cached company settings, and the PictureBox is centred over the client area as it stands
    ''' when the logo is created.
    ''' </summary>
    Private Sub _CreateLogo()
        Dim mdiClient As MdiClient = Nothing
        For Each child As Object In Me.Controls
            If (TypeOf child Is MdiClient) Then
                mdiClient = CType(child, MdiClient)
                Exit For
            End If
        Next

        Dim logo = CompanySettings.LoadCached().logo
        Dim centerTop = mdiClient.Height / 2 + mdiClient.Top
        Dim centerLeft = mdiClient.Width / 2 + mdiClient.Left

        'create the logo wrapper
        _logo = New PictureBox
        With _logo
            .Parent = Me
            .Image = logo
            .Anchor = AnchorStyles.None
            ' VB "/" divides in floating point. With mdiClient.Top 24 and Height 600 the centre is
            ' 324, so a logo 100 pixels high gets Top 274. Left is worked out the same way from
            ' the widths.
            .Top = CInt(centerTop - logo.Height / 2)
            .Left = CInt(centerLeft - logo.Width / 2)
            ' Size is set last, but Top and Left were computed from the image size rather than the
            ' control's, so this order does not shift the box. With Anchor None the box keeps its
            ' position relative to the centre when the form resizes, instead of sticking to an
            ' edge.
            .Size = logo.Size
        End With
    End Sub

#Region "Handling Application-Wide Events Through Joined Methods"
    ''' <summary>
    ''' Shows Login through FormExtensions.ShowModal with this window as owner.
    ''' </summary>
    Private Sub _OnConnectionSet()
        FormExtensions.ShowModal(Login, Me)
    End Sub
#End Region

    ''' <summary>
    ''' These handlers use VB default form instances. A bare form name or a My.Forms reference
    ''' returns the same instance while it stays open and a new one after it is disposed, so
    ''' repeated clicks reuse an open window.
    ''' </summary>
    Private Sub DocumentManagerNewToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles optDocumentManagerNew.Click
        DocumentManagerMain_OBDAVIO.ShowNormal()
    End Sub

    Private Sub DocumentSubcategoryEntryEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optAdministrative_DocSubCatEntryEdit.Click
        DocumentManagerSubCatagoryEntryEdit.ShowNormal()
    End Sub

    Private Sub DocMigrationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocMigrationToolStripMenuItem.Click
        My.Forms.DocumentsMoveFromOldTableToNew.ShowNormal()
    End Sub

    Private Sub optDocMgrLogReport_Click(sender As Object, e As EventArgs) Handles optDocMgrLogReport.Click
        My.Forms.DocumentLogReportScreen.ShowNormal()
    End Sub

    Private Sub EmployerEntryEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optAdministrative_EmployerEntryEdit.Click
        EmployerEntry.ShowNormal()
    End Sub

    Private Sub FMCSAImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optFMCSAImport.Click
        ' MdiParent is set before Show so the form opens inside this window. BringToFront raises
        ' it when the default instance was already open behind other child windows.
        My.Forms.FMCSAAutoProcess.MdiParent = Me
        My.Forms.FMCSAAutoProcess.Show()
        My.Forms.FMCSAAutoProcess.BringToFront()
    End Sub

    Private Sub mainStatusStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mainStatusStrip.ItemClicked

    End Sub

    Private Sub GoogleCalendarSetupToolStripMenuItem_Click(sender As Object, e As EventArgs)
        My.Forms.GoogleCalendarSetup.MdiParent = Me
        My.Forms.GoogleCalendarSetup.Show()
        My.Forms.GoogleCalendarSetup.BringToFront()
    End Sub

    Private Sub clkStatusUpdate_Tick(sender As Object, e As EventArgs) Handles clkTimeUpdate.Tick

    End Sub

    Private Sub clkAutoServUpdate_Tick(sender As Object, e As EventArgs) Handles clkAutoServUpdate.Tick
    End Sub

    Private Sub GoogleAPISetupToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GoogleAPISetupToolStripMenuItem1.Click
        GoogleAPIConnectionSetup.MdiParent = Me
        GoogleAPIConnectionSetup.Show()
        GoogleAPIConnectionSetup.BringToFront()
    End Sub

    Private Sub GoogleAPISyncToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GoogleAPISyncToolStripMenuItem.Click
        My.Forms.GoogleAPISync.MdiParent = Me
        My.Forms.GoogleAPISync.Show()
        My.Forms.GoogleAPISync.BringToFront()
    End Sub

    Private Sub EmailTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailTestToolStripMenuItem.Click
        My.Forms.SendEmailTest.MdiParent = Me
        My.Forms.SendEmailTest.Show()
        My.Forms.SendEmailTest.BringToFront()

    End Sub

    Private Sub ObviVioBackgroundReportUpdateEntryToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles ObviVioBackgroundReportUpdateEntryToolStripMenuItem.Click
        ObviVioBackgroundReportEntry.ShowNormal()
    End Sub

    Private Sub MapBuilderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapBuilderToolStripMenuItem.Click
    End Sub

    Private Sub MapBuilderToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles optSCMapBuilder.Click
        MapBuilder.MdiParent = Me
        MapBuilder.Show()
        MapBuilder.BringToFront()
    End Sub

    Private Sub optAdministrative_OperationClassification_Click(sender As Object, e As EventArgs) Handles optAdministrative_OperationClassification.Click
        ' LoadNew runs after the form is shown, on every click, including when the default
        ' instance was already open.
        OperationClassificationEntry.ShowNormal()
        OperationClassificationEntry.LoadNew()
    End Sub

    Private Sub optReports_ClientValuation_Click(sender As Object, e As EventArgs) Handles optReports_ClientValuation.Click
        My.Forms.ClientValuationReportScreen.ShowModal(Me)
    End Sub

    Private Sub FollowUpTestingNavigatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FollowUpTestingNavigatorToolStripMenuItem.Click
        My.Forms.FollowUpTestNavigator.MdiParent = Me
        My.Forms.FollowUpTestNavigator.Show()
        My.Forms.FollowUpTestNavigator.BringToFront()
    End Sub

    Private Sub ClientManagementReportNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReports_ManagementReports_ClientManagementNewReport.Click
        ClientManagementNewReportScreen.ShowModal(Me)
    End Sub

    Private Sub TaskAssignmentEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optAdmin_TaskAssignment.Click
        TaskAssignmentsEntry.MdiParent = Me
        TaskAssignmentsEntry.Show()
        TaskAssignmentsEntry.BringToFront()
    End Sub

    Private Sub DACHQueryFileImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optSC_DACHQueryFileImport.Click
        My.Forms.DACHQueryFileImport.MdiParent = Me
        My.Forms.DACHQueryFileImport.Show()
        My.Forms.DACHQueryFileImport.BringToFront()
    End Sub

    Private Sub ParticipationSummaryReportByProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReports_DrugAlcoholRandomizer_ParticipationSummaryByProfile.Click
        DrugRandomizerProgramComplianceReportScreenByProfile.ShowModal(Me)
    End Sub

    Private Sub MapTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapTestToolStripMenuItem.Click
        GmapTest.MdiParent = Me
        GmapTest.Show()
        GmapTest.BringToFront()
    End Sub

    Private Sub CollectionSiteSurveyNewToolStripMenuItem_Click(sender As Object, e As EventArgs)
        CollectionSiteSearchNew.MdiParent = Me
        CollectionSiteSearchNew.Show()
        CollectionSiteSearchNew.BringToFront()
    End Sub

    Private Sub optVendorNetwork_CollectionSiteSearchNew_Click(sender As Object, e As EventArgs) Handles optVendorNetwork_CollectionSiteSearchNew.Click
        CollectionSiteSearchNew.ShowNormal()
    End Sub

    Private Sub optFinancial_BillingNavigatorLiveMVR_Click(sender As Object, e As EventArgs) Handles optFinancial_BillingNavigatorLiveMVR.Click
        My.Forms.BillingNavigator_LiveMVR.ShowNormal()
    End Sub

    Private Sub optAdmin_ImportDrivers_Click(sender As Object, e As EventArgs) Handles optAdmin_ImportDrivers.Click
        ImportDrivers.MdiParent = Me
        ImportDrivers.Show()
        ImportDrivers.BringToFront()
    End Sub

    Private Sub optAdmin_ImportVehicles_Click(sender As Object, e As EventArgs) Handles optAdmin_ImportVehicles.Click
        ImportVehicles.MdiParent = Me
        ImportVehicles.Show()
        ImportVehicles.BringToFront()
    End Sub

    Private Sub ErrorCodeLookupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErrorCodeLookupToolStripMenuItem.Click
        ErrorLookup.MdiParent = Me
        ErrorLookup.Show()
    End Sub

    Private Sub I3APITestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles I3APITestToolStripMenuItem.Click
        APITest.MdiParent = Me
        APITest.Show()

    End Sub

    Private Sub optAdminServiceContractParentChildSetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optAdminServiceContractParentChildSetupToolStripMenuItem.Click
        ServiceContractChildEntryEdit.MdiParent = Me
        ServiceContractChildEntryEdit.Show()
        ServiceContractChildEntryEdit.BringToFront()
    End Sub

    Private Sub optGARVINEXVendorAuditReport2_Click(sender As Object, e As EventArgs) Handles optGARVINEXVendorAuditReport2.Click
        GARVINEXVendorAuditReportScreen.ShowModal(Me)
    End Sub

    Private Sub optAdmin_EmailsSent_Click(sender As Object, e As EventArgs) Handles optAdmin_EmailsSent.Click
        AutoServerEmailsSent.MdiParent = Me
        AutoServerEmailsSent.Show()
        AutoServerEmailsSent.BringToFront()
    End Sub

    Private Sub optVendorDA_UpdateLatLong_Click(sender As Object, e As EventArgs) Handles optVendorDA_UpdateLatLong.Click
        ' This item runs UpdateVendorLatLong directly instead of opening a form.
        UpdateVendorLatLong()

    End Sub

    Private Sub optReport_LiveMVR_Click(sender As Object, e As EventArgs) Handles optReport_LiveMVR.Click
        ' Each click builds a new ReportProcessQueue rather than using a default instance, so
        ' every click yields its own report window. Name, CAMSReportingSetup, preview and return
        ' type are all set before ProcessReport, and the form is attached to this window only
        ' after processing finishes.
        Dim report = New ReportProcessQueue
        report.SetReport_Name("LiveMVRReport")
        report.SetReport_Setup(CAMSReportingSetup)

        report.SetReport_Preview(True)
        report.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.CrystalReportObject)

        report.ProcessReport()

        report.MdiParent = Me
        report.Show()
    End Sub

    Private Sub DriverSaveTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DriverSaveTestToolStripMenuItem.Click
        DriverUpdateTest.MdiParent = Me
        DriverUpdateTest.Show()
    End Sub

    Private Sub FMCSAManualImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optFMCSAImportManual.Click
        FMCSAProcessor.MdiParent = Me
        FMCSAProcessor.Show()
        FMCSAProcessor.BringToFront()
    End Sub

    Private Sub optVendorNetwork_ProcessSuperVision_Click(sender As Object, e As EventArgs) Handles optVendorNetwork_ProcessSuperVision.Click
        SupervisionInvoiceProcess.ShowNormal()
    End Sub

    Private Sub optReports_PartnerAgreementReport_Click(sender As Object, e As EventArgs) Handles optReports_PartnerAgreementReport.Click
        PartnerAgreementReportScreen.ShowNormal()
    End Sub

    ''' <summary>
    ''' SalesNavigator opens as a child of this window and is raised above any other open children.
    ''' </summary>
    Private Sub optSalesNavigator_Click(sender As Object, e As EventArgs) Handles optSalesNavigator.Click
        SalesNavigator.MdiParent = Me
        SalesNavigator.Show()
        SalesNavigator.BringToFront()
    End Sub
End Class
