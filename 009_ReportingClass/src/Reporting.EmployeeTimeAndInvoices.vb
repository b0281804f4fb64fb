' Builds Crystal Reports documents for employee time, fleet maintenance service records, HAZMAT
' expirations, HOS and invoices. Each shared function follows the same path. It fills a typed
' DataTable or DataSet from SQL Server, using inline SQL or a generated TableAdapter, binds it
' with SetDataSource, then writes logo and header TextObjects from SetupClass or company settings.
' It then dispatches on ReturnObject: 0 with Preview False prints, 1 returns the filled data, 2
' the report document and 3 a ReportViewer hosting it. Any other combination throws
' ArgumentException, so callers that only want a preview must pass 2 or 3. No state is shared
' between calls; each call creates its own connection or adapter and report object, and with no As
' clause each function returns Object.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.ComTypes
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports System.Windows.Media.Animation
Imports CrystalDecisions.Shared

Partial Public Class Reporting

    ''' <summary>
    ''' Merges two row sources into one list per employee: EmployeeTime entries and CustomerContact
    ''' visits. Both come from one UNION query with identical column lists, so the report sees a
    ''' single row shape.
    ''' </summary>
    Public Shared Function EmployeeTimeReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal EmployeeID As Integer, ByVal Employee As String, ByVal Details As Boolean, ByVal Preview As Boolean)
        Dim report As New crptEmployeeTimeReport
        Dim sql As String
        Dim contractSql As String
        Dim txt As TextObject

        ' Time branch. It yields 12 columns, matching the contract branch one for one. TravelTime
        ' is a literal 0 because time entries carry none. Description is cast to VARCHAR(MAX) so
        ' this column has the same definite type as the contract branch's ShortDescription when
        ' the rows are combined.
        sql = "" &
            "SELECT 'Time' AS TranType,EmployeeTime.ID AS TranID,TranDate,Hours," &
            "Employee.LastName + ', ' + Employee.FirstName AS EmployeeName, " &
            "EmployeeTimeType.Name AS TypeContract," &
            "CAST(EmployeeTime.Description AS VARCHAR(MAX)) AS Description,EmployeeTime.EnteredBy,EmployeeTime.EnteredDate,EmployeeTime.EditedBy,EmployeeTime.EditedDate,0 AS TravelTime"
        ' LEFT JOINs keep a time row even when its employee or type row is missing; EmployeeName
        ' or TypeContract then comes back null.
        sql &= " FROM EmployeeTime" &
            " LEFT JOIN Employee" &
            " ON EmployeeTime.EmployeeID = Employee.ID" &
            " LEFT JOIN EmployeeTimeType" &
            " ON EmployeeTime.TypeID = EmployeeTimeType.ID"
        ' The WHERE text is built separately so the same pattern can be rebuilt for the second
        ' branch. Both date bounds are inclusive.
        contractSql = " WHERE TranDate >= @StartDate AND TranDate <= @EndDate"
        ' The sentinel is compared against the display text, not the ID. Any other Employee value
        ' filters by EmployeeID, so the two arguments must describe the same person.
        If Employee <> "*** All Employees ***" Then
            contractSql &= " AND EmployeeTime.EmployeeID = @EmployeeID"
        End If

        sql &= contractSql

        'union
        sql &= " Union"

        ' Contract branch. Hours is derived from minutes: 8:00 to 9:30 gives DATEDIFF 90, and
        ' 90/60.0 = 1.5. The .0 avoids integer division, which would give 1. TypeContract reads as
        ' "customer name - contract ID". Because UNION is used rather than UNION ALL, rows
        ' identical in all 12 columns appear once.
        sql &= "" &
            " SELECT 'Contract' AS TranType,CustomerContact.ID as TranID,StartTime AS TranDate,DATEDIFF(minute,StartTime,Endtime)/60.0 AS Hours," &
            "Employee.LastName + ', ' + Employee.FirstName AS EmployeeName, " &
            "Customer.Name + ' - ' + CAST(CustomerContact.ContractID AS VARCHAR) AS TypeContract," &
            "ShortDescription AS Description,CustomerContact.EnteredBy,CustomerContact.EnteredDate,CustomerContact.EditedBy,CustomerContact.EditedDate,CustomerContact.TravelTime"
        ' Contracts reach their customer through ServiceContract. A contact with no matching
        ' contract or customer still appears, with a null TypeContract.
        sql &= " FROM CustomerContact" &
            " LEFT JOIN Employee" &
            " ON CustomerContact.EmployeeID = Employee.ID" &
            " LEFT JOIN ServiceContract" &
            " ON CustomerContact.ContractID = ServiceContract.ID" &
            " LEFT JOIN Customer" &
            " ON ServiceContract.CustomerID = Customer.ID"
        ' Same filter as the time branch, applied to the contact's StartTime.
        contractSql = " WHERE StartTime >= @StartDate AND StartTime <= @EndDate"
        If Employee <> "*** All Employees ***" Then
            contractSql &= " AND CustomerContact.EmployeeID = @EmployeeID"
        End If

        sql &= contractSql


        ' The ORDER BY sorts the combined result using the first branch's aliases. On equal name
        ' and date, 'Contract' rows sort before 'Time' rows.
        sql &= " ORDER BY EmployeeName,TranDate,TranType"

        Using cnContractSummaryReport As New SqlConnection(Logic.Database.ConnectionString)
            cnContractSummaryReport.Open()
            Dim cmd As New SqlCommand(sql, cnContractSummaryReport)
            With cmd.Parameters
                .AddWithValue("@StartDate", StartDate)
                .AddWithValue("@EndDate", EndDate)
                ' @EmployeeID is always bound. When the employee filter was left out of both WHERE
                ' clauses, the server simply ignores the unused parameter.
                .AddWithValue("@EmployeeID", EmployeeID)
            End With
            Dim dataAdapter As New SqlDataAdapter(cmd)
            ' The rows are copied into this typed table, so the table and report returned from
            ' inside the Using block keep their data after the connection is disposed.
            Dim dtContractSummaryReport As New dsEmployeeTimeReport.DataTable1DataTable
            dataAdapter.Fill(dtContractSummaryReport)
            report.SetDataSource(dtContractSummaryReport)
            ' ReadRecords makes the report pull the rows from the bound table now, while the
            ' connection is still open.
            report.ReadRecords()
            ' The picture object and the logo-path formula field are passed together; 4860 is
            ' passed through unchanged to SetPictureToLogo.
            SetPictureToLogo(report.ReportDefinition.ReportObjects.Item("Picture1"), report.DataDefinition.FormulaFields.Item("txtLogoPath"), 4860)

            txt = report.ReportDefinition.ReportObjects.Item("Company")
            txt.Text = Setup.Header1
            txt = report.ReportDefinition.ReportObjects.Item("Address")
            txt.Text = Setup.Header2
            txt = report.ReportDefinition.ReportObjects.Item("CityStateZip")
            txt.Text = Setup.Header3
            txt = report.ReportDefinition.ReportObjects.Item("PrintDateTime")
            ' The print stamp joins the current user's name with the current local date and time
            ' in default string form.
            txt.Text = Logic.User.current.username & " - " & Now

            txt = report.ReportDefinition.ReportObjects.Item("DateRange")
            ' The start date uses the default Date-to-String conversion, while the end date is
            ' forced to M/d/yyyy. The two halves can therefore differ in format, and the start may
            ' include a time part.
            txt.Text = StartDate & " - " & EndDate.ToString("M/d/yyyy")
            txt = report.ReportDefinition.ReportObjects.Item("Employee")
            txt.Text = Employee

            ' Details shows or hides Section3 and Section10 together. Rows are loaded either way;
            ' only their display is switched.
            If Details Then
                report.Section3.SectionFormat.EnableSuppress = False
                report.Section10.SectionFormat.EnableSuppress = False
            Else
                report.Section3.SectionFormat.EnableSuppress = True
                report.Section10.SectionFormat.EnableSuppress = True
            End If

            ' PrintToPrinter(1, True, 0, 0) sends one collated copy of all pages, then the report
            ' is disposed because nothing is returned. Because And is used, ReturnObject 0 with
            ' Preview True matches no branch and reaches the exception.
            If ReturnObject = 0 And Preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                ' Returns only the filled table, without the report.
                Return dtContractSummaryReport
            ElseIf ReturnObject = 2 Then
                Return report
            ElseIf ReturnObject = 3 Then
                ' The undisposed report is handed to the viewer's CrystalReportViewer1, so the
                ' viewer owns it from here on.
                Dim rptView As New ReportViewer
                rptView.CrystalReportViewer1.ReportSource = report
                Return rptView
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function

    ''' <summary>
    ''' Runs caller-built SQL instead of composing its own, then formats the result like
    ''' EmployeeTimeReport. ContractId, employeeId and typeId exist only as parameters for that SQL.
    ''' </summary>
    Public Shared Function EmployeeTimeNavigatorReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ContractId As Integer, ByVal sql As String, ByVal employeeId As Integer, ByVal typeId As Integer, ByVal Employee As String, ByVal TranType As String, ByVal Contract As String, ByVal Preview As Boolean)

        Dim report As New crptEmployeeTimeNavigatorReport
        Dim txt As TextObject

        Using cnContractSummaryNavigatorReport As New SqlConnection(Logic.Database.ConnectionString)
            cnContractSummaryNavigatorReport.Open()
            ' The sql argument is executed as given. It must use the five parameter names bound
            ' below, and all five are bound whether the text refers to them or not.
            Dim cmd As New SqlCommand(sql, cnContractSummaryNavigatorReport)
            With cmd.Parameters
                .AddWithValue("startDate", StartDate)
                .AddWithValue("endDate", EndDate)
                .AddWithValue("contractId", ContractId)
                .AddWithValue("employeeId", employeeId)
                .AddWithValue("typeId", typeId)
            End With
            Dim dataAdapter As New SqlDataAdapter(cmd)
            ' Fills the same typed table as EmployeeTimeReport, so the report reads whichever of
            ' that table's columns the caller's query returns.
            Dim dtEmployeeTimeNavigatorReport As New dsEmployeeTimeReport.DataTable1DataTable
            dataAdapter.Fill(dtEmployeeTimeNavigatorReport)
            report.SetDataSource(dtEmployeeTimeNavigatorReport)
            report.ReadRecords()
            SetPictureToLogo(report.ReportDefinition.ReportObjects.Item("Picture1"), report.DataDefinition.FormulaFields.Item("txtLogoPath"), 4860)
            txt = report.ReportDefinition.ReportObjects.Item("Company")
            txt.Text = Setup.Header1
            txt = report.ReportDefinition.ReportObjects.Item("Address")
            txt.Text = Setup.Header2
            txt = report.ReportDefinition.ReportObjects.Item("CityStateZip")
            txt.Text = Setup.Header3
            txt = report.ReportDefinition.ReportObjects.Item("PrintDateTime")
            txt.Text = Logic.User.current.username & " - " & Now

            txt = report.ReportDefinition.ReportObjects.Item("DateRange")
            ' Unlike EmployeeTimeReport, both dates use the default Date-to-String conversion
            ' here.
            txt.Text = StartDate & " - " & EndDate
            txt = report.ReportDefinition.ReportObjects.Item("Employee")
            txt.Text = Employee

            ' TranType and Contract are display captions shown exactly as the caller supplies
            ' them; they do not filter anything.
            txt = report.ReportDefinition.ReportObjects.Item("TranType")
            txt.Text = TranType

            txt = report.ReportDefinition.ReportObjects.Item("Contract")
            txt.Text = Contract


            ' Same ReturnObject dispatch as above. ReturnObject 1 returns the table built from the
            ' caller's SQL.
            If ReturnObject = 0 And Preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dtEmployeeTimeNavigatorReport
            ElseIf ReturnObject = 2 Then
                Return report
            ElseIf ReturnObject = 3 Then
                Dim rptView As New ReportViewer
                rptView.CrystalReportViewer1.ReportSource = report
                Return rptView
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function

    ''' <summary>
    ''' Service-record report for one contract within a date range. Only the logo is set; no header
    ''' text objects are filled.
    ''' </summary>
    Public Shared Function FleetMaintServiceRecordReport_ByContract(ByVal setup As SetupClass, ByVal returnObject As Integer, ByVal contractId As Integer, ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal preview As Boolean)

        Dim ds As New dsFleetMaintServiceRecordReport
        ' EnforceConstraints is turned off before Fill, so rows that break the typed DataSet's
        ' keys or null rules load instead of throwing.
        ds.EnforceConstraints = False

        Dim ta As New dsFleetMaintServiceRecordReportTableAdapters.FleetMaintServiceRecordsTableAdapter
        ' Takes its connection string from setup.CS, not from Logic.Database as the inline-SQL
        ' reports do.
        ta.Connection.ConnectionString = setup.CS
        ' The same four-argument Fill as ByVehicle. Here the contract ID goes third and 0 fourth,
        ' where ByVehicle puts its vehicle ID.
        ta.Fill(ds.FleetMaintServiceRecords, startDate, endDate, contractId, 0)

        Dim report As New crptFleetMaintServiceRecordReport_ByContract
        report.SetDataSource(ds)

        ' Only the logo is set inside the With block; the 2800 size argument differs from the 4860
        ' used by the employee and invoice reports.
        With report.ReportDefinition.ReportObjects

            SetPictureToLogo(.Item("Picture1"), report.DataDefinition.FormulaFields.Item("LogoPath"), 2800)
        End With

        ' For ReturnObject 1 this returns the whole DataSet, not a single table.
        If returnObject = 0 And preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf returnObject = 1 Then
            Return ds
        ElseIf returnObject = 2 Then
            Return report
        ElseIf returnObject = 3 Then
            Dim rptView = New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Same data load as FleetMaintServiceRecordReport_ByContract. The only differences are a
    ''' separate report class and the company header text filled in.
    ''' </summary>
    Public Shared Function FleetMaintServiceRecordReport_ByContract_Export(ByVal setup As SetupClass, ByVal returnObject As Integer, ByVal contractId As Integer, ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal preview As Boolean)

        Dim ds As New dsFleetMaintServiceRecordReport
        ds.EnforceConstraints = False

        Dim ta As New dsFleetMaintServiceRecordReportTableAdapters.FleetMaintServiceRecordsTableAdapter
        ta.Connection.ConnectionString = setup.CS
        ta.Fill(ds.FleetMaintServiceRecords, startDate, endDate, contractId, 0)

        Dim report As New crptFleetMaintServiceRecordReport_ByContract_Export
        report.SetDataSource(ds)

        With report.ReportDefinition.ReportObjects

            ' Inside the With block, .Item resolves against ReportDefinition.ReportObjects, so the
            ' logo and the three header fields below come from the same collection.
            SetPictureToLogo(.Item("Picture1"), report.DataDefinition.FormulaFields.Item("LogoPath"), 2800)

            Dim txt As TextObject
            txt = .Item("Company")
            txt.Text = setup.Header1
            txt = .Item("Address")
            txt.Text = setup.Header2
            txt = .Item("CityStateZip")
            txt.Text = setup.Header3
        End With

        If returnObject = 0 And preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf returnObject = 1 Then
            Return ds
        ElseIf returnObject = 2 Then
            Return report
        ElseIf returnObject = 3 Then
            Dim rptView = New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Service-record report for a single vehicle over all dates. It uses the same typed DataSet
    ''' and adapter as the contract reports.
    ''' </summary>
    Public Shared Function FleetMaintServiceRecordReport_ByVehicle(ByVal setup As SetupClass, ByVal returnObject As Integer, ByVal vehicleId As Integer, ByVal preview As Boolean)

        Dim ds As New dsFleetMaintServiceRecordReport
        ds.EnforceConstraints = False
        Dim ta As New dsFleetMaintServiceRecordReportTableAdapters.FleetMaintServiceRecordsTableAdapter
        ta.Connection.ConnectionString = setup.CS
        ' The method takes no dates from its caller, so fixed DateTime.FromBinary values fill both
        ' date arguments. The contract slot is 0 and the vehicle ID goes last.
        ta.Fill(ds.FleetMaintServiceRecords, DateTime.FromBinary(621355968000000000), DateTime.FromBinary(3154965120000000000), 0, vehicleId)

        Dim report As New crptFleetMaintServiceRecordReport_ByVehicle
        report.SetDataSource(ds)

        With report.ReportDefinition.ReportObjects
            SetPictureToLogo(.Item("Picture1"), report.DataDefinition.FormulaFields.Item("LogoPath"), 2800)

            Dim txt As TextObject
            txt = .Item("Company")
            txt.Text = setup.Header1
            txt = .Item("Address")
            txt.Text = setup.Header2
            txt = .Item("CityStateZip")
            txt.Text = setup.Header3
        End With

        If returnObject = 0 And preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf returnObject = 1 Then
            Return ds
        ElseIf returnObject = 2 Then
            Return report
        ElseIf returnObject = 3 Then
            Dim rptView = New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Lists active service contracts whose customer is flagged for HAZMAT, with each contract's
    ''' expiration date. Export defaults to False, so the printable layout is used unless asked.
    ''' </summary>
    Public Shared Function HAZMATExpiringReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim report As New crptHAZMATExpiringReport
        Dim sql As String
        Dim txt As TextObject

        ' The WHERE filter on Customer.HASMAT drops contracts with no matching customer, so the
        ' LEFT JOIN returns only matched rows. Rows are ordered by customer name, then contract
        ' ID.
        sql = "SELECT ServiceContract.ID, Customer.Name, ServiceContract.HazmatExpirationDate FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE Customer.HASMAT=1 AND ServiceContract.Status='Active' ORDER BY Customer.Name,ServiceContract.ID"

        Using cnSQL As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cnSQL.Open()
            Dim cmd As New SqlClient.SqlCommand(sql, cnSQL)
            Dim dataAdapter As New SqlClient.SqlDataAdapter(cmd)
            Dim dtData As New dsHAZMATExpiringReport.DataTable1DataTable
            dataAdapter.Fill(dtData)
            report.SetDataSource(dtData)
            report.ReadRecords()

            ' Export hides Section7 and Section8 together; otherwise both are shown.
            If Export Then
                report.Section8.SectionFormat.EnableSuppress = True
                report.Section7.SectionFormat.EnableSuppress = True
            Else
                report.Section8.SectionFormat.EnableSuppress = False
                report.Section7.SectionFormat.EnableSuppress = False
            End If

            ' ReturnObject 1 returns the DataTable, not a DataSet.
            If ReturnObject = 0 And Preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return dtData
            ElseIf ReturnObject = 2 Then
                Return report
            ElseIf ReturnObject = 3 Then
                Dim rptView As New ReportViewer
                rptView.CrystalReportViewer1.ReportSource = report
                Return rptView
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function

    'Print HOS Report
    Public Shared Function HOSReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal HOS As String, ByVal Preview As Boolean)
        ' Prints caller-supplied HOS text with no database query or data source. The report's
        ' contents come only from the header fields and the HOS string.
        Dim report As New crptHOSReport
        Dim txt As TextObject

        SetPictureToLogo(report.ReportDefinition.ReportObjects.Item("Picture1"), report.DataDefinition.FormulaFields.Item("LogoPath"), 4860)
        txt = report.ReportDefinition.ReportObjects.Item("Company")
        txt.Text = Setup.Header1
        txt = report.ReportDefinition.ReportObjects.Item("Address")
        txt.Text = Setup.Header2
        txt = report.ReportDefinition.ReportObjects.Item("CityStateZip")
        txt.Text = Setup.Header3
        txt = report.ReportDefinition.ReportObjects.Item("txtDate")
        ' The txtDate field is filled from Setup.Header4, not from a computed date.
        txt.Text = Setup.Header4
        txt = report.ReportDefinition.ReportObjects.Item("txtHOS")
        txt.Text = HOS


        ' ReturnObject 1 returns the HOS string itself, since this report has no data table.
        If ReturnObject = 0 And Preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return HOS
        ElseIf ReturnObject = 2 Then
            Return report
        ElseIf ReturnObject = 3 Then
            Dim rptView As New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
    End Function

    ''' <summary>
    ''' Prints a single invoice selected by DataID. Its contact block comes from cached company
    ''' settings rather than the Setup header lines, and no logo is set.
    ''' </summary>
    Public Shared Function InvoiceReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal DataID As Long, ByVal Preview As Boolean)
        Dim ds As New dsInvoiceReport
        Dim da As New dsInvoiceReportTableAdapters.InvoiceReportTableAdapter
        Dim report As New crptInvoiceReport
        Dim txt As TextObject

        ds.EnforceConstraints = False
        da.Connection.ConnectionString = Setup.CS
        ' The adapter query takes DataID as its only filter; constraints were disabled first so
        ' incomplete joined rows still load.
        da.Fill(ds.InvoiceReportDataTable, DataID)

        'customer info from company settings
        Dim companySettings As Logic.CompanySettings = Logic.CompanySettings.LoadCached

        report.SetDataSource(ds)
        ' These text objects are filled after SetDataSource, from the settings loaded above.
        txt = report.ReportDefinition.ReportObjects.Item("txtAddress")
        txt.Text = companySettings.address1
        txt = report.ReportDefinition.ReportObjects.Item("txtCityStateZip")
        ' City, state and zip are joined as "city, state zip". For example, city "A", state "B"
        ' and zip "1" give "A, B 1"; empty fields still leave the comma and space.
        txt.Text = companySettings.city & ", " & companySettings.state & " " & companySettings.zip
        txt = report.ReportDefinition.ReportObjects.Item("txtPhone")
        txt.Text = companySettings.phone
        txt = report.ReportDefinition.ReportObjects.Item("txtFax")
        txt.Text = companySettings.fax
        txt = report.ReportDefinition.ReportObjects.Item("txtEmail")
        txt.Text = companySettings.email
        txt = report.ReportDefinition.ReportObjects.Item("txtWebsite")
        txt.Text = companySettings.website


        ' ReturnObject 1 returns the DataSet holding the invoice rows.
        If ReturnObject = 0 And Preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return report
        ElseIf ReturnObject = 3 Then
            Dim rptView As New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function
    ''' <summary>
    ''' Detail lines for one invoice, selected by DataID. They load into the
    ''' InvoiceDetailReportDataTable of the same dsInvoiceReport DataSet that InvoiceReportPrint
    ''' uses, then bind to a detail report class.
    ''' </summary>
    Public Shared Function InvoiceDetailByInvoiceReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal DataID As Long, ByVal Preview As Boolean)
        Dim ds As New dsInvoiceReport
        Dim da As New dsInvoiceReportTableAdapters.InvoiceDetailReportTableAdapter
        Dim report As New crptInvoiceDetailByInvoiceReport2
        Dim txt As TextObject

        ds.EnforceConstraints = False
        da.Connection.ConnectionString = Setup.CS
        ' Only the detail table is filled; the DataSet's other table stays empty in what
        ' ReturnObject 1 returns.
        da.Fill(ds.InvoiceDetailReportDataTable, DataID)

        'customer info from company settings
        Dim companySettings As Logic.CompanySettings = Logic.CompanySettings.LoadCached

        report.SetDataSource(ds)

        SetPictureToLogo(report.ReportDefinition.ReportObjects.Item("Picture1"), report.DataDefinition.FormulaFields.Item("LogoPath"), 4860)

        ' The header comes from Setup's lines, unlike InvoiceReportPrint, which uses company
        ' settings.
        txt = report.ReportDefinition.ReportObjects.Item("Company")
        txt.Text = Setup.Header1
        txt = report.ReportDefinition.ReportObjects.Item("Address")
        txt.Text = Setup.Header2
        txt = report.ReportDefinition.ReportObjects.Item("CityStateZip")
        txt.Text = Setup.Header3


        If ReturnObject = 0 And Preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return report
        ElseIf ReturnObject = 3 Then
            Dim rptView As New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
    End Function

    ''' <summary>
    ''' Invoice detail across a date range, with an option to collapse the detail sections into a
    ''' summary.
    ''' </summary>
    Public Shared Function InvoiceDetailReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowDetails As Boolean, ByVal Preview As Boolean)
        Dim ds As New dsInvoiceDetailReport
        Dim da As New dsInvoiceDetailReportTableAdapters.InvoiceDetailTableAdapter
        Dim report As New crptInvoiceDetailReport
        Dim txt As TextObject


        ds.EnforceConstraints = False
        da.Connection.ConnectionString = Setup.CS

        ' The adapter query receives both dates as given; how the bounds are applied is decided by
        ' that query.
        da.Fill(ds.InvoiceDetailDataTable, StartDate, EndDate)

        report.SetDataSource(ds)

        SetPictureToLogo(report.ReportDefinition.ReportObjects.Item("Picture1"), report.DataDefinition.FormulaFields.Item("LogoPath"), 4860)

        txt = report.ReportDefinition.ReportObjects.Item("Company")
        txt.Text = Setup.Header1
        txt = report.ReportDefinition.ReportObjects.Item("Address")
        txt.Text = Setup.Header2
        txt = report.ReportDefinition.ReportObjects.Item("CityStateZip")
        txt.Text = Setup.Header3
        txt = report.ReportDefinition.ReportObjects.Item("txtAsOf")
        ' The txtAsOf field shows both dates in the default Date-to-String form, joined by " - ".
        txt.Text = StartDate & " - " & EndDate

        ' ShowDetails switches GroupHeaderSection2 and Section3 together; the same rows load
        ' either way.
        If ShowDetails Then
            report.GroupHeaderSection2.SectionFormat.EnableSuppress = False
            report.Section3.SectionFormat.EnableSuppress = False
        Else
            report.GroupHeaderSection2.SectionFormat.EnableSuppress = True
            report.Section3.SectionFormat.EnableSuppress = True

        End If
        ' Same dispatch as the other reports. ReturnObject 1 returns the dsInvoiceDetailReport
        ' DataSet.
        If ReturnObject = 0 And Preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return report
        ElseIf ReturnObject = 3 Then
            Dim rptView As New ReportViewer
            rptView.CrystalReportViewer1.ReportSource = report
            Return rptView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
    End Function

End Class
