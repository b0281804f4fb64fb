' Gathers a report request and runs it. Callers first store the report name, dates, ids, flags and
' extra values through the SetReport_* methods or the public fields. ProcessReport then turns the
' return type and the preview flag into one numeric return code and picks a Reporting function by
' exact name match. It passes the stored values to that function and keeps whatever comes back in
' ReportResult. Only a ReportDocument result is loaded into the viewer that the constructor docks
' across the form, so the setters have to run before ProcessReport for their values to reach the
' report.
Imports System.Collections.Generic

''' <summary>
''' The report window the desktop program queues reports through (its source is not in the repository): the caller sets
''' the report name and its values (SetReport_* or the report_* fields), ProcessReport runs the Reporting function of that
''' name and the window, shown as an MDI child, holds the report in its viewer.
''' </summary>
Public Class ReportProcessQueue
    Inherits System.Windows.Forms.Form

    ' What the callers hand to SetReport_ReturnObjectType: the report shown in this window (2/3) or its PDF bytes (4).
    Public Enum ReportObjectTypeEnum
        ''' <summary>
        ''' ProcessReport checks only for the PDF value 4. Any other value here ends up as 2 or 0,
        ''' depending on the preview flag.
        ''' </summary>
        CrystalReportObject = 2
        Form = 3
        PDF = 4
    End Enum
    ''' <summary>
    ''' Each enum from here to ReportProcessReturnType has a single member that repeats one of the
    ''' codes 2, 3 or 4 above. None of them is read in this class.
    ''' </summary>
    Public Enum ReportReturn
        Form = 3
    End Enum
    Public Enum ListType
        ReportResult = 3
    End Enum
    Public Enum ObjectType
        Show = 3
    End Enum
    Public Enum ReturnObjectTypes
        CrystalReport = 2
        PDF = 4
    End Enum
    Public Enum eReturnObjectType
        CrystalReportObj = 2
    End Enum
    Public Enum ReturnTypes
        CrystalReportControl = 2
    End Enum
    Public Enum ReportResultsHandler
        Results_ReportForm = 3
    End Enum
    Public Enum ReportProcessReturnType
        Preview = 3
    End Enum

    Public report_name As String
    Public report_setup As SetupClass
    ''' <summary>
    ''' Defaults to 2 (a report object). Until SetReport_ReturnObjectType is called, ProcessReport
    ''' therefore picks between 2 and 0 by report_preview alone.
    ''' </summary>
    Public report_returnobjecttype As Integer = 2
    Public report_preview As Boolean
    ''' <summary>
    ''' Typed Object, so it can stay Nothing. The ClientLossReport case passes whether it is Nothing
    ''' as its useDate flag.
    ''' </summary>
    Public report_startdate As Object
    Public report_enddate As Object
    Public report_dataid As Long
    ''' <summary>
    ''' Can be Nothing or lack any key. Extra falls back to each call's default in both cases.
    ''' </summary>
    Public report_extraparams As Dictionary(Of String, Object)
    Public report_export As Boolean
    Public report_currentuser As String
    Public report_sigid As Long
    Public report_sigonly As Boolean
    Public report_showdetails As Boolean
    Public report_contractid As Long
    Public report_sortbydate As Boolean
    ''' <summary>What the Reporting function returned (the report, a DataSet or a PDF tuple).</summary>
    Public ReportResult As Object

    Public WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    ''' <summary>
    ''' Builds the viewer in code, fills the whole client area with it and gives the window a 900 by
    ''' 700 starting size.
    ''' </summary>
    Public Sub New()
        CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        CrystalReportViewer1.Name = "CrystalReportViewer1"
        Controls.Add(CrystalReportViewer1)
        ClientSize = New System.Drawing.Size(900, 700)
        Name = "ReportProcessQueue"
        Text = "Report"
    End Sub

    Public Sub SetReport_Name(Report_Name As String)
        Me.report_name = Report_Name
        ' The window title follows the report name.
        Text = Report_Name
    End Sub
    Public Sub SetReport_Setup(Setup As SetupClass)
        report_setup = Setup
    End Sub
    Public Sub SetReport_ReturnObjectType(ReturnObjectType As Object)
        ' Takes any value Convert.ToInt32 accepts. ReportObjectTypeEnum.PDF becomes 4 and Nothing
        ' becomes 0, while a non-numeric string throws.
        report_returnobjecttype = Convert.ToInt32(ReturnObjectType)
    End Sub
    Public Sub SetReport_Preview(Preview As Boolean)
        report_preview = Preview
    End Sub
    Public Sub SetReport_StartDate(StartDate As Object)
        report_startdate = StartDate
    End Sub
    Public Sub SetReport_EndDate(EndDate As Object)
        report_enddate = EndDate
    End Sub
    Public Sub SetReport_DataID(DataID As Long)
        report_dataid = DataID
    End Sub
    Public Sub SetReport_ExtraParams(ExtraParams As Dictionary(Of String, Object))
        report_extraparams = ExtraParams
    End Sub
    Public Sub SetReport_Export(Export As Boolean)
        report_export = Export
    End Sub
    Public Sub SetReport_CurrentUser(CurrentUser As String)
        report_currentuser = CurrentUser
    End Sub
    Public Sub SetReport_SigID(SigID As Long)
        report_sigid = SigID
    End Sub
    Public Sub SetReport_SigOnly(SigOnly As Boolean)
        report_sigonly = SigOnly
    End Sub
    Public Sub SetReport_ShowDetails(ShowDetails As Boolean)
        report_showdetails = ShowDetails
    End Sub
    Public Sub SetReport_ContractID(ContractID As Long)
        report_contractid = ContractID
    End Sub
    Public Sub SetReport_SortByDate(SortByDate As Boolean)
        report_sortbydate = SortByDate
    End Sub

    ''' <summary>
    ''' Returns the stored value for a key that is present, even if that value is Nothing. A missing
    ''' dictionary or a missing key gives defaultValue.
    ''' </summary>
    Private Function Extra(key As String, Optional defaultValue As Object = Nothing) As Object
        If report_extraparams IsNot Nothing AndAlso report_extraparams.ContainsKey(key) Then Return report_extraparams(key)
        Return defaultValue
    End Function

    ''' <summary>Runs the report of report_name; with Preview the report goes into this window's viewer, else to the printer.</summary>
    Public Sub ProcessReport()
        ' Worked cases: report_returnobjecttype 4 gives 4 whatever the preview flag is. For any
        ' other value, such as 3, report_preview True gives 2 and False gives 0. So 3 is never
        ' passed on, and 0 always comes with preview False.
        Dim ro As Integer = If(report_returnobjecttype = ReportObjectTypeEnum.PDF, 4, If(report_preview, 2, 0))
        ' Short aliases keep the dispatch lines below readable.
        Dim s = report_setup, p = report_preview, x = report_export
        Dim sd = report_startdate, ed = report_enddate
        ' Case-sensitive match on the whole name. An unknown name throws ArgumentException.
        Select Case report_name
            Case "AuditVehicleReport2" : ReportResult = Reporting.AuditVehicleReport2(s, ro, Extra("ContractIds", ""), p, x)
            Case "CalendarReport" : ReportResult = Reporting.PrintCalendarReport(s, ro, Extra("SQL", ""), sd, ed, p)
            Case "BillingReport" : ReportResult = Reporting.BillingReport(s, ro, ed, p)
            Case "ClientAttritionReport" : ReportResult = Reporting.ClientAttritionReport(s, ro, sd, ed, p)
            Case "ClientContactExportReport" : ReportResult = Reporting.ClientContactExportReport(s, ro, Extra("SortBy", "Client"), Extra("ShowInactives", False), p)
            Case "ClientContactReport" : ReportResult = Reporting.ClientContactReport(s, ro, p)
            Case "ClientIRPIFTAListing" : ReportResult = Reporting.ClientIRPIFTAListingReport(s, ro, p, x)
            ' useDate is True only when a start date was stored. The end date is passed on either
            ' way.
            Case "ClientLossReport" : ReportResult = Reporting.ClientLossReport(s, ro, Extra("FilterText", ""), report_dataid, sd IsNot Nothing, sd, ed, p)
            ' Each Extra below falls back to its default. Here MVRDate, PAIDate and TestDate
            ' default to today when the key is absent.
            Case "ClientMgmtReport" : ReportResult = Reporting.ClientMgmtReport_OBDAVIO(s, ro, Extra("SortBy", "Client"), Extra("ShowDriver", False), Extra("ShowVehicle", False), Extra("ShowDA", False), Extra("MVRDate", Today), Extra("PAIDate", Today), Extra("TestDate", Today), sd, ed, Extra("HidePricing", False), p, x)
            Case "ClientMgmtNewReport" : ReportResult = Reporting.ClientMgmtNewReport_OBDAVIO(s, ro, sd, ed, Extra("HidePricing", False), report_dataid, p, x)
            Case "ClientRegistrationDocListing" : ReportResult = Reporting.ClientRegDocListingReport(s, ro, p, x)
            Case "ClientResidualServicesReport" : ReportResult = Reporting.ClientResidualServicesReport(s, ro, Extra("FilterText", ""), report_dataid, sd, ed, Extra("ShowLogins", False), Extra("TaskIds", New List(Of Integer)), p)
            Case "ClientServicesReport" : ReportResult = Reporting.ClientServicesReport(s, ro, p, x)
            Case "ClientValuationReport" : ReportResult = Reporting.ClientValuationReportPrint(s, ro, sd, ed, p, x)
            Case "ContactDetailReport" : ReportResult = Reporting.ContactDetailReportPrint(s, ro, report_dataid, p, x)
            ' This function takes ro after the dates and report_dataid, unlike most others, which
            ' take it second.
            Case "ContractLoadReport" : ReportResult = Reporting.ContractLoadReport(s, sd, ed, report_dataid, ro, p, x)
            Case "ContractManagerRevenueReport" : ReportResult = Reporting.ContractManagerRevenueReport(s, ro, sd, ed, report_showdetails, p, x)
            Case "ContractStatusReport" : ReportResult = Reporting.ContractStatusReportPrint_OBDAVIO(s, ro, Extra("OrderBy", "Client"), p, x)
            Case "CustomerPricingReport" : ReportResult = Reporting.CustomerPricingReportPrint(s, ro, p, x)
            Case "DocumentLogReport" : ReportResult = Reporting.DocumentsLogReportPrint(s, ro, report_contractid, sd, ed, p, x)
            Case "DriverCDLSuspendedReport" : ReportResult = Reporting.DriverCDLSuspendedReport(s, ro, p, x)
            Case "DriverDetail2Report" : ReportResult = Reporting.DriverDetail2Report_OBDAVIO(s, ro, p, x)
            Case "DriverDetailReport" : ReportResult = Reporting.DriverDetailReport_OBDAVIO(s, ro, Extra("ContractIds", ""), p, x)
            Case "DriverPreQualStatusReport" : ReportResult = Reporting.DriverPreQualStatusReport(s, ro, Extra("NewDriver", False), p, x)
            Case "DriverPrequalificationReport" : ReportResult = Reporting.DriverPrequalificationReport(s, ro, p, x)
            Case "DriverSPHRequestReport" : ReportResult = Reporting.SPHRequestReportPrint(s, ro, report_dataid, report_sigid, report_sigonly, p, x)
            Case "DriverSPHResponseReport" : ReportResult = Reporting.SPHResponseReportPrint(s, ro, report_dataid, report_sigid, report_sigonly, p, x)
            Case "DrugPoolEligibilityReport" : ReportResult = Reporting.DrugPoolEligibilityReport(s, ro, report_dataid, Extra("ProfileName", ""), sd, p)
            Case "DrugPoolProfileListingReport" : ReportResult = Reporting.DrugPoolProfileListingReport(s, ro, p)
            Case "DrugRandomizerParticipationSummaryReport" : ReportResult = Reporting.DrugRandomizerParticipationSummaryReport(s, ro, Extra("ContractIds", ""), Extra("ProfileID", ""), sd, ed, p)
            Case "DrugRandomizerParticipationSummaryReportByProfile" : ReportResult = Reporting.DrugRandomizerParticipationSummaryReportByProfile(s, ro, Extra("ContractIds", ""), Extra("ProfileID", ""), sd, ed, p)
            Case "DrugRandomizerProgramComplianceReport" : ReportResult = Reporting.DrugRandomizerProgramComplianceReport(s, ro, Extra("ProfileID", ""), sd, ed, p)
            Case "DrugRandomizerSelectionDetailsReport" : ReportResult = Reporting.DrugRandomizerSelectionDetailsReport(s, ro, report_dataid, p)
            Case "DrugRandomizerSelectionNotificationReport" : ReportResult = Reporting.DrugRandomizerSelectionNotificationReport(s, ro, report_dataid, p)
            ' The five activity flags default to True, so leaving them out of report_extraparams
            ' includes every activity kind. PortalAccountID defaults to 0.
            Case "EmployeeActivityReport" : ReportResult = Reporting.EmployeeActivityReport(s, ro, report_contractid, report_dataid, Extra("PortalAccountID", 0), sd, ed, Extra("ActivityLogin", True), Extra("ActivityEdit", True), Extra("ActivityDelete", True), Extra("ActivityGmail", True), Extra("ActivityIntegration", True), p)
            Case "EmployeePermissionDetailReport" : ReportResult = Reporting.EmployeePermissionDetailReport(s, ro, p)
            Case "EmployeeTimeReport" : ReportResult = Reporting.EmployeeTimeReport(s, ro, sd, ed, report_dataid, Extra("Employee", ""), report_showdetails, p)
            Case "GARVINEXVendorAuditReport" : ReportResult = Reporting.GARVINEXVendorAuditReport(s, ro, report_currentuser, sd, ed, p, x)
            Case "HAZMATExpiringReport" : ReportResult = Reporting.HAZMATExpiringReport(s, ro, p, x)
            Case "HOSReport" : ReportResult = Reporting.HOSReportPrint(s, ro, sd, ed, Extra("HOS", ""), p)
            Case "InvoiceDetailReport" : ReportResult = Reporting.InvoiceDetailReportPrint(s, ro, sd, ed, report_showdetails, p)
            Case "InvoiceReport" : ReportResult = Reporting.InvoiceReportPrint(s, ro, report_dataid, p)
            Case "LiveMVRReport" : ReportResult = Reporting.LiveMVRReport(s, ro, p, x)
            Case "NewClientChecklistReport" : ReportResult = Reporting.NewClientChecklistReportPrint(s, ro, sd, ed, p, x)
            Case "PartnerAgreementReport" : ReportResult = Reporting.PartnerAgreementReport(s, ro, report_dataid, p, x)
            Case "PositiveDrugTestReport" : ReportResult = Reporting.PositiveDrugTestReport(s, ro, sd, ed, report_sortbydate, p, x)
            Case "ProspectStatusReport" : ReportResult = Reporting.ProspectStatusReport(s, ro, Extra("ActiveOnly", False), p, x)
            Case "Tier1CustomerReport" : ReportResult = Reporting.Tier1CustomerReportPrint(s, ro, p)
            Case "VendorExportReport" : ReportResult = Reporting.VendorExportReport(s, ro, p)
            Case Else
                Throw New ArgumentException("Unknown report: " & report_name)
        End Select
        ' A DataSet, a form, a PDF result or Nothing (printed) stays only in ReportResult. The
        ' viewer keeps its previous ReportSource in those cases.
        If TypeOf ReportResult Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
            CrystalReportViewer1.ReportSource = ReportResult
        End If
    End Sub
End Class
