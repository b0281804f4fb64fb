' Each class is a ReportScreen whose fields call AddDate, AddCheck, AddChoice or AddList, so its
' rows appear in the order the fields are declared. Each class gives its report name and puts its
' values on the queue in SetParameters. Date ranges mostly go through RoundToDay, with False for
' the start and True for the end, while the calendar screen stretches its end date by hand. The
' profile and partner screens refuse to print until a choice is made.
Imports Logic

'The report screens that the Reports menu opens (ReportScreen does the printing).
Public Class CalendarReportScreen
    Inherits ReportScreen
    Private ReadOnly dtStart As DateTimePicker = AddDate("Start Date:", New Date(Today.Year, Today.Month, 1))
    ''' <summary>
    ''' This is the last day of the current month: the 1st plus one month, minus one day. In a
    ''' 30-day month that gives day 30.
    ''' </summary>
    Private ReadOnly dtEnd As DateTimePicker = AddDate("End Date:", New Date(Today.Year, Today.Month, 1).AddMonths(1).AddDays(-1))
    Private ReadOnly chkMine As CheckBox = AddCheck("My contacts only:", True)

    Public Sub New()
        Text = "Calendar Report"
    End Sub

    ''' <summary>
    ''' Lets the caller replace the default month before the screen is shown.
    ''' </summary>
    Public Sub SetDateRange(startDate As Date, endDate As Date)
        dtStart.Value = startDate
        dtEnd.Value = endDate
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "CalendarReport"
        End Get
    End Property

    'The calendar's client contacts in the range (the report fills its table from this query: @UserId, @StartDate, @EndDate).
    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        report.SetReport_StartDate(dtStart.Value.Date)
        ' The end is moved to the last second of its day so that StartTime<=@EndDate takes in the
        ' whole day. For example, a day at 00:00 plus 1 day minus 1 second gives 23:59:59 of the
        ' same day.
        report.SetReport_EndDate(dtEnd.Value.Date.AddDays(1).AddSeconds(-1))
        ' The query text is built when Print is pressed, so the checkbox state at that moment
        ' decides whether the employee filter is appended.
        report.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"SQL",
            "SELECT Customer.Name AS CustomerName, CustomerContact.ContractID, CustomerContact.ID AS ItemID, CustomerContact.StartTime AS ItemDate," &
            " ISNULL(CustomerContactType.Name,'') AS ItemDesc, ISNULL(CustomerContact.ShortDescription,'') AS LongDesc" &
            " FROM CustomerContact LEFT JOIN ServiceContract ON CustomerContact.ContractID=ServiceContract.ID" &
            " LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID LEFT JOIN CustomerContactType ON CustomerContact.ContactTypeID=CustomerContactType.ID" &
            " WHERE CustomerContact.StartTime>=@StartDate AND CustomerContact.StartTime<=@EndDate" &
            If(chkMine.Checked, " AND CustomerContact.EmployeeID=@UserId", "") &
            " ORDER BY CustomerContact.StartTime"}})
        Return True
    End Function
End Class

Public Class ClientAttritionReportScreen
    Inherits ReportScreen
    ''' <summary>
    ''' The default range runs from January 1 of this year to today.
    ''' </summary>
    Private ReadOnly dtStart As DateTimePicker = AddDate("Start Date:", New Date(Today.Year, 1, 1))
    Private ReadOnly dtEnd As DateTimePicker = AddDate("End Date:", Today)

    Public Sub New()
        Text = "Client Attrition Report"
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "ClientAttritionReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        report.SetReport_StartDate(dtStart.Value.RoundToDay(False))
        report.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
        Return True
    End Function
End Class

Public Class ClientContactExportReportScreen
    Inherits ReportScreen
    Private ReadOnly ddlSortBy As ComboBox = AddChoice("Sort By:", "Client", "Specialist")
    Private ReadOnly chkInactives As CheckBox = AddCheck("Show Inactives:")

    Public Sub New()
        Text = "Client Contact Export"
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "ClientContactExportReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        ' SortBy is the choice's visible text, either "Client" or "Specialist".
        report.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"SortBy", ddlSortBy.Text}, {"ShowInactives", chkInactives.Checked}})
        Return True
    End Function
End Class

Public Class ClientManagementReportScreen
    Inherits ReportScreen
    Private ReadOnly ddlSortBy As ComboBox = AddChoice("Sort By:", "Client", "Last Visit")
    ''' <summary>
    ''' The visit window defaults to the last month. MVR, PAI and test due dates default to one
    ''' month ahead.
    ''' </summary>
    Private ReadOnly dtVisitStart As DateTimePicker = AddDate("Visits From:", Today.AddMonths(-1))
    Private ReadOnly dtVisitEnd As DateTimePicker = AddDate("Visits To:", Today)
    Private ReadOnly chkDriver As CheckBox = AddCheck("Show MVRs Due:", True)
    Private ReadOnly dtMVR As DateTimePicker = AddDate("MVRs Due By:", Today.AddMonths(1))
    Private ReadOnly chkVehicle As CheckBox = AddCheck("Show PAIs Due:", True)
    Private ReadOnly dtPAI As DateTimePicker = AddDate("PAIs Due By:", Today.AddMonths(1))
    Private ReadOnly chkDA As CheckBox = AddCheck("Show D&A Tests Due:", True)
    Private ReadOnly dtTest As DateTimePicker = AddDate("Tests Due By:", Today.AddMonths(1))
    Private ReadOnly chkHidePricing As CheckBox = AddCheck("Hide Pricing:")

    Public Sub New()
        Text = "Client Management Report"
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "ClientMgmtReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        report.SetReport_StartDate(dtVisitStart.Value.RoundToDay(False))
        report.SetReport_EndDate(dtVisitEnd.Value.RoundToDay(True))
        ' SortBy is mapped from the index and not the text, so "Last Visit" is sent as
        ' "LastVisit". Each due date is sent even when its Show box is unchecked.
        report.SetReport_ExtraParams(New Dictionary(Of String, Object) From {
            {"SortBy", If(ddlSortBy.SelectedIndex = 0, "Client", "LastVisit")}, {"ShowDriver", chkDriver.Checked}, {"ShowVehicle", chkVehicle.Checked},
            {"ShowDA", chkDA.Checked}, {"MVRDate", dtMVR.Value.RoundToDay(True)}, {"PAIDate", dtPAI.Value.RoundToDay(True)},
            {"TestDate", dtTest.Value.RoundToDay(True)}, {"HidePricing", chkHidePricing.Checked}})
        Return True
    End Function
End Class

Public Class DrugRandomizerProgramComplianceReportScreen
    Inherits ReportScreen
    Private ReadOnly dtStart As DateTimePicker = AddDate("Start Date:", New Date(Today.Year, 1, 1))
    ''' <summary>
    ''' The default range covers the whole current calendar year.
    ''' </summary>
    Private ReadOnly dtEnd As DateTimePicker = AddDate("End Date:", New Date(Today.Year, 12, 31))
    Private ReadOnly lstProfiles As CheckedListBox = AddList("Profiles:", DrugRandomizerProfile.ListActive())

    Public Sub New()
        Text = "Random Selection Program Compliance"
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "DrugRandomizerProgramComplianceReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        ' The checked profiles' ids are joined with commas; for example, ids 3 and 7 give "3,7".
        ' When nothing is checked, the result is the empty string that the next check catches.
        Dim profileIDs = String.Join(",", lstProfiles.CheckedItems.Cast(Of ListItem).Select(Function(item) item.Value))
        If profileIDs = "" Then
            MessageError.ShowDialog("Profiles Required", "You must select at least one profile before printing.")
            ' Returning False keeps the dialog open, with the error already shown.
            Return False
        End If
        report.SetReport_StartDate(dtStart.Value.RoundToDay(False))
        report.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
        report.SetReport_ExtraParams(New Dictionary(Of String, Object) From {{"ProfileID", profileIDs}})
        Return True
    End Function
End Class

Public Class GARVINEXVendorAuditReportScreen
    Inherits ReportScreen
    Private ReadOnly dtStart As DateTimePicker = AddDate("Start Date:", Today.AddMonths(-1))
    Private ReadOnly dtEnd As DateTimePicker = AddDate("End Date:", Today)

    Public Sub New()
        Text = "GARVINEX Vendor Audit"
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "GARVINEXVendorAuditReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        report.SetReport_StartDate(dtStart.Value.RoundToDay(False))
        report.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
        Return True
    End Function
End Class

Public Class NewClientChecklistReportScreen
    Inherits ReportScreen
    Private ReadOnly dtStart As DateTimePicker = AddDate("Start Date:", Today.AddMonths(-1))
    Private ReadOnly dtEnd As DateTimePicker = AddDate("End Date:", Today)

    Public Sub New()
        Text = "New Client Checklist Report"
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "NewClientChecklistReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        report.SetReport_StartDate(dtStart.Value.RoundToDay(False))
        report.SetReport_EndDate(dtEnd.Value.RoundToDay(True))
        Return True
    End Function
End Class

Public Class PartnerAgreementReportScreen
    Inherits ReportScreen
    ''' <summary>
    ''' The empty placeholder gives AddChoice an item to select at index 0. The constructor replaces
    ''' it with the partner list, and Items.Clear leaves nothing selected until the user picks a
    ''' partner.
    ''' </summary>
    Private ReadOnly ddlPartner As ComboBox = AddChoice("Partner:", "")

    Public Sub New()
        Text = "Partner Report"
        ddlPartner.Items.Clear()
        ddlPartner.Items.AddRange(PartnerAgreement.List().Select(Function(p) New ListItem(p.Value, p.Key)).ToArray())
    End Sub

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "PartnerAgreementReport"
        End Get
    End Property

    Protected Overrides Function SetParameters(report As ReportProcessQueue) As Boolean
        ' A SelectedId of 0 counts as no partner chosen.
        If ddlPartner.SelectedId() = 0 Then
            MessageError.ShowDialog("Partner Required", "You must select a partner before printing.")
            Return False
        End If
        ' The partner id travels as the report's DataID, not as an extra parameter.
        report.SetReport_DataID(ddlPartner.SelectedId())
        Return True
    End Function
End Class
