' Produces client-service, visit and accident reports in Crystal Reports through the same fill,
' bind, decorate and return flow used across Reporting. Rows come either from table adapters
' pointed at Setup.CS or from SQL built here and run on Logic.Database.ConnectionString. The
' sold-by report also fills three subreports from separate queries before binding its main table.
' After binding, logo and header objects are stamped, and the Export or Audit flags toggle section
' suppression. The ReturnObject code picks the output: 0 prints and disposes when Preview is
' False, 1 returns the data, 2 the report, 3 a ReportViewer, and any other value throws
' ArgumentException.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Logic

Partial Public Class Reporting

#Region "ClientMgmtSoldByReport"
    ''' <summary>
    ''' Summarizes active contracts by the employee who sold them. Counts of overdue MVRs, PAIs and
    ''' drug tests use their own cut-off dates, and the visit, billing and hours figures cover the
    ''' VisitStart to VisitEnd window.
    ''' </summary>
    Public Shared Function ClientMgmtSoldByReport(ByRef Setup As SetupClass, ReturnObject As Integer, SortBy As String, ShowDriver As Boolean, ShowVehicle As Boolean, ShowDA As Boolean, MVRDate As Date, PAIDate As Date, TestDate As Date, VisitStart As Date, VisitEnd As Date, HidePricing As Boolean, Preview As Boolean, Optional Export As Boolean = False)
        Dim SQL As String
        Dim rpt As New crptClientMgmtSoldByReport
        Dim Custom As Boolean = False
        Dim sMgmtID As String

        'get mgmt report contact type
        Using masterConn As New SqlConnection(Logic.Database.ConnectionString)
            ' The contact type flagged MgmtReport=1 drives the visit columns, so its ID is read
            ' first on a short-lived connection of its own.
            masterConn.Open()
            Dim getMgmtID As New SqlCommand("SELECT ID FROM CustomerContactType WHERE MgmtReport=1", masterConn)
            Dim iMgmtID As Integer = Logic.Conversion.ToInteger(getMgmtID.ExecuteScalar)
            ' When the scalar converts to 0, ID 3 is used instead. Either way the text holds only
            ' an integer's digits when it is concatenated into the SQL below.
            sMgmtID = If(iMgmtID = 0, "3", CStr(iMgmtID))
        End Using

        SQL = "SELECT ISNULL(SoldBy.FirstName,'') + ' ' + ISNULL(SoldBy.LastName,'') AS SoldBy,Employee.FirstName + ' ' + Employee.LastName AS ContractManager,ServiceContract.ID AS ContractID,Customer.Name AS ClientName,ISNULL(ServiceContract.ContractLoad,0) AS ContractLoad,ISNULL(ServiceContract.ContractOverNight,0) AS ContractOverNight,"
        SQL &= " (SELECT COUNT(ID) FROM Vehicle WHERE ContractID=ServiceContract.ID AND NotInService=0) AS VehicleCount,"
        SQL &= " (SELECT COUNT(ID) FROM Driver WHERE ContractID=ServiceContract.ID AND Terminated=0) AS DriverCount,"
        ' LastVisit and LastVisitDesc come from the same latest management contact by EndTime,
        ' through two matching TOP 1 subqueries.
        SQL &= " (SELECT TOP 1 EndTime FROM CustomerContact WHERE ContractID=ServiceContract.ID AND ContactTypeID=" & sMgmtID & " ORDER BY EndTime DESC) AS LastVisit,"
        SQL &= " (SELECT TOP 1 ShortDescription FROM CustomerContact WHERE ContractID=ServiceContract.ID AND ContactTypeID=" & sMgmtID & " ORDER BY EndTime DESC) AS LastVisitDesc,"
        ' Both windows include their end points: contacts and invoices dated from VisitStart
        ' through VisitEnd are counted.
        SQL &= " (SELECT COUNT(ID) FROM CustomerContact WHERE ContractID=ServiceContract.ID AND ContactTypeID=" & sMgmtID & " AND EndTime>=@VisitStart AND EndTime<=@VisitEnd) AS VisitCount,"
        SQL &= " ISNULL((SELECT SUM(Total) FROM Invoice WHERE ContractID=ServiceContract.ID AND InvoiceDate>=@VisitStart AND InvoiceDate<=@VisitEnd),0) AS Billed,"
        ' Each Show flag swaps its subquery for a literal 0. The column list stays the same, so
        ' the typed table and report fields match in every combination, and the parameter is still
        ' supplied below even when the query no longer uses it.
        If ShowDriver Then
            SQL &= " ISNULL((SELECT COUNT(ID) FROM Driver WHERE ContractID=ServiceContract.ID AND MVRExpire<=@MVRDate AND Terminated=0),0) AS MVRCount,"
        Else
            SQL &= "0 AS MVRCount,"
        End If
        If ShowVehicle Then
            SQL &= " ISNULL((SELECT COUNT(ID) FROM Vehicle WHERE ContractID=ServiceContract.ID AND PAIDue<=@PAIDate AND NotInService=0),0) AS PAICount,"
        Else
            SQL &= " 0 AS PAICount,"
        End If
        If ShowDA Then
            SQL &= " ISNULL((SELECT COUNT(ID) FROM DrugAlcoholTest WHERE ContractID=ServiceContract.ID AND DueDate<=@TestDate AND Completed=0),0) AS DrugCount,"
        Else
            SQL &= " 0 AS DrugCount,"
        End If
        ' DATEDIFF with hour counts hour boundaries crossed, so a 9:50 to 10:10 contact adds 1 and
        ' 9:00 to 9:59 adds 0. Unlike VisitCount, these two sums cover every contact type.
        SQL &= " ISNULL((SELECT SUM(DATEDIFF(hour,StartTime,EndTime)) FROM CustomerContact WHERE ContractID=ServiceContract.ID AND EndTime>=@VisitStart AND EndTime<=@VisitEnd),0) AS HoursCharged,"
        SQL &= " ISNULL((SELECT SUM(TravelTime) FROM CustomerContact WHERE ContractID=ServiceContract.ID AND EndTime>=@VisitStart AND EndTime<=@VisitEnd),0) AS HoursTravel,"
        SQL &= " ContractDate,DATEDIFF(month,ContractDate,GETDATE()) AS ContractLength"
        ' TORSATRABilled sums only invoice lines whose description contains "Service Contract Fee"
        ' or "Hourly Rate", within the visit window.
        SQL &= " ,ISNULL((SELECT SUM(PriceExt) FROM InvoiceItems LEFT JOIN Invoice ON InvoiceItems.InvoiceID=Invoice.ID WHERE (InvoiceItems.Description LIKE '%Service Contract Fee%' OR InvoiceItems.Description LIKE '%Hourly Rate%') AND Invoice.ContractID=ServiceContract.ID AND InvoiceDate>=@VisitStart AND InvoiceDate<=@VisitEnd),0) AS TORSATRABilled"
        SQL &= " ,CustomerClientType.Name AS ClientType,CustomerType.Name AS CarrierType"
        SQL &= " From"
        SQL &= " ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID"
        SQL &= " LEFT JOIN Employee ON ServiceContract.ContractManagerID=Employee.ID"
        SQL &= " LEFT JOIN Employee SoldBy ON ServiceContract.SoldByID=SoldBy.ID"
        SQL &= " LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID LEFT JOIN CustomerType ON Customer.TypeID=CustomerType.ID"
        SQL &= " Where"
        SQL &= " ServiceContract.Status='Active'"
        ' Custom stays False, so rows sort by seller, then most recent LastVisit first, then
        ' client and contract.
        SQL &= " ORDER BY SoldBy.LastName,SoldBy.FirstName,"
        If Custom Then
            SQL &= " Customer.Name,ServiceContract.ID"
        Else
            SQL &= " LastVisit DESC,Customer.Name,ServiceContract.ID"
        End If

        Using masterConn As New SqlConnection(Logic.Database.ConnectionString)
            masterConn.Open()
            Dim oCmd2 As New SqlCommand(SQL, masterConn)
            oCmd2.Parameters.AddWithValue("@VisitStart", VisitStart)
            oCmd2.Parameters.AddWithValue("@VisitEnd", VisitEnd)
            oCmd2.Parameters.AddWithValue("@MVRDate", MVRDate)
            oCmd2.Parameters.AddWithValue("@PAIDate", PAIDate)
            oCmd2.Parameters.AddWithValue("@TestDate", TestDate)
            ' The three detail queries ignore contract status and the Show flags: every matching
            ' driver, vehicle or test row is fetched across all contracts and bound to its
            ' subreport.
            Dim SqlDriver As New SqlCommand("SELECT ContractID,LastName + ', ' + FirstName AS DriverName, dbo.MaskSocial(SSN) AS SSN, MVRExpire, ISNULL(CDL,0) AS CDL FROM Driver WHERE MVRExpire<=@MVRDate AND Terminated=0 ORDER BY ContractID,MVRExpire", masterConn)
            SqlDriver.Parameters.AddWithValue("@MVRDate", MVRDate)
            Dim SqlVehicle As New SqlCommand("SELECT ContractID,Unit,UnitYear + ' ' + Make + ' ' + model AS MakeModel,VIN,PAIDue FROM Vehicle WHERE PAIDue<=@PAIDate AND NotInService=0 ORDER BY ContractID", masterConn)
            SqlVehicle.Parameters.AddWithValue("@PAIDate", PAIDate)
            Dim SqlTest As New SqlCommand("SELECT ContractID,DriverName,DrugAlcoholTestType.Name AS TestType,DueDate FROM DrugAlcoholTest LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DueDate<=@TestDate AND Completed=0 ORDER BY ContractID", masterConn)
            SqlTest.Parameters.AddWithValue("@TestDate", TestDate)

            Dim oDA As New SqlDataAdapter(SqlDriver)
            Dim ds As New dsClientMgmtSoldByReport.DriverDataTable
            oDA.Fill(ds)
            Dim rptSub As ReportDocument
            ' Each subreport is opened by name and given its table before the main report reads
            ' its records. The names Driver, Vehicle and Drug must match the design.
            rptSub = rpt.OpenSubreport("Driver")
            rptSub.SetDataSource(ds)

            oDA = New SqlDataAdapter(SqlVehicle)
            Dim ds2 As New dsClientMgmtSoldByReport.VehicleDataTable
            oDA.Fill(ds2)
            rptSub = rpt.OpenSubreport("Vehicle")
            rptSub.SetDataSource(ds2)

            oDA = New SqlDataAdapter(SqlTest)
            Dim ds3 As New dsClientMgmtSoldByReport.DrugAlcoholTestDataTable
            oDA.Fill(ds3)
            rptSub = rpt.OpenSubreport("Drug")
            rptSub.SetDataSource(ds3)

            Dim oDA2 As New SqlDataAdapter(oCmd2)
            Dim ds5 As New dsClientMgmtSoldByReport.DataTable1DataTable
            oDA2.Fill(ds5)
            rpt.SetDataSource(ds5)
            rpt.ReadRecords()
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)
            CType(rpt.ReportDefinition.ReportObjects("Company"), TextObject).Text = Setup.Header1
            CType(rpt.ReportDefinition.ReportObjects("Address"), TextObject).Text = Setup.Header2
            CType(rpt.ReportDefinition.ReportObjects("CityStateZip"), TextObject).Text = Setup.Header3
            CType(rpt.ReportDefinition.ReportObjects("PrintDateTime"), TextObject).Text = Logic.User.current.username & " - " & DateAndTime.Now
            ' PrintDateTime ends up as "user - now | start - end", with each date in
            ' current-culture text.
            CType(rpt.ReportDefinition.ReportObjects("PrintDateTime"), TextObject).Text &= " | " & VisitStart & " - " & VisitEnd

            Dim objFormula As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition
            objFormula = rpt.DataDefinition.FormulaFields("HidePricing")
            ' The HidePricing formula text is replaced with a quoted literal, "1" when HidePricing
            ' is True and "0" otherwise, so the formula yields a string rather than a number.
            objFormula.Text = """" & If(HidePricing, "1", "0") & """"

            ' Export hides Sections 6, 7 and 8; otherwise all three are explicitly shown.
            If Export Then
                rpt.Section8.SectionFormat.EnableSuppress = True
                rpt.Section7.SectionFormat.EnableSuppress = True
                rpt.Section6.SectionFormat.EnableSuppress = True
            Else
                rpt.Section8.SectionFormat.EnableSuppress = False
                rpt.Section7.SectionFormat.EnableSuppress = False
                rpt.Section6.SectionFormat.EnableSuppress = False
            End If


            ' ReturnObject 0 with Preview True falls to the inner Else and throws.
            If ReturnObject = 0 And Preview = False Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            Else
                If ReturnObject = 1 Then
                    Return ds5
                ElseIf ReturnObject = 2 Then
                    Return rpt
                ElseIf ReturnObject = 3 Then
                    Dim frmView As New ReportViewer
                    frmView.CrystalReportViewer1.ReportSource = rpt
                    Return frmView
                Else
                    Throw New ArgumentException("Invalid ReturnObject Number")
                End If
            End If
        End Using
    End Function

#End Region


#Region "Client Residual Services Report"
    ''' <summary>
    ''' Builds a matrix of task counts, plus optional client login counts, per active contract for
    ''' the date range. It covers one contract manager's contracts, or all of them when specialistId
    ''' is 0.
    ''' </summary>
    Public Shared Function ClientResidualServicesReport(ByVal setup As SetupClass, ByVal returnObject As Integer, filterText As String, specialistId As Integer, startDate As Date, endDate As Date, includeLogins As Boolean, taskIds As List(Of Integer), preview As Boolean)
        Using dataConn As New SqlConnection(Logic.Database.ConnectionString)
            dataConn.Open()

            'Get the task and login counts per contract
            Dim sql As String = "WITH src AS (
	                SELECT sc.ID ContractId, cust.Name
	                FROM ServiceContract sc
	                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
	                WHERE sc.Status='Active' AND (sc.ContractManagerID=@specialistId or @specialistId=0))

                -- Dummy data for the columns to always show up
                SELECT src.ContractId, src.Name, tt.Name ColumnHeader, 0 ColumnValue
                FROM ContactTaskType tt LEFT JOIN src ON 1=1
                WHERE tt.ID IN (@taskIds)
                UNION ALL
                SELECT src.ContractId, src.Name, 'Logins' ColumnHeader, 0 ColumnValue
                FROM src WHERE @includeLogins=1

                -- Task type data
                UNION ALL
                SELECT src.ContractId, src.Name, tt.Name ColumnHeader, COUNT(tt.ID) ColumnValue
                FROM CustomerContactTask task
                LEFT JOIN CustomerContact contact ON contact.ID=task.ContactID
                LEFT JOIN ContactTaskType tt ON tt.ID=task.TaskID
                LEFT JOIN src ON src.ContractId=contact.ContractID
                WHERE NOT src.ContractID IS NULL AND contact.StartTime BETWEEN @startDate AND @endDate AND tt.ID IN (@taskIds)
                GROUP BY src.ContractId, src.Name, tt.Name

                -- Login data
                UNION ALL
                SELECT src.ContractId, src.Name, 'Logins' ColumnHeader,
                    (SELECT COUNT(*) FROM web_Logins logins LEFT JOIN web_ClientAccount accts ON accts.id=logins.accountId LEFT JOIN web_ClientContractsMap map ON map.clientId=accts.id
                    WHERE logins.[type]='client' AND logins.dateLogged BETWEEN @startDate AND @endDate AND map.contractId=src.ContractId) ColumnValue
                FROM src WHERE @includeLogins=1

                ORDER BY src.Name, src.ContractId, ColumnHeader
                ".Replace("@taskIds", String.Join(",", {0}.Concat(taskIds)))

            ' Every @taskIds in the text is replaced by the integers joined with commas, with 0
            ' placed in front so the IN list is never empty. For example, {5, 7} gives IN (0,5,7)
            ' and an empty list gives IN (0).
            Dim dataCmd As New SqlCommand(sql, dataConn)
            ' includeLogins is passed as a Boolean, which matches the @includeLogins=1 tests in
            ' the query.
            dataCmd.Parameters.AddRange(New SqlParameter() {
                    New SqlParameter("specialistId", specialistId),
                    New SqlParameter("startDate", startDate),
                    New SqlParameter("endDate", endDate),
                    New SqlParameter("includeLogins", includeLogins)
                    })

            Dim dataAdapter As New SqlDataAdapter(dataCmd)
            Dim dataTable As New dsClientResidualServicesReport.ClientResidualServicesReportDataTable()
            ' The result first holds zero-valued rows: one per contract and selected task type,
            ' because the LEFT JOIN ON 1=1 pairs every task type with every contract, plus one
            ' Logins row per contract when logins are included. The real counts follow, so every
            ' column header exists even for idle contracts; for example, 10 contracts and 3 task
            ' types give 30 zero rows.
            dataAdapter.Fill(dataTable)

            'Load the dataset into the report
            Dim report As New crptClientResidualServicesReport()
            ' ReadRecords loads the bound table before the header and filter text are written.
            report.SetDataSource(dataTable)
            report.ReadRecords()

            'Set the header on the report
            SetPictureToLogo(report.ReportDefinition.ReportObjects("picLogo"), report.DataDefinition.FormulaFields("logoPath"), 4860)
            CType(report.ReportDefinition.ReportObjects("Company"), TextObject).Text = setup.Header1
            CType(report.ReportDefinition.ReportObjects("Address"), TextObject).Text = setup.Header2
            CType(report.ReportDefinition.ReportObjects("CityStateZip"), TextObject).Text = setup.Header3

            'Set the filter text
            CType(report.ReportDefinition.ReportObjects("txtFilter"), TextObject).Text = filterText

            'Output the report
            If returnObject = 0 And preview = False Then
                ' Prints one collated copy of all pages, then disposes the report because nothing
                ' is returned.
                report.PrintToPrinter(1, True, 0, 0)
                report.Dispose()
                Return Nothing
            ElseIf returnObject = 1 Then
                Return dataTable
            ElseIf returnObject = 2 Then
                Return report
            ElseIf returnObject = 3 Then
                'Display Report
                Dim viewer As New ReportViewer()
                viewer.CrystalReportViewer1.ReportSource = report
                Return viewer
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function
#End Region

#Region "ClientServicesReport"
    ''' <summary>
    ''' Produces a grid of every active contract against every service item. The comma in the inner
    ''' FROM cross-joins active contracts with all ContractServiceItems rows, and the LEFT JOIN
    ''' marks 'X' only where a map row exists with Checked not 0; 2 contracts and 5 items give 10
    ''' rows.
    ''' </summary>
    Public Shared Function ClientServicesReport(ByRef Setup As SetupClass, ReturnObject As Integer, Preview As Boolean, Optional Export As Boolean = False)
        Dim SQL As String
        Dim rpt As New crptContractServiceItemsReport

        SQL = "
            SELECT S.CustomerName,S.ID,S.ServiceItemName,CASE WHEN ContractServiceMap.ID IS NULL OR ContractServiceMap.Checked=0 THEN '' ELSE 'X' END AS IsService
            FROM (SELECT ServiceContract.ID,Customer.Name AS CustomerName, ContractServiceItems.Name AS ServiceItemName,ContractServiceItems.ID AS ServiceItemID FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID,ContractServiceItems WHERE ServiceContract.Status='Active') S LEFT JOIN ContractServiceMap ON S.ID=ContractServiceMap.ServiceContractID AND S.ServiceItemID=ContractServiceMap.ServiceItemID
            ORDER BY S.CustomerName,S.ID,S.ServiceItemName"
        Using masterConn As New SqlConnection(Logic.Database.ConnectionString)
            masterConn.Open()
            Dim oCmd As New SqlCommand(SQL, masterConn)
            Dim oDA As New SqlDataAdapter(oCmd)
            Dim ds As New dsContractServiceItemsReport.DataTable1DataTable
            ' Clearing the table's constraints before Fill lets rows that break its declared keys
            ' load without an exception.
            ds.Constraints.Clear()
            oDA.Fill(ds)
            rpt.SetDataSource(ds)
            rpt.ReadRecords()
            ' No logo or header text is set on this report; once its records are read it goes
            ' straight to output.
            If ReturnObject = 0 And Preview = False Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            Else
                If ReturnObject = 1 Then
                    Return ds
                ElseIf ReturnObject = 2 Then
                    Return rpt
                ElseIf ReturnObject = 3 Then
                    Dim frmView As New ReportViewer
                    frmView.CrystalReportViewer1.ReportSource = rpt
                    Return frmView
                Else
                    Throw New ArgumentException("Invalid ReturnObject Number")
                End If
            End If


        End Using
    End Function

#End Region

#Region "ContactDetail"
    ''' <summary>
    ''' Loads one contact by ContactID and fills four header lines, txtHeader1 to txtHeader4,
    ''' including Setup.Header4, which the other reports here do not use.
    ''' </summary>
    Public Shared Function ContactDetailReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContactID As Long, Preview As Boolean, Optional Export As Boolean = False)
        Dim ds As New dsContactDetailReport
        Dim tbl As New dsContactDetailReportTableAdapters.ContactDetailTableAdapter
        Dim rpt As New crptContactDetailReport

        ds.EnforceConstraints = False
        tbl.Connection.ConnectionString = Setup.CS
        tbl.Fill(ds.ContactDetailDataTable, ContactID)
        rpt.SetDataSource(ds)
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)
        CType(rpt.ReportDefinition.ReportObjects("txtHeader1"), TextObject).Text = Setup.Header1
        CType(rpt.ReportDefinition.ReportObjects("txtHeader2"), TextObject).Text = Setup.Header2
        CType(rpt.ReportDefinition.ReportObjects("txtHeader3"), TextObject).Text = Setup.Header3
        CType(rpt.ReportDefinition.ReportObjects("txtHeader4"), TextObject).Text = Setup.Header4
        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frmView As New ReportViewer
            frmView.CrystalReportViewer1.ReportSource = rpt
            Return frmView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

#End Region

#Region "Contract Accidents"
    ''' <summary>
    ''' Lists accidents for one contract and date range. The adapter takes the two dates first, then
    ''' ContractID converted to a string.
    ''' </summary>
    Public Shared Function ContractAccidentsReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Audit As Boolean, Preview As Boolean, Optional Export As Boolean = False)

        Dim ds As New dsAccidentsReport
        Dim tbl As New dsAccidentsReportTableAdapters.AccidentsTableAdapter
        Dim rpt As New crptContractAccidentsReport

        ds.EnforceConstraints = False
        tbl.Connection.ConnectionString = Setup.CS
        tbl.Fill(ds.AccidentsDataTable, StartDate, EndDate, CStr(ContractID))
        rpt.SetDataSource(ds)
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)
        ' Audit hides the detail section and retitles Text3 as "Accident Register"; otherwise the
        ' details show under the title "Accidents".
        If Audit Then
            rpt.DetailSection1.SectionFormat.EnableSuppress = True
            CType(rpt.ReportDefinition.ReportObjects("Text3"), TextObject).Text = "Accident Register"
        Else
            rpt.DetailSection1.SectionFormat.EnableSuppress = False
            CType(rpt.ReportDefinition.ReportObjects("Text3"), TextObject).Text = "Accidents"
        End If
        ' Export hides Section1 and Section5, and both branches set suppression explicitly on
        ' every call.
        If Export Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frmView As New ReportViewer
            frmView.CrystalReportViewer1.ReportSource = rpt
            Return frmView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

#End Region

#Region "Contract Accidents Detailed"
    ''' <summary>
    ''' Uses the same data as the accident listing, but shows the client's own logo. CInt converts
    ''' the Long ID for SetPictureToClientLogo and throws OverflowException for IDs beyond the
    ''' Integer range.
    ''' </summary>
    Public Shared Function ContractAccidentsDetailedReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Audit As Boolean, Preview As Boolean, Optional Export As Boolean = False)

        Dim ds As New dsAccidentsReport
        Dim tbl As New dsAccidentsReportTableAdapters.AccidentsTableAdapter
        Dim rpt As New crptContractAccidentsDetailedReport

        ds.EnforceConstraints = False
        tbl.Connection.ConnectionString = Setup.CS
        tbl.Fill(ds.AccidentsDataTable, StartDate, EndDate, CStr(ContractID))
        rpt.SetDataSource(ds)
        SetPictureToClientLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), CInt(ContractID), 3500)
        If Export Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If


        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frmView As New ReportViewer
            frmView.CrystalReportViewer1.ReportSource = rpt
            Return frmView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

#End Region

#Region "Contract Contacts"
    ''' <summary>
    ''' Lists contacts for one contract between StartDate and EndDate. The adapter takes ContractID
    ''' first, as a Long, then the two dates, and no Export handling is applied.
    ''' </summary>
    Public Shared Function ContractContactReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Preview As Boolean, Optional Export As Boolean = False)

        Dim ds As New dsContractContactsReport
        Dim tbl As New dsContractContactsReportTableAdapters.ContactsTableAdapter
        Dim rpt As New crptContractContactsReport

        ds.EnforceConstraints = False
        tbl.Connection.ConnectionString = Setup.CS
        tbl.Fill(ds.ContactsDataTable, ContractID, StartDate, EndDate)
        rpt.SetDataSource(ds)
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)
        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim frmView As New ReportViewer
            frmView.CrystalReportViewer1.ReportSource = rpt
            Return frmView
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

#End Region


End Class
