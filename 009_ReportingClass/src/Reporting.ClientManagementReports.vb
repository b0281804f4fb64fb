' Builds Crystal client-management reports as shared functions of Reporting. Each function loads
' rows from SQL Server, either through a typed table adapter on Setup.CS or through SqlCommand
' text on Database.ConnectionString. It binds the rows to a report class, writes the Setup header
' lines, the logo and other text objects, and then acts on ReturnObject. Code 0 with preview off
' prints one copy and returns Nothing, 1 returns the data, 2 returns the report, 3 returns an
' unshown ReportViewer holding it, and anything else throws ArgumentException.
' ClientMgmtReport_OBDAVIO also assembles its main query from its flags and fills three
' subreports.
Imports Logic
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class Reporting
    ''' <summary>
    ''' SD and ED arrive as strings and go to the adapter together with useDate and specialistId.
    ''' filterText never reaches the query and is only printed in txtFilter. The return type is an
    ''' implicit Object.
    ''' </summary>
    Shared Function ClientLossReport(ByVal setup As SetupClass, ByVal ReturnObject As Integer, ByVal filterText As String, ByVal specialistId As Integer, ByVal useDate As Boolean, ByVal SD As String, ByVal ED As String, ByVal preview As Boolean)

        Dim mydata As New dsClientLossReport
        ' Turned off so that rows breaking the typed dataset's keys or null rules do not make Fill
        ' throw.
        mydata.EnforceConstraints = False

        Dim DA As New dsClientLossReportTableAdapters.ClientLossReportTableAdapter

        ' The adapter connects with setup.CS, whatever connection string it was built with.
        DA.Connection.ConnectionString = setup.CS
        DA.Fill(mydata.ClientLossReport, specialistId, useDate, SD, ED)

        Dim report As New crptClientLossReport
        report.SetDataSource(mydata)

        ' Sets the logo through the shared helper, using the report's picLogo object and its
        ' logoPath formula field.
        SetPictureToLogo(report.ReportDefinition.ReportObjects("picLogo"), report.DataDefinition.FormulaFields("logoPath"), 4860)

        Dim company As TextObject = report.ReportDefinition.ReportObjects("Company")
        company.Text = setup.Header1

        Dim address As TextObject = report.ReportDefinition.ReportObjects("Address")
        address.Text = setup.Header2

        Dim cityStateZip As TextObject = report.ReportDefinition.ReportObjects("CityStateZip")
        cityStateZip.Text = setup.Header3

        Dim FilterTextBox As TextObject = report.ReportDefinition.ReportObjects("txtFilter")
        FilterTextBox.Text = filterText

        ' PrintToPrinter(1, True, 0, 0) prints one collated copy of all pages. The Finally block
        ' closes and disposes the report even if printing throws, and nothing is returned.
        If ReturnObject = 0 And preview = False Then
            Try
                report.PrintToPrinter(1, True, 0, 0)
            Finally
                report.Close()
                report.Dispose()
            End Try
            Return Nothing
        ElseIf ReturnObject = 1 Then
            ' Returns only the filled dataset. The report built above is not handed back.
            Return mydata
        ElseIf ReturnObject = 2 Then
            Return report
        ElseIf ReturnObject = 3 Then
            ' The viewer form is created and loaded but not shown. Showing it is up to the caller.
            Dim newReportViewer As New ReportViewer
            newReportViewer.CrystalReportViewer1.ReportSource = report
            Return newReportViewer
        Else
            ' Reached by any other code, including 0 with preview True.
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    Public Shared Function ClientMgmtNewReport_OBDAVIO(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal HidePricing As Boolean, ByVal SpecialistID As Long, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim ContactType As String
        ' Finds the contact type row flagged MgmtReport=1 through Database.ConnectionString, a
        ' different source setting from the Setup.CS used by the fill below.
        Using sqlPDLConnect As New SqlConnection(Database.ConnectionString)
            sqlPDLConnect.Open()

            Dim sqlGetContact As New SqlCommand("Select ID FROM CustomerContactType WHERE MgmtReport=1", sqlPDLConnect)
            Dim ContactNum As Integer = ToInteger(sqlGetContact.ExecuteScalar)
            ' When the lookup converts to 0, for example when no row matches, contact type "3" is
            ' used instead.
            If ContactNum = 0 Then
                ContactType = "3"
            Else
                ' The integer is stored in its string form, so an ID of 7 becomes "7" for the
                ' adapter parameter.
                ContactType = ContactNum
            End If
        End Using

        Dim mydata As New dsClientMgmtNewReport
        Dim DA As New dsClientMgmtNewReportTableAdapters.ClientMgmtNewTableAdapter
        Dim Report As New crptClientMgmtNewReport
        mydata.EnforceConstraints = False
        ' Allows up to 300 for the fill, well above the 180 seconds given to the commands in
        ' ClientMgmtReport_OBDAVIO.
        DA.SelectCommandTimeout = 300
        DA.Connection.ConnectionString = Setup.CS
        DA.Fill(mydata.ClientMgmtNewDataTable, StartDate, EndDate, SpecialistID, ContactType)
        Report.SetDataSource(mydata)

        SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)
        Dim Company As TextObject = Report.ReportDefinition.ReportObjects("Company")
        Company.Text = Setup.Header1
        Company = Report.ReportDefinition.ReportObjects("Address")
        Company.Text = Setup.Header2
        Company = Report.ReportDefinition.ReportObjects("CityStateZip")
        Company.Text = Setup.Header3
        Company = Report.ReportDefinition.ReportObjects("PrintDateTime")
        ' Stamps the current user and the current time, then adds the date range, for example
        ' "user - now | start - end".
        Company.Text = User.current.username & " - " & Now
        Company.Text &= " | " & StartDate & " - " & EndDate
        Dim CrFormulaField As FormulaFieldDefinition = Report.DataDefinition.FormulaFields("HidePricing")
        ' Writes a quoted literal, so the formula becomes "1" when HidePricing is True and "0"
        ' otherwise, and evaluates to a string.
        CrFormulaField.Text = """" & If(HidePricing = True, "1", "0") & """"

        ' Both branches set the suppression, so Section7 and Section8 always follow Export rather
        ' than the template's stored setting.
        If Export = True Then
            Report.Section8.SectionFormat.EnableSuppress = True
            Report.Section7.SectionFormat.EnableSuppress = True
        Else
            Report.Section8.SectionFormat.EnableSuppress = False
            Report.Section7.SectionFormat.EnableSuppress = False
        End If

        ' After printing and disposing, the chain ends and control reaches the final Return
        ' Nothing. A 0 with Preview True throws instead.
        If ReturnObject = 0 And Preview = False Then
            Report.PrintToPrinter(1, True, 0, 0)
            Report.Dispose()
        ElseIf ReturnObject = 1 Then
            Return mydata
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim NewReportViewer As New ReportViewer
            NewReportViewer.CrystalReportViewer1.ReportSource = Report
            Return NewReportViewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Fills by PartnerID alone and stamps user and time, but no date range, into PrintDateTime.
    ''' ReturnObject is handled as in the other functions.
    ''' </summary>
    Public Shared Function PartnerAgreementReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal PartnerID As Long, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim mydata As New dsPartnerAgreementReport
        Dim DA As New dsPartnerAgreementReportTableAdapters.PartnerAgreementTableAdapter
        Dim Report As New crptPartnerAgreementReport
        mydata.EnforceConstraints = False
        DA.Connection.ConnectionString = Setup.CS
        DA.Fill(mydata.PartnerAgreementDataTable, PartnerID)

        Report.SetDataSource(mydata)

        SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)
        Dim Company As TextObject = Report.ReportDefinition.ReportObjects("Company")
        Company.Text = Setup.Header1
        Company = Report.ReportDefinition.ReportObjects("Address")
        Company.Text = Setup.Header2
        Company = Report.ReportDefinition.ReportObjects("CityStateZip")
        Company.Text = Setup.Header3
        Company = Report.ReportDefinition.ReportObjects("PrintDateTime")
        Company.Text = User.current.username & " - " & Now

        ' Code 0 with Preview False prints, disposes and falls through to Return Nothing. Codes 1
        ' to 3 return the dataset, the report or a viewer.
        If ReturnObject = 0 And Preview = False Then
            Report.PrintToPrinter(1, True, 0, 0)
            Report.Dispose()
        ElseIf ReturnObject = 1 Then
            Return mydata
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim NewReportViewer As New ReportViewer
            NewReportViewer.CrystalReportViewer1.ReportSource = Report
            Return NewReportViewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Unlike the other functions, this one builds the main query text itself and loads four
    ''' DataTables on one connection. The main table goes to the report and the three others go to
    ''' the Driver, Vehicle and Drug subreports.
    ''' </summary>
    Public Shared Function ClientMgmtReport_OBDAVIO(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal SortBy As String, ByVal ShowDriver As Boolean, ByVal ShowVehicle As Boolean, ByVal ShowDA As Boolean, ByVal MVRDate As Date, ByVal PAIDate As Date, ByVal TestDate As Date, ByVal VisitStart As Date, ByVal VisitEnd As Date, ByVal HidePricing As Boolean, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        ' Create Report
        Dim Report As New crptClientMgmtReport
        Dim SQLMain As String
        ' Only the exact value "Client" sorts by client name. Any other value sorts by last visit.
        Dim ClientSort As Boolean = SortBy = "Client"
        Dim ContactType As String

        ' The same contact type lookup as in ClientMgmtNewReport_OBDAVIO, with the same fallback
        ' to "3". The value is passed as @ContactType below.
        Using sqlPDLConnect As New SqlConnection(Database.ConnectionString)
            sqlPDLConnect.Open()

            Dim sqlGetContact As New SqlCommand("Select ID FROM CustomerContactType WHERE MgmtReport=1", sqlPDLConnect)
            Dim ContactNum As Integer = ToInteger(sqlGetContact.ExecuteScalar)
            If ContactNum = 0 Then
                ContactType = "3"
            Else
                ContactType = ContactNum
            End If
        End Using

        ' Main SQL query
        SQLMain = "Select Employee.FirstName + ' ' + Employee.LastName AS ContractManager,ServiceContract.ID AS ContractID,"
        SQLMain &= "Customer.Name AS ClientName,ISNULL(ServiceContract.ContractLoad,0) AS ContractLoad,ISNULL(ServiceContract.ContractOverNight,0) AS ContractOverNight,"
        SQLMain &= " (SELECT COUNT(ID) FROM Vehicle WHERE ContractID=ServiceContract.ID AND NotInService=0) AS VehicleCount,"
        SQLMain &= " (SELECT COUNT(ID) FROM Driver WHERE ContractID=ServiceContract.ID AND Terminated=0) AS DriverCount,"
        ' LastVisit and LastVisitDesc use the same ContactType filter and EndTime ordering, so
        ' without ties both come from the latest matching contact.
        SQLMain &= " (SELECT TOP 1 EndTime FROM CustomerContact WHERE ContractID=ServiceContract.ID AND ContactTypeID=@ContactType ORDER BY EndTime DESC) AS LastVisit,"
        SQLMain &= " (SELECT TOP 1 ShortDescription FROM CustomerContact WHERE ContractID=ServiceContract.ID AND ContactTypeID=@ContactType ORDER BY EndTime DESC) AS LastVisitDesc,"
        ' Both ends are inclusive, so a visit ending exactly at @VisitEnd is counted.
        SQLMain &= " (SELECT COUNT(ID) FROM CustomerContact WHERE ContractID=ServiceContract.ID AND ContactTypeID=@ContactType AND EndTime>=@VisitStart AND EndTime<=@VisitEnd) AS VisitCount,"
        SQLMain &= " ISNULL((SELECT SUM(Total) FROM Invoice WHERE ContractID=ServiceContract.ID AND InvoiceDate>=@VisitStart AND InvoiceDate<=@VisitEnd),0) AS Billed,"

        ' Each disabled flag still emits a literal 0 column under the same name, so the result
        ' always has MVRCount, PAICount and DrugCount for the typed table.
        If ShowDriver Then
            SQLMain &= " ISNULL((SELECT COUNT(ID) FROM Driver WHERE ContractID=ServiceContract.ID AND MVRExpire<=@MVRDate AND Terminated=0),0) AS MVRCount,"
        Else
            SQLMain &= "0 AS MVRCount,"
        End If

        If ShowVehicle Then
            SQLMain &= " ISNULL((SELECT COUNT(ID) FROM Vehicle WHERE ContractID=ServiceContract.ID AND PAIDue<=@PAIDate AND NotInService=0),0) AS PAICount,"
        Else
            SQLMain &= " 0 AS PAICount,"
        End If

        If ShowDA Then
            SQLMain &= " ISNULL((SELECT COUNT(ID) FROM DrugAlcoholTest WHERE ContractID=ServiceContract.ID AND DueDate<=@TestDate AND Completed=0),0) AS DrugCount,"
        Else
            SQLMain &= " 0 AS DrugCount,"
        End If
        ' Minutes are divided by 60.0 to give fractional hours, so a 90-minute contact adds 1.5.
        SQLMain &= " ISNULL((SELECT SUM(DATEDIFF(minute,StartTime,EndTime)/60.0) FROM CustomerContact WHERE ContractID=ServiceContract.ID AND EndTime>=@VisitStart AND EndTime<=@VisitEnd),0) AS HoursCharged,"
        SQLMain &= " ISNULL((SELECT SUM(TravelTime) FROM CustomerContact WHERE ContractID=ServiceContract.ID AND EndTime>=@VisitStart AND EndTime<=@VisitEnd),0) AS HoursTravel,"
        ' A whole-month DATEDIFF from ContractDate to the server's current date.
        SQLMain &= " ContractDate,DATEDIFF(month,ContractDate,GETDATE()) AS ContractLength"
        ' Adds PriceExt over invoice lines whose description contains either phrase, within the
        ' visit range. The Invoice.ContractID condition in WHERE keeps only lines that have a
        ' matching invoice.
        SQLMain &= " ,ISNULL((SELECT SUM(PriceExt) FROM InvoiceItems LEFT JOIN Invoice ON InvoiceItems.InvoiceID=Invoice.ID WHERE (InvoiceItems.Description LIKE '%Service Contract Fee%' OR InvoiceItems.Description LIKE '%Hourly Rate%') AND Invoice.ContractID=ServiceContract.ID AND InvoiceDate>=@VisitStart AND InvoiceDate<=@VisitEnd),0) AS TORSATRABilled"
        SQLMain &= " ,CustomerClientType.Name AS ClientType,CustomerType.Name AS CarrierType"
        SQLMain &= " From"
        SQLMain &= " ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID"
        SQLMain &= " LEFT JOIN Employee ON ServiceContract.ContractManagerID=Employee.ID"
        SQLMain &= " LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID"
        SQLMain &= " Where"
        ' Only active contracts appear in the main table.
        SQLMain &= " ServiceContract.Status='Active'"
        ' Rows are grouped by contract manager first. The second key comes from ClientSort, which
        ' puts the latest visit first when it is False.
        SQLMain &= " ORDER BY Employee.LastName,Employee.FirstName,"

        If ClientSort Then
            SQLMain &= " Customer.Name,ServiceContract.ID"
        Else
            SQLMain &= " LastVisit DESC,Customer.Name,ServiceContract.ID"
        End If

        ' Every command below shares this connection. The Using block closes it on each return
        ' path, including a throw.
        Using sqlCMConnect As New SqlConnection(Database.ConnectionString)
            sqlCMConnect.Open()
            Dim sqlCMCommand As New SqlCommand(SQLMain, sqlCMConnect)
            sqlCMCommand.Parameters.AddWithValue("@ContactType", ContactType)
            sqlCMCommand.Parameters.AddWithValue("@VisitStart", VisitStart)
            sqlCMCommand.Parameters.AddWithValue("@VisitEnd", VisitEnd)
            sqlCMCommand.Parameters.AddWithValue("@MVRDate", MVRDate)
            sqlCMCommand.Parameters.AddWithValue("@PAIDate", PAIDate)
            sqlCMCommand.Parameters.AddWithValue("@TestDate", TestDate)

            ' SQL statements for subreports
            Dim sqlDriver As New SqlCommand("SELECT ContractID,LastName + ', ' + FirstName AS DriverName, dbo.MaskSocial(SSN) AS SSN, MVRExpire, ISNULL(CDL,0) AS CDL FROM Driver WHERE MVRExpire<=@MVRDate AND Terminated=0 ORDER BY ContractID,MVRExpire", sqlCMConnect)
            sqlDriver.Parameters.AddWithValue("@MVRDate", MVRDate)
            Dim sqlVehicle As New SqlCommand("SELECT ContractID,Unit,UnitYear + ' ' + Make + ' ' + model AS MakeModel,VIN,PAIDue FROM Vehicle WHERE PAIDue<=@PAIDate AND NotInService=0 ORDER BY ContractID", sqlCMConnect)
            sqlVehicle.Parameters.AddWithValue("@PAIDate", PAIDate)
            Dim sqlTests As New SqlCommand("SELECT ContractID,DriverName,DrugAlcoholTestType.Name AS TestType,DueDate FROM DrugAlcoholTest LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DueDate<=@TestDate AND Completed=0 ORDER BY ContractID", sqlCMConnect)
            sqlTests.Parameters.AddWithValue("@TestDate", TestDate)

            ' Each of the four commands may run up to 180 seconds.
            sqlCMCommand.CommandTimeout = 180
            sqlDriver.CommandTimeout = 180
            sqlVehicle.CommandTimeout = 180
            sqlTests.CommandTimeout = 180

            'Create and Fill dataset for subreport
            Dim adptDriver As New SqlDataAdapter(sqlDriver)
            ' Each subreport table is filled and attached before the main report gets its own data
            ' source.
            Dim tblDriver As New dsClientMgmtReport.DriverDataTable
            adptDriver.Fill(tblDriver)
            Dim ReportDriverCrSubreport As ReportDocument = Report.OpenSubreport("Driver")
            ReportDriverCrSubreport.SetDataSource(tblDriver)

            Dim adptVehicle As New SqlDataAdapter(sqlVehicle)
            Dim tblVehicle As New dsClientMgmtReport.VehicleDataTable
            adptVehicle.Fill(tblVehicle)
            Dim ReportVehicleCrSubreport As ReportDocument = Report.OpenSubreport("Vehicle")
            ReportVehicleCrSubreport.SetDataSource(tblVehicle)

            Dim adptDrug As New SqlDataAdapter(sqlTests)
            Dim tblDrug As New dsClientMgmtReport.DrugAlcoholTestDataTable
            adptDrug.Fill(tblDrug)
            Dim ReportDrugCrSubreport As ReportDocument = Report.OpenSubreport("Drug")
            ReportDrugCrSubreport.SetDataSource(tblDrug)

            ' Create Adapter and fill data for main report
            Dim ContractsAdapter As New SqlDataAdapter(sqlCMCommand)
            Dim ContractsTable As New dsClientMgmtReport.DataTable1DataTable

            ' The column names returned by SQLMain have to match DataTable1DataTable for the fill
            ' to populate its columns.
            ContractsAdapter.Fill(ContractsTable)
            Report.SetDataSource(ContractsTable)

            ' Makes the report read its bound rows now, while the connection is still open.
            Report.ReadRecords()

            ' Set Logo
            SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)

            Dim ReportTextBox As TextObject = Report.ReportDefinition.ReportObjects("Company")
            ReportTextBox.Text = Setup.Header1

            ReportTextBox = Report.ReportDefinition.ReportObjects("Address")
            ReportTextBox.Text = Setup.Header2

            ReportTextBox = Report.ReportDefinition.ReportObjects("CityStateZip")
            ReportTextBox.Text = Setup.Header3

            ReportTextBox = Report.ReportDefinition.ReportObjects("PrintDateTime")
            ReportTextBox.Text = User.current.username & " - " & Now
            ReportTextBox.Text &= " | " & VisitStart & " - " & VisitEnd

            ' The same quoted "1" or "0" formula text as in ClientMgmtNewReport_OBDAVIO.
            Dim CrFormulaField As FormulaFieldDefinition = Report.DataDefinition.FormulaFields("HidePricing")
            CrFormulaField.Text = """" & If(HidePricing = True, "1", "0") & """"

            ' Sections 6 to 8 are suppressed together for export and explicitly shown otherwise.
            If Export = True Then
                Report.Section8.SectionFormat.EnableSuppress = True
                Report.Section7.SectionFormat.EnableSuppress = True
                Report.Section6.SectionFormat.EnableSuppress = True
            Else
                Report.Section8.SectionFormat.EnableSuppress = False
                Report.Section7.SectionFormat.EnableSuppress = False
                Report.Section6.SectionFormat.EnableSuppress = False
            End If

            ' Code 1 returns only the main ContractsTable, not the subreport tables. Code 0 with
            ' Preview True throws.
            If ReturnObject = 0 And Preview = False Then
                Report.PrintToPrinter(1, True, 0, 0)
                Report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ContractsTable
            ElseIf ReturnObject = 2 Then
                Return Report
            ElseIf ReturnObject = 3 Then
                Dim NewReportViewer As New ReportViewer
                NewReportViewer.CrystalReportViewer1.ReportSource = Report
                Return NewReportViewer
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using

    End Function

End Class
