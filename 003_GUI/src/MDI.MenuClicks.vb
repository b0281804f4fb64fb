' Handles the main menu of the MDI window. Each click either opens a default form instance through
' its ShowNormal, ShowDefault or ShowModal(Me) helper, or builds a ReportProcessQueue and shows it
' as a child window. Report handlers follow one fixed order: set the report name and the shared
' CAMSReportingSetup, add any extra parameters, export or user flags, turn preview on, choose Form
' as the return type, call ProcessReport, then parent and show the window. Several menu items
' share one report name and differ only in an ExtraParams entry such as OrderBy, NewDriver or
' ActiveOnly, or in the export flag. Entry forms pair showing with LoadNew, in either order.
Imports i3.View.ClientFolderTreeView
Imports nsoftware.InQB
Imports System.Device.Location
Imports Microsoft.Web.WebView2.WinForms
Imports nsoftware.async.InMail

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------
    '-------------  PLEASE DO NOT ADD NEW CONTROLS/MENU ITEMS OTHER   ----------------
    '-------------  THAN IN THE SECTIONS MARKED WITH A NOTE!!!!!!    ----------------
    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------
    '----  PLEASE ADD NEW MENUS/MENU ITEMS ONLY IN THIS SECTION ONLY ----------------
    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------
#Region "MDI Main Menu Click Events"
    ''' <summary>
    ''' VehicleFuelTypeEntry is the VB default instance of that form, so repeated clicks reach the
    ''' same form object instead of a new one. The form is shown first and LoadNew is called on it
    ''' afterwards.
    ''' </summary>
    Private Sub optAdministrative_VehiclefuelTypeEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAdministrative_VehicleFuelTypeEntry.Click
        VehicleFuelTypeEntry.ShowNormal()
        VehicleFuelTypeEntry.LoadNew()

    End Sub

    Private Sub optAdministrative_Web_ClientWebAccountEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAdministrative_Web_ClientWebAccountEntry.Click
        ClientWebAccountEntry.ShowNormal()
    End Sub

    Private Sub optAdministrative_Web_MessagesToClientsEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAdministrative_Web_MessagesToClientsEntry.Click
        ClientWebMessagesEntry.ShowNormal()
    End Sub

    ''' <summary>
    ''' Same order as the fuel type entry: the calendar entry form is shown first, then LoadNew is
    ''' called on that default instance.
    ''' </summary>
    Private Sub optCalendar_EventEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCalendar_EventEntry.Click
        CalendarEventEntry.ShowNormal()
        CalendarEventEntry.LoadNew()
    End Sub

    Private Sub optCalendar_Navigator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCalendar_Navigator.Click
        CalendarNavigator.ShowNormal()
    End Sub

    ''' <summary>
    ''' Diagnostic item. Path.GetTempPath returns the current user's temporary folder, ending in a
    ''' directory separator, and the message box caption names the call that produced it.
    ''' </summary>
    Private Sub optDev_PathGetTempPath_Click(sender As Object, e As EventArgs) Handles optDev_PathGetTempPath.Click
        MessageBox.Show(System.IO.Path.GetTempPath(), "Path.GetTempPath()")
    End Sub

    Private Sub DrugSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrugSelectionToolStripMenuItem.Click
        ' My.Forms.DrugSelectionTest refers to the same default instance that the bare form name
        ' would. Both spellings appear in this file and are interchangeable.
        My.Forms.DrugSelectionTest.ShowNormal()
    End Sub

    Private Sub optDocumentManager_Click(sender As Object, e As EventArgs) Handles optDocumentManager.Click

    End Sub

    ''' <summary>
    ''' LoadNew runs here before the form is shown, the reverse of the fuel type and calendar
    ''' entries. The window therefore first appears after LoadNew has already returned.
    ''' </summary>
    Private Sub optDrugRandomizer_ProfileEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDrugRandomizer_ProfileEntry.Click
        DrugRandomizerProfileEntry.LoadNew()
        DrugRandomizerProfileEntry.ShowNormal()
    End Sub

    Private Sub optDrugRandomizer_Selection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDrugRandomizer_Selection.Click
        ' Opens the selection screen through ShowDefault. The multiple-selection screen below is a
        ' separate form opened through ShowNormal.
        DrugRandomizerSelection.ShowDefault()
    End Sub

    Private Sub optDrugRandomizer_MultipleSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDrugRandomizer_MultipleSelection.Click
        DrugRandomizerMultipleSelection.ShowNormal()
    End Sub

    Private Sub optDrugRandomizer_Navigator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDrugRandomizer_Navigator.Click
        My.Forms.DrugRandomizerNavigator.ShowNormal()
    End Sub

    ''' <summary>
    ''' Time entry uses the show-then-LoadNew order, while the time navigator below opens through
    ''' ShowDefault with no LoadNew call.
    ''' </summary>
    Private Sub optEmployeeTime_Entry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEmployeeTime_Entry.Click
        EmployeeTimeEntry.ShowNormal()
        EmployeeTimeEntry.LoadNew()
    End Sub

    Private Sub optEmployeeTime_Navigator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEmployeeTime_Navigator.Click
        EmployeeTimeNavigator.ShowDefault()
    End Sub

    Private Sub optFile_AutomationServerSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFile_AutomationServerSettings.Click
        AutomationServerSettings.ShowNormal()
    End Sub

    Private Sub optFile_CompanySettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFile_CompanySettings.Click
        CompanySettings_OBDAVIO.ShowNormal()
    End Sub

    ''' <summary>
    ''' The End statement stops the whole process at once. Closing events of this window and of any
    ''' open MDI children are not raised on this path.
    ''' </summary>
    Private Sub optFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFile_Exit.Click
        End
    End Sub

    Private Sub optFinancial_BillingNavigator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFinancial_BillingNavigator.Click
        BillingNavigator.ShowNormal()
    End Sub

    Private Sub optFinancial_CreateEarlyPayCredits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFinancial_CreateEarlyPayCredits.Click
        CreateEarlyPayDiscounts.ShowNormal()
    End Sub

    Private Sub optFinancial_QBSync_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFinancial_QBSync.Click
        QBSync.ShowNormal()
    End Sub
    Private Sub optHelp_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optHelp_About.Click
        About.ShowNormal()
    End Sub

    ''' <summary>
    ''' Prospect entry calls LoadNew before ShowDefault, so the form is prepared before it becomes
    ''' visible.
    ''' </summary>
    Private Sub optProspects_Entry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optProspects_Entry.Click
        ProspectEntry.LoadNew()
        ProspectEntry.ShowDefault()
    End Sub

    ''' <summary>
    ''' Report criteria screens are opened through ShowModal with this window passed in. The
    ''' queue-based reports further down are instead built and run directly inside their handlers.
    ''' </summary>
    Private Sub optReports_AuditReports_DriverDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_AuditReports_DriverDetail.Click
        My.Forms.DriverDetailReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_AuditReports_VehicleDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_AuditReports_VehicleDetail.Click
        VehicleDetailReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_CalendarReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_CalendarReport.Click
        CalendarReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_ClientAttritionReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ClientAttritionReport.Click
        ClientAttritionReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DrugAlcoholRandomizer_DrugPoolEligibilityReport.Click
        My.Forms.DrugPoolEligibilityReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DrugAlcoholRandomizer_DrugPoolProfileListingReport.Click

        ' A new ReportProcessQueue is created on each click, so every run opens its own window.
        ' All setters are called before ProcessReport, and the window is parented and shown only
        ' after ProcessReport returns. There is no Try block, so an exception from ProcessReport
        ' leaves this handler and the window is never shown.
        Dim R As New ReportProcessQueue
        R.SetReport_Name("DrugPoolProfileListingReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        ' Form is the return type chosen by every queue in this file, whereas the handlers in
        ' MDI.DashboardWrapper.vb ask for CrystalReportObject.
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        ' Parents the report to My.Forms.MDI, the default MDI instance, rather than to Me. The two
        ' are the same object only when the running main window is that default instance.
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_DrugAlcoholRandomizer_ParticipationSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DrugAlcoholRandomizer_ParticipationSummary.Click
        DrugRandomizerParticipationSummaryReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_DrugAlcoholRandomizer_RandomCompliance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DrugAlcoholRandomizer_RandomCompliance.Click
        DrugRandomizerProgramComplianceReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_DrugAlcoholRandomizer_PositiveTestReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DrugAlcoholRandomizer_PositiveTestReport.Click
        PositiveDrugTestReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_DriverReports_DriverCDLSuspendedReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DriverReports_DriverCDLSuspendedReport.Click
        ' Same pattern as the profile listing report, with only the report name changed to
        ' DriverCDLSuspendedReport.
        Dim R As New ReportProcessQueue
        R.SetReport_Name("DriverCDLSuspendedReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_DriverReports_DriverPrequal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DriverReports_DriverPrequal.Click

        Dim R As New ReportProcessQueue
        R.SetReport_Name("DriverPrequalificationReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' This item and the New Driver item below run the same DriverPreQualStatusReport and differ
    ''' only in the NewDriver entry, which is False here and True there.
    ''' </summary>
    Private Sub optReports_DriverReports_DriverPreQualStatusReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DriverReports_DriverPreQualStatusReport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("DriverPreQualStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)

        ' ExtraParams is a dictionary of named values. Its key must be spelled exactly NewDriver,
        ' and the value is a Boolean, not a string.
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"NewDriver", False}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_DriverReports_NewDriverPrequalReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_DriverReports_NewDriverPrequalReport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("DriverPreQualStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)

        ' True here is the only difference from the DriverPreQualStatus item above; every other
        ' setting matches.
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"NewDriver", True}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_EmployeeReports_EmployeeActivityReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_EmployeeReports_EmployeeActivityReport.Click
        My.Forms.EmployeeActivityReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_EmployeeReports_PermissionsDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_EmployeeReports_PermissionsDetail.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("EmployeePermissionDetailReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_EmployeeReports_TimeReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_EmployeeReports_TimeReport.Click
        EmployeeTimeReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_Financial_CustomerPricing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_Financial_CustomerPricing.Click

        Dim R As New ReportProcessQueue
        R.SetReport_Name("CustomerPricingReport")
        R.SetReport_Setup(CAMSReportingSetup)
        ' In this file, only this report receives the user name. It is read from
        ' Logic.User.current at click time, so it reflects whoever is signed in when the menu item
        ' is chosen, and like the other settings it is set before ProcessReport.
        R.SetReport_CurrentUser(Logic.User.current.username)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()

    End Sub

    Private Sub optReports_Financial_InvoiceDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_Financial_InvoiceDetail.Click
        InvoiceDetailReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_ManagementReports_ClientContactExportReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ClientContactExportReport.Click
        ClientContactExportReportScreen.ShowModal(Me)
    End Sub
    Private Sub optReports_ManagementReports_ClientContactReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ClientContactReport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ClientContactReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_ManagementReports_ClientManagementReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ClientManagementReport.Click
        ClientManagementReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_ManagementReports_ClientServicesReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ClientServicesReport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ClientServicesReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_ManagementReports_ContractLoadReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ContractLoadReport.Click
        ContractLoadReportScreen.ShowModal(Me)
    End Sub

    Private Sub optReports_ManagementReports_ContractManagerRevenueReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ContractManagerRevenueReport.Click
        ContractManagerRevenueReportScreen.ShowModal(Me)
    End Sub

    ''' <summary>
    ''' The three ContractStatusReport items and their three export counterparts each pass one
    ''' OrderBy entry. The value is a literal string, Client, Date or Status, so changing the
    ''' spelling here changes exactly what the report receives.
    ''' </summary>
    Private Sub optReports_ManagementReports_ContractStatusReport_ByClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ContractStatusReport_ByClient.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ContractStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"OrderBy", "Client"}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' Identical to the ByClient item except that OrderBy is Date.
    ''' </summary>
    Private Sub optReports_ManagementReports_ContractStatusReport_ByDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ContractStatusReport_ByDate.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ContractStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"OrderBy", "Date"}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' Identical to the ByClient item except that OrderBy is Status.
    ''' </summary>
    Private Sub optReports_ManagementReports_ContractStatusReport_ByStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_ContractStatusReport_ByStatus.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ContractStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"OrderBy", "Status"}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_ManagementReports_HAZMATExpiringReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_HAZMATExpiringReport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("HAZMATExpiringReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_ManagementReports_VendorExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_ManagementReports_VendorExport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("VendorExportReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' The new client checklist opens a form through ShowNormal rather than building a
    ''' ReportProcessQueue here.
    ''' </summary>
    Private Sub optReports_NewClientChecklist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_NewClientChecklist.Click
        NewClientChecklistReportScreen.ShowNormal()
    End Sub
    ''' <summary>
    ''' ProspectStatusReport is shared by the active listing and the full listing. ActiveOnly True
    ''' here and False in the next handler is the only difference between them.
    ''' </summary>
    Private Sub optReports_Prospects_ListingActive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_Prospects_ListingActive.Click

        Dim R As New ReportProcessQueue
        R.SetReport_Name("ProspectStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"ActiveOnly", True}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub optReports_Prospects_ListingAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optReports_Prospects_ListingAll.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ProspectStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"ActiveOnly", False}})
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    Private Sub ClientLossReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientLossReportToolStripMenuItem.Click
        My.Forms.ClientLossReportScreen.ShowNormal()
    End Sub

    Private Sub ClientResidualServicesReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientResidualServicesReportToolStripMenuItem.Click
        ' WindowState is set after ShowDefault returns, so the screen ends up maximized whatever
        ' state ShowDefault left it in. Reversing the two lines would let ShowDefault run after
        ' the maximize.
        My.Forms.ClientResidualServicesReportScreen.ShowDefault()
        My.Forms.ClientResidualServicesReportScreen.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, decides which menu item raises this. It is wired to
    ''' the DriverPreQualStatusReportExport item, and NewDriver stays False. The only difference
    ''' from the plain DriverPreQualStatus report is SetReport_Export(True).
    ''' </summary>
    Private Sub NewDriverPreQualStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReports_DriverReports_DriverPreQualStatusReportExport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("DriverPreQualStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)

        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"NewDriver", False}})
        R.SetReport_Preview(True)
        R.SetReport_Export(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' Export variant of the ByClient contract status item: the same OrderBy Client entry plus
    ''' SetReport_Export(True), with preview still turned on.
    ''' </summary>
    Private Sub ByClientExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReports_ManagementReports_ContractStatusReport_ByClientExport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ContractStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"OrderBy", "Client"}})
        R.SetReport_Export(True)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' Export variant of the ByDate item, differing from it only by SetReport_Export(True).
    ''' </summary>
    Private Sub ByDateExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReports_ManagementReports_ContractStatusReport_ByDateExport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ContractStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"OrderBy", "Date"}})
        R.SetReport_Export(True)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' Export variant of the ByStatus item, differing from it only by SetReport_Export(True).
    ''' </summary>
    Private Sub ByStatusExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles optReports_ManagementReports_ContractStatusReport_ByStatusExport.Click
        Dim R As New ReportProcessQueue
        R.SetReport_Name("ContractStatusReport")
        R.SetReport_Setup(CAMSReportingSetup)
        R.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"OrderBy", "Status"}})
        R.SetReport_Export(True)
        R.SetReport_Preview(True)
        R.SetReport_ReturnObjectType(ReportProcessQueue.ReportObjectTypeEnum.Form)
        R.ProcessReport()
        R.MdiParent = My.Forms.MDI
        R.Show()
    End Sub

    ''' <summary>
    ''' The service contract entry is shown through ShowDefault first, and LoadNew is then called on
    ''' the same default instance.
    ''' </summary>
    Private Sub optServiceContracts_Entry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optServiceContracts_Entry.Click
        My.Forms.ServiceContractEntry_OBDAVIO.ShowDefault()
        My.Forms.ServiceContractEntry_OBDAVIO.LoadNew()
    End Sub

    Private Sub optServiceContracts_HoursOfService_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optServiceContracts_HoursOfService.Click
        My.Forms.HoursOfService.ShowDefault()
    End Sub

    ''' <summary>
    ''' The service contracts navigator opens the form named SearchNavigator, not a form named after
    ''' the menu item.
    ''' </summary>
    Private Sub optServiceContracts_Navigator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optServiceContracts_Navigator.Click
        My.Forms.SearchNavigator.ShowDefault()
    End Sub

    Private Sub optServiceContracts_HOSMassUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optServiceContracts_HOSMassUpdate.Click
        My.Forms.HOSMassUpdate.ShowNormal()
    End Sub

    Private Sub optServiceContracts_TrainingMassEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optServiceContracts_TrainingMassEntry.Click
        My.Forms.TrainingMassEntry.ShowNormal()
    End Sub

    Private Sub DPQNavigatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DPQNavigatorToolStripMenuItem.Click
        DPQNavigator.ShowNormal()
    End Sub

    Private Sub optVendorNetwork_CollectionSiteSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CollectionSiteSearch.ShowNormal()
    End Sub

    ''' <summary>
    ''' Opens i3InvoiceProcess. The vendor bill item below opens VendorFileProcess, a separate form.
    ''' </summary>
    Private Sub optVendorNetwork_ProcessI3Bill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optVendorNetwork_ProcessI3Bill.Click
        i3InvoiceProcess.ShowNormal()
    End Sub

    Private Sub optVendorNetwork_ProcessVendorBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optVendorNetwork_ProcessVendorBill.Click
        VendorFileProcess.ShowNormal()
    End Sub

    Private Sub optVendorNetwork_VendorEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optVendorNetwork_VendorEntry.Click
        VendorEntry.ShowNormal()
    End Sub
    Private Sub optAdministrative_PartnerAgreementEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAdministrative_PartnerAgreementEntry.Click
        PartnerAgreementEntry.ShowNormal()
    End Sub

    ''' <summary>
    ''' Opens the MVR/DACH navigator's default instance through ShowNormal, like the other navigator
    ''' items in this region.
    ''' </summary>
    Private Sub MVRDACHNavigatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MVRDACHNavigatorToolStripMenuItem.Click
        My.Forms.MVRDACHNavigator.ShowNormal()
    End Sub

#End Region
End Class
