' Builds Crystal Reports documents for maintenance schedules, MVR reports, annual reviews, SPH
' records, new-client checklists, positive drug tests, calendars and prospect contacts. Each
' method fills a typed dataset or DataTable, binds it with SetDataSource, then sets logo and
' header text objects. The data comes either from a generated table adapter pointed at Setup.CS or
' from a SqlCommand on Logic.Database.ConnectionString. The result is handed out by ReturnObject:
' 0 with Preview False prints one copy and disposes the report, 1 returns the data (or Nothing in
' some methods), 2 returns the report, 3 wraps it in a ReportViewer, and anything else throws
' ArgumentException. In every method the data is bound before the logo and text objects are set,
' and both happen before this dispatch.
Imports ReportingClass.dsMvrReportTableAdapters
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports ReportingClass.dsContractsByCustomerTableAdapters
Imports ReportingClass.dsLookupsTableAdapters
Imports Logic

Partial Public Class Reporting
    ''' <summary>
    ''' Fills the MaintenanceSchedules table for one contract and renders
    ''' crptMaintenanceSchedulesReport. It is declared without As, so it returns Object: Nothing
    ''' after printing, the dsMaintenanceSchedulesReport for code 1, the report for 2 and a
    ''' ReportViewer for 3. ReturnObject 0 with Preview True matches none of the branches, because 0
    ''' is not 1, 2 or 3. That case ends in the ArgumentException, and it does so in every method of
    ''' this file.
    ''' </summary>
    Public Shared Function MaintenanceSchedulesReportPrint(Setup As SetupClass, ReturnObject As Integer, ContractId As Integer, Preview As Boolean)
        Dim ds As New dsMaintenanceSchedulesReport
        ' Constraints are off so Fill can load rows that break the typed dataset's keys or
        ' non-null columns instead of raising ConstraintException.
        ds.EnforceConstraints = False
        Dim taMaintenanceSchedules As New dsMaintenanceSchedulesReportTableAdapters.MaintenanceSchedulesTableAdapter

        ' The adapter's design-time connection string is replaced with Setup.CS before Fill, so
        ' the report reads from whichever database the caller's setup names.
        taMaintenanceSchedules.Connection.ConnectionString = Setup.CS
        taMaintenanceSchedules.Fill(ds.MaintenanceSchedules, ContractId)
        Dim report As New crptMaintenanceSchedulesReport
        report.SetDataSource(ds)
        Dim Objs As ReportObjects = report.ReportDefinition.ReportObjects
        ' Picture1 must be a PictureObject in the report design, or the CType throws
        ' InvalidCastException; the picture and the LogoPath formula field go to SetPictureToLogo
        ' together.
        SetPictureToLogo(CType(Objs("Picture1"), PictureObject), report.DataDefinition.FormulaFields("LogoPath"), 3600)

        'If preview it always, otherwise print it
        If ReturnObject = 0 And Preview = False Then
            ' Prints one collated copy, with page bounds 0 and 0 so that all pages print; the
            ' report is then disposed because nothing returned refers to it.
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return report
        ElseIf ReturnObject = 3 Then
            ' The report is not disposed on this path; it stays referenced by the returned viewer
            ' form.
            Dim frmReport As New ReportViewer
            frmReport.CrystalReportViewer1.ReportSource = report
            Return frmReport
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Loads one MVR report, all its SuperVision child tables and its incident points into
    ''' dsMvrReport, then picks one of two report layouts from a contract-service lookup. The body
    ''' matches MvrReportPrint line for line apart from the local report variable's name.
    ''' </summary>
    Public Shared Function MvrByStateReportPrint(setup As SetupClass, returnObject As Integer, reportId As Integer, preview As Boolean)

        Dim ds As New dsMvrReport
        ds.EnforceConstraints = False

        ' Each of the eleven adapters gets setup.CS and fills one table filtered by reportId:
        ' MvrReport uses FillById, IncidentPoints uses Fill and the rest use FillByReportId.
        ' Setting each variable to Nothing only drops the local reference.
        Dim ta = New MvrReportTableAdapter
        ta.Connection.ConnectionString = setup.CS
        ta.FillById(ds.MvrReport, reportId)
        ta = Nothing

        Dim ta1 = New SuperVision_AdditionalAlertTableAdapter
        ta1.Connection.ConnectionString = setup.CS
        ta1.FillByReportId(ds.SuperVision_AdditionalAlert, reportId)
        ta1 = Nothing

        Dim ta2 = New SuperVision_AdditionalAlertAttributeTableAdapter
        ta2.Connection.ConnectionString = setup.CS
        ta2.FillByReportId(ds.SuperVision_AdditionalAlertAttribute, reportId)
        ta2 = Nothing

        Dim ta3 = New SuperVision_ClassTableAdapter
        ta3.Connection.ConnectionString = setup.CS
        ta3.FillByReportId(ds.SuperVision_Class, reportId)
        ta3 = Nothing

        Dim ta4 = New SuperVision_EndorsementTableAdapter
        ta4.Connection.ConnectionString = setup.CS
        ta4.FillByReportId(ds.SuperVision_Endorsement, reportId)
        ta4 = Nothing

        Dim ta5 = New SuperVision_RestrictionTableAdapter
        ta5.Connection.ConnectionString = setup.CS
        ta5.FillByReportId(ds.SuperVision_Restriction, reportId)
        ta5 = Nothing

        Dim ta6 = New SuperVision_IncidentTableAdapter
        ta6.Connection.ConnectionString = setup.CS
        ta6.FillByReportId(ds.SuperVision_Incident, reportId)
        ta6 = Nothing

        Dim ta7 = New SuperVision_IncidentAttributeTableAdapter
        ta7.Connection.ConnectionString = setup.CS
        ta7.FillByReportId(ds.SuperVision_IncidentAttribute, reportId)
        ta7 = Nothing

        Dim ta8 = New SuperVision_LicenseCommentTableAdapter
        ta8.Connection.ConnectionString = setup.CS
        ta8.FillByReportId(ds.SuperVision_LicenseComment, reportId)
        ta8 = Nothing

        Dim ta9 = New SuperVision_MedicalCertificateTableAdapter
        ta9.Connection.ConnectionString = setup.CS
        ta9.FillByReportId(ds.SuperVision_MedicalCertificate, reportId)
        ta9 = Nothing

        Dim ta10 = New IncidentPointsTableAdapter
        ta10.Connection.ConnectionString = setup.CS
        ta10.Fill(ds.IncidentPointsDataTable, reportId)
        ta10 = Nothing


        ' These default to False and 0, so when the lookup returns no row the plain crptMvrReport
        ' is used and no client logo is set.
        Dim isToUseRiskReport As Boolean = False
        Dim customerId As Long = 0

        ' This lookup uses Logic.Database.ConnectionString, not setup.CS, so it reads the
        ' application's configured database even when the caller's setup points elsewhere.
        Using conn As New SqlConnection(Logic.Database.ConnectionString)
            conn.Open()
            ' Looks for the checked ContractServiceMap row with service item 91 on the contract
            ' that owns this MVR report; ISNULL turns a null ID or contract into 0, and only the
            ' first row returned is read.
            Dim cmd As New SqlCommand("SELECT ISNULL(ID,0) AS ID,ISNULL(ServiceContractID,0) AS ContractID  FROM ContractServiceMap WHERE ServiceItemID=91 AND ISNULL(Checked,0)=1 AND ServiceContractID IN (SELECT contractId FROM SuperVision_MVRReport WHERE id=@reportId)", conn)
            cmd.Parameters.AddWithValue("reportId", reportId)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read() Then
                ' customerId takes the second column, the ServiceContractID, and this is the value
                ' later passed to SetPictureToClientLogo.
                customerId = Logic.Conversion.ToInteger(dr(1))
                ' A row whose ID is above 0 selects the risk layout; an ID that ISNULL turned into
                ' 0 keeps the plain layout.
                If Logic.Conversion.ToInteger(dr(0)) > 0 Then
                    isToUseRiskReport = True
                End If
            End If

        End Using

        If isToUseRiskReport Then


            ' Only the risk layout gets a logo, keyed by customerId; the plain layout in the Else
            ' branch sets no picture.
            Dim reportByState As New crptMvrReportWithRisk
            reportByState.SetDataSource(ds)
            SetPictureToClientLogo(CType(reportByState.ReportDefinition.ReportObjects("Picture1"), PictureObject), reportByState.DataDefinition.FormulaFields("LogoPath"), CInt(customerId), 3500)
            If returnObject = 0 And preview = False Then
                reportByState.PrintToPrinter(1, True, 0, 0)
                reportByState.Dispose()
                Return Nothing
            ElseIf returnObject = 1 Then
                ' Code 1 yields Nothing in both layouts, whereas MaintenanceSchedulesReportPrint
                ' returns its dataset for the same code.
                Return Nothing
            ElseIf returnObject = 2 Then
                Return reportByState
            ElseIf returnObject = 3 Then
                Dim frmReport As New ReportViewer
                frmReport.CrystalReportViewer1.ReportSource = reportByState
                Return frmReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        Else
            Dim reportByState As New crptMvrReport
            reportByState.SetDataSource(ds)
            If returnObject = 0 And preview = False Then
                reportByState.PrintToPrinter(1, True, 0, 0)
                reportByState.Dispose()
                Return Nothing
            ElseIf returnObject = 1 Then
                Return Nothing
            ElseIf returnObject = 2 Then
                Return reportByState
            ElseIf returnObject = 3 Then
                Dim frmReport As New ReportViewer
                frmReport.CrystalReportViewer1.ReportSource = reportByState
                Return frmReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End If


    End Function

    ''' <summary>
    ''' Performs the same data load, service-91 lookup and layout choice as MvrByStateReportPrint,
    ''' so a change to the queries or branches in one has to be repeated in the other for the two to
    ''' stay in step.
    ''' </summary>
    Public Shared Function MvrReportPrint(setup As SetupClass, returnObject As Integer, reportId As Integer, preview As Boolean)

        Dim ds As New dsMvrReport
        ds.EnforceConstraints = False

        Dim ta = New MvrReportTableAdapter
        ta.Connection.ConnectionString = setup.CS
        ta.FillById(ds.MvrReport, reportId)
        ta = Nothing

        Dim ta1 = New SuperVision_AdditionalAlertTableAdapter
        ta1.Connection.ConnectionString = setup.CS
        ta1.FillByReportId(ds.SuperVision_AdditionalAlert, reportId)
        ta1 = Nothing

        Dim ta2 = New SuperVision_AdditionalAlertAttributeTableAdapter
        ta2.Connection.ConnectionString = setup.CS
        ta2.FillByReportId(ds.SuperVision_AdditionalAlertAttribute, reportId)
        ta2 = Nothing

        Dim ta3 = New SuperVision_ClassTableAdapter
        ta3.Connection.ConnectionString = setup.CS
        ta3.FillByReportId(ds.SuperVision_Class, reportId)
        ta3 = Nothing

        Dim ta4 = New SuperVision_EndorsementTableAdapter
        ta4.Connection.ConnectionString = setup.CS
        ta4.FillByReportId(ds.SuperVision_Endorsement, reportId)
        ta4 = Nothing

        Dim ta5 = New SuperVision_RestrictionTableAdapter
        ta5.Connection.ConnectionString = setup.CS
        ta5.FillByReportId(ds.SuperVision_Restriction, reportId)
        ta5 = Nothing

        Dim ta6 = New SuperVision_IncidentTableAdapter
        ta6.Connection.ConnectionString = setup.CS
        ta6.FillByReportId(ds.SuperVision_Incident, reportId)
        ta6 = Nothing

        Dim ta7 = New SuperVision_IncidentAttributeTableAdapter
        ta7.Connection.ConnectionString = setup.CS
        ta7.FillByReportId(ds.SuperVision_IncidentAttribute, reportId)
        ta7 = Nothing

        Dim ta8 = New SuperVision_LicenseCommentTableAdapter
        ta8.Connection.ConnectionString = setup.CS
        ta8.FillByReportId(ds.SuperVision_LicenseComment, reportId)
        ta8 = Nothing

        Dim ta9 = New SuperVision_MedicalCertificateTableAdapter
        ta9.Connection.ConnectionString = setup.CS
        ta9.FillByReportId(ds.SuperVision_MedicalCertificate, reportId)
        ta9 = Nothing

        Dim ta10 = New IncidentPointsTableAdapter
        ta10.Connection.ConnectionString = setup.CS
        ta10.Fill(ds.IncidentPointsDataTable, reportId)
        ta10 = Nothing


        Dim isToUseRiskReport As Boolean = False
        Dim customerId As Long = 0

        Using conn As New SqlConnection(Logic.Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlCommand("SELECT ISNULL(ID,0) AS ID,ISNULL(ServiceContractID,0) AS ContractID  FROM ContractServiceMap WHERE ServiceItemID=91 AND ISNULL(Checked,0)=1 AND ServiceContractID IN (SELECT contractId FROM SuperVision_MVRReport WHERE id=@reportId)", conn)
            cmd.Parameters.AddWithValue("reportId", reportId)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read() Then
                customerId = Logic.Conversion.ToInteger(dr(1))
                If Logic.Conversion.ToInteger(dr(0)) > 0 Then
                    isToUseRiskReport = True
                End If
            End If

        End Using

        If isToUseRiskReport Then


            Dim report As New crptMvrReportWithRisk
            report.SetDataSource(ds)
            SetPictureToClientLogo(CType(report.ReportDefinition.ReportObjects("Picture1"), PictureObject), report.DataDefinition.FormulaFields("LogoPath"), CInt(customerId), 3500)
            If returnObject = 0 And preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf returnObject = 1 Then
                Return Nothing
            ElseIf returnObject = 2 Then
                Return report
            ElseIf returnObject = 3 Then
                Dim frmReport As New ReportViewer
                frmReport.CrystalReportViewer1.ReportSource = report
                Return frmReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        Else
            Dim report As New crptMvrReport
            report.SetDataSource(ds)
            If returnObject = 0 And preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf returnObject = 1 Then
                Return Nothing
            ElseIf returnObject = 2 Then
                Return report
            ElseIf returnObject = 3 Then
                Dim frmReport As New ReportViewer
                frmReport.CrystalReportViewer1.ReportSource = report
                Return frmReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End If


    End Function

    ''' <summary>
    ''' Fills DriverAnnualReview for a single review and renders crptAnnualReviewReport with no logo
    ''' or header text. reviewID is a Long but goes through CInt for the adapter, so an id above
    ''' Int32.MaxValue raises OverflowException before the query runs.
    ''' </summary>
    Public Shared Function AnnualReviewReportPrint(setup As SetupClass, returnObject As Integer, reviewID As Long, preview As Boolean)

        Dim ds As New dsAnnualReview
        ds.EnforceConstraints = False
        Dim report As crptAnnualReviewReport
        Dim taAnnualReview As New dsAnnualReviewTableAdapters.DriverAnnualReviewTableAdapter

        taAnnualReview.Connection.ConnectionString = setup.CS
        taAnnualReview.Fill(ds.DriverAnnualReviewDataTable, CInt(reviewID))

        taAnnualReview = Nothing

        report = New crptAnnualReviewReport
        report.SetDataSource(ds)

        'Only print to printer if to print the report
        If returnObject = 0 And preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf returnObject = 1 Then
            ' For code 1 the filled dataset is discarded and Nothing is returned.
            Return Nothing
        ElseIf returnObject = 2 Then
            'Start the report  and pass the report back
            Return report
        ElseIf returnObject = 3 Then
            Dim frmReport As New ReportViewer
            frmReport.CrystalReportViewer1.ReportSource = report
            Return frmReport
        Else

            Throw New ArgumentException("Invalid ReturnObject Number")
        End If


    End Function

    ''' <summary>
    ''' Fills the SPH record table, passing TCSSTaff then EmpID, and renders crptSPHRecordReport
    ''' with no logo or header text; code 1 returns Nothing.
    ''' </summary>
    Public Shared Function SPHRecordReport(setup As SetupClass, returnObject As Integer, EmpID As Long, preview As Boolean, TCSSTaff As String)

        Dim ds As New dsSPHRecord
        ds.EnforceConstraints = False
        Dim report As crptSPHRecordReport
        Dim taSPHRecordtable As New dsSPHRecordTableAdapters.SPHRecordTableAdapter

        taSPHRecordtable.Connection.ConnectionString = setup.CS
        taSPHRecordtable.Fill(ds.SPHRecordDataTable, TCSSTaff, EmpID)

        taSPHRecordtable = Nothing

        report = New crptSPHRecordReport
        report.SetDataSource(ds)

        'Only print to printer if to print the report
        If returnObject = 0 And preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf returnObject = 1 Then
            Return Nothing
        ElseIf returnObject = 2 Then
            'Start the report  and pass the report back
            Return report
        ElseIf returnObject = 3 Then
            Dim frmReport As New ReportViewer
            frmReport.CrystalReportViewer1.ReportSource = report
            Return frmReport
        Else

            Throw New ArgumentException("Invalid ReturnObject Number")
        End If


    End Function

    'New Client Checklist Report
    Public Shared Function NewClientChecklistReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, StartDate As Date, EndDate As Date, Preview As Boolean, Optional Export As Boolean = False)

        ' Passes StartDate and EndDate to the checklist adapter, binds the result, then sets the
        ' logo, the three Setup header lines and a date-range caption before dispatching; code 1
        ' returns the dataset.
        Dim ds As New dsNewClientChecklistReport
        Dim taNewClientChecklist As New dsNewClientChecklistReportTableAdapters.NewClientChecklistTableAdapter
        Dim report As New crptNewClientChecklistReport
        ds.EnforceConstraints = False

        taNewClientChecklist.Connection.ConnectionString = Setup.CS

        taNewClientChecklist.Fill(ds.NewClientChecklistDataTable, StartDate, EndDate)
        report.SetDataSource(ds)

        SetPictureToLogo(CType(report.ReportDefinition.ReportObjects("Picture1"), PictureObject), report.DataDefinition.FormulaFields("LogoPath"), 3600)

        Dim ReportField As TextObject

        'populate selection criteria
        ReportField = report.ReportDefinition.ReportObjects("Company")
        ' Header1 to Header3 fill the Company, Address and CityStateZip objects; each must be a
        ' TextObject in the design, or the implicit conversion in the assignment throws.
        ReportField.Text = Setup.Header1
        ReportField = report.ReportDefinition.ReportObjects("Address")
        ReportField.Text = Setup.Header2
        ReportField = report.ReportDefinition.ReportObjects("CityStateZip")
        ReportField.Text = Setup.Header3
        ReportField = report.ReportDefinition.ReportObjects("DateRange")
        ' Both dates use the current culture's short date pattern, so their time parts are
        ' dropped, and they are joined with " to ".
        ReportField.Text = FormatDateTime(StartDate, DateFormat.ShortDate) & " to " & FormatDateTime(EndDate, DateFormat.ShortDate)

        'Only print to printer if to print the report
        If ReturnObject = 0 And Preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            'modularity principles, each routine only does one thing
            Return ds
        ElseIf ReturnObject = 2 Then
            'Start the report  and pass the report back
            Return report
        ElseIf ReturnObject = 3 Then
            Dim frmReport As New ReportViewer
            frmReport.CrystalReportViewer1.ReportSource = report
            Return frmReport
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function


    'Positive Drug Test Report
    Public Shared Function PositiveDrugTestReport(ByRef Setup As SetupClass, ReturnObject As Integer, StartDate As String, EndDate As String, SortByDate As Boolean, Preview As Boolean, Optional Export As Boolean = False)

        ' Runs its own SQL for positive drug tests, binds the resulting DataTable, sets header
        ' captions and the export layout, then dispatches; code 1 returns the DataTable. StartDate
        ' and EndDate arrive as strings and are sent to SQL as string parameters.
        Dim sql As String
        Dim report As New crptPositiveDrugTestReport

        sql = "SELECT Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,DrugAlcoholTest.TestDate,DrugAlcoholTest.ID AS TestID,DrugAlcoholTest.DriverName,DrugAlcoholTest.Notes,DrugAlcoholTestType.Name AS DrugTestName,DrugAlcoholTest.CompletedDate"
        sql = sql & " FROM DrugAlcoholTest LEFT JOIN ServiceContract ON DrugAlcoholTest.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID"
        ' A test counts as positive when TestPositive is 1 or Status is 'Positive'; a null
        ' TestPositive counts as 0. Only tests whose TestDate lies between the two parameters are
        ' kept.
        sql = sql & " WHERE (ISNULL(TestPositive,0)=1 OR DrugAlcoholTest.Status='Positive') AND DrugAlcoholTest.TestDate BETWEEN @StartDate AND @EndDate"

        ' With SortByDate, TestDate leads the ORDER BY; otherwise rows are grouped by customer
        ' name and contract, with the test date last.
        If SortByDate Then
            sql = sql & " ORDER BY DrugAlcoholTest.TestDate,Customer.Name,ServiceContract.ID"
        Else
            sql = sql & " ORDER BY Customer.Name,ServiceContract.ID,DrugAlcoholTest.TestDate"
        End If

        Using conn As New SqlConnection(Logic.Database.ConnectionString)

            conn.Open()

            Dim cmd As New SqlCommand(sql, conn)
            Dim sqlDA As New SqlDataAdapter(cmd)
            Dim dt As New dsPositiveDrugTestReport.DataTable1DataTable

            ' If(x, String.Empty) swaps a Nothing string for an empty one, so AddWithValue always
            ' receives a string, and SQL Server converts the text for the BETWEEN comparison.
            cmd.Parameters.AddWithValue("StartDate", If(StartDate, String.Empty))
            cmd.Parameters.AddWithValue("EndDate", If(EndDate, String.Empty))

            sqlDA.Fill(dt)

            report.SetDataSource(dt)
            ' ReadRecords makes the report load the bound rows immediately, before the caption
            ' objects are filled.
            report.ReadRecords()

            SetPictureToLogo(CType(report.ReportDefinition.ReportObjects("Picture1"), PictureObject), report.DataDefinition.FormulaFields("LogoPath"), 4860)

            Dim ReportField As TextObject

            'populate selection criteria
            ReportField = report.ReportDefinition.ReportObjects("Company")
            ReportField.Text = Setup.Header1
            ReportField = report.ReportDefinition.ReportObjects("Address")
            ReportField.Text = Setup.Header2
            ReportField = report.ReportDefinition.ReportObjects("CityStateZip")
            ReportField.Text = Setup.Header3
            ReportField = report.ReportDefinition.ReportObjects("PrintDateTime")
            ' The print caption is the current user's name followed by Now, converted to text by
            ' concatenation in the current culture.
            ReportField.Text = User.current.username & " - " & Now
            ReportField = report.ReportDefinition.ReportObjects("txtDate")
            ' Only EndDate goes through CDate and is reformatted as M/d/yyyy, while StartDate is
            ' shown exactly as passed; an EndDate that does not parse as a date throws
            ' InvalidCastException here.
            ReportField.Text = StartDate & " - " & CDate(EndDate).Format("M/d/yyyy")

            ' Export suppresses Section7 and Section8, and any other call re-enables them, so this
            ' flag alone decides their visibility on this report instance.
            If Export Then
                report.Section8.SectionFormat.EnableSuppress = True
                report.Section7.SectionFormat.EnableSuppress = True
            Else
                report.Section8.SectionFormat.EnableSuppress = False
                report.Section7.SectionFormat.EnableSuppress = False
            End If

            'Only print to printer if to print the report
            If ReturnObject = 0 And Preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                'modularity principles, each routine only does one thing
                Return dt
            ElseIf ReturnObject = 2 Then
                'Start the report  and pass the report back
                Return report
            ElseIf ReturnObject = 3 Then
                Dim frmReport As New ReportViewer
                frmReport.CrystalReportViewer1.ReportSource = report
                Return frmReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If

        End Using

    End Function

    Public Shared Function PrintCalendarReport(ByRef Setup As SetupClass, ReturnObject As Integer, sql As String, StartDate As Date, EndDate As Date, Preview As Boolean)

        Dim report As New crptCalendarReport

        Using conn As New SqlConnection(Logic.Database.ConnectionString)

            conn.Open()

            Dim cmd As New SqlCommand(sql, conn)
            Dim sqlDA As New SqlDataAdapter(cmd)
            Dim dt As New dsCalendarReport.DataTable1DataTable

            cmd.Parameters.AddWithValue("UserId", User.current.id)
            cmd.Parameters.AddWithValue("StartDate", StartDate)
            cmd.Parameters.AddWithValue("EndDate", EndDate)

            sqlDA.Fill(dt)

            report.SetDataSource(dt)
            report.ReadRecords()

            Dim ReportField As TextObject
            'populate selection criteria
            ReportField = report.ReportDefinition.ReportObjects("Company")
            ReportField.Text = Setup.Header1
            ReportField = report.ReportDefinition.ReportObjects("Address")
            ReportField.Text = Setup.Header2
            ReportField = report.ReportDefinition.ReportObjects("CityStateZip")
            ReportField.Text = Setup.Header3
            ReportField = report.ReportDefinition.ReportObjects("PrintDateTime")
            ReportField.Text = User.current.username & " - " & Now

            'Only print to printer if to print the report
            If ReturnObject = 0 And Preview = False Then
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                'modularity principles, each routine only does one thing
                Return dt
            ElseIf ReturnObject = 2 Then
                'Start the report  and pass the report back
                Return report
            ElseIf ReturnObject = 3 Then
                Dim frmReport As New ReportViewer
                frmReport.CrystalReportViewer1.ReportSource = report
                Return frmReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function

    ''' <summary>
    ''' Fills one prospect contact's details by ContactID, sets the logo and three header lines, and
    ''' dispatches; code 1 returns the filled dsProspectContactDetailReport.
    ''' </summary>
    Public Shared Function ProspectContactDetailReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContactID As Long, Preview As Boolean)

        Dim ds As New dsProspectContactDetailReport
        Dim taProspectContactDetail As New dsProspectContactDetailReportTableAdapters.ProspectContactDetailTableAdapter
        Dim report As New crptProspectContactDetailReport
        ds.EnforceConstraints = False

        taProspectContactDetail.Connection.ConnectionString = Setup.CS

        taProspectContactDetail.Fill(ds.ProspectContactDetailDataTable, ContactID)
        report.SetDataSource(ds)

        SetPictureToLogo(CType(report.ReportDefinition.ReportObjects("Picture1"), PictureObject), report.DataDefinition.FormulaFields("LogoPath"), 4860)

        Dim ReportField As TextObject

        'populate selection criteria
        ReportField = report.ReportDefinition.ReportObjects("Company")
        ReportField.Text = Setup.Header1
        ReportField = report.ReportDefinition.ReportObjects("Address")
        ReportField.Text = Setup.Header2
        ReportField = report.ReportDefinition.ReportObjects("CityStateZip")
        ReportField.Text = Setup.Header3

        'Only print to printer if to print the report
        If ReturnObject = 0 And Preview = False Then
            report.PrintToPrinter(1, True, 0, 0)
            report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            'modularity principles, each routine only does one thing
            Return ds
        ElseIf ReturnObject = 2 Then
            'Start the report  and pass the report back
            Return report
        ElseIf ReturnObject = 3 Then
            Dim frmReport As New ReportViewer
            frmReport.CrystalReportViewer1.ReportSource = report
            Return frmReport
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

End Class
