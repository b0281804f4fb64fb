' Builds Crystal Reports documents for contract data and hands each one back in the form the
' caller asks for. There are two ways of loading the data. Some methods build their SQL inline,
' run it over a SqlConnection on Database.ConnectionString, and fill a typed DataTable1DataTable.
' The others call a typed TableAdapter whose connection string is replaced with Setup.CS. Every
' method then binds the data with SetDataSource and places the logo through the shared
' SetPictureToLogo helper. Some also fill header text or suppress sections for export. Each
' finishes with the same ReturnObject dispatch: print, return the data, return the report, or
' return a ReportViewer.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Logic


Partial Public Class Reporting

#Region "Contract"

    ''' <summary>
    ''' Credits each invoice line dated between DateStart and DateEnd to one employee and lists the
    ''' lines by that employee. ReturnObject 0 prints, but only when Preview is False. 1 returns the
    ''' filled table, 2 returns the report document, and 3 returns a ReportViewer that shows it. Any
    ''' other value throws ArgumentException, and so does 0 combined with Preview True, because it
    ''' falls through every branch. The function has no As clause, so it returns Object.
    ''' </summary>
    Public Shared Function ContractManagerRevenueReport(ByRef Setup As SetupClass, ReturnObject As Integer, DateStart As Date, DateEnd As Date, ShowDetails As Boolean, Preview As Boolean, Optional Export As Boolean = False)
        Dim rpt As New crptContractManagerRevenueReport
        Dim DB As String = ""
        ' One row per invoice item is joined up to its invoice, contract, customer and credited
        ' employee. The two CASE blocks below share identical WHEN conditions, so MgrID and Method
        ' always describe the same branch.
        DB = "SELECT Employee.ID AS EmployeeID,Employee.LastName + ', ' + Employee.FirstName AS EmployeeName,Customer.Name AS CustomerName,Invoice.ContractID,Invoice.InvoiceDate,InvoiceItems.InvoiceID,InvoiceItems.Row,InvoiceItems.Description,InvoiceItems.Qty,InvoiceItems.PriceEach,InvoiceItems.PriceExt,"
        DB &= " InvoiceItems.ContractID,InvoiceItems.ItemType,"
        ' Contract items go to the contract manager. Drug/alcohol test items go to the test's
        ' RevenueAssignmentID when it is non-null and nonzero. Other items go to the task's
        ' RevenueAssignmentID under the same test. Anything left over falls back to the contract
        ' manager. Example: a test line whose RevenueAssignmentID is 0 fails the second WHEN and
        ' lands in Else, giving the contract manager as MgrID and 'Contract-Default' as Method.
        DB &= " CASE"
        DB &= " WHEN InvoiceItems.ItemType='Contract' THEN ServiceContract.ContractManagerID"
        DB &= " WHEN InvoiceItems.ItemType='Drug/Alcohol Test' AND DrugAlcoholTest.RevenueAssignmentID IS NOT NULL AND DrugAlcoholTest.RevenueAssignmentID <>0 THEN DrugAlcoholTest.RevenueAssignmentID"
        DB &= " WHEN InvoiceItems.ItemType<>'Drug/Alcohol Test' AND InvoiceItems.ItemType<>'Contract' AND CustomerContactTask.RevenueAssignmentID IS NOT NULL AND CustomerContactTask.RevenueAssignmentID<>0 THEN CustomerContactTask.RevenueAssignmentID"
        DB &= " Else ServiceContract.ContractManagerID"
        DB &= " END AS MgrID,"
        ' Method labels which branch picked MgrID, so the report can tell an explicit revenue
        ' assignment from the contract-manager fallback.
        DB &= " CASE"
        DB &= " WHEN InvoiceItems.ItemType='Contract' THEN 'Contract'"
        DB &= " WHEN InvoiceItems.ItemType='Drug/Alcohol Test' AND DrugAlcoholTest.RevenueAssignmentID IS NOT NULL AND DrugAlcoholTest.RevenueAssignmentID <>0 THEN 'Assigned-Drug'"
        DB &= " WHEN InvoiceItems.ItemType<>'Drug/Alcohol Test' AND InvoiceItems.ItemType<>'Contract' AND CustomerContactTask.RevenueAssignmentID IS NOT NULL AND CustomerContactTask.RevenueAssignmentID<>0 THEN 'Assigned-Task'"
        DB &= " Else 'Contract-Default'"
        DB &= " END AS Method,"
        DB &= " ContractBilled.Total AS ContractBilledAmount"
        DB &= " From"
        DB &= " InvoiceItems LEFT JOIN Invoice ON InvoiceItems.InvoiceID=Invoice.ID"
        DB &= " LEFT JOIN ServiceContract ON Invoice.ContractID=ServiceContract.ID"
        DB &= " LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID"
        ' The ItemType test sits in the ON clause rather than WHERE, so items of other types keep
        ' their row with NULL test columns. ItemID is matched against two different tables, and
        ' this condition stops an item from picking up an unrelated record that shares its ID.
        DB &= " LEFT JOIN DrugAlcoholTest ON InvoiceItems.ItemID=DrugAlcoholTest.ID AND InvoiceItems.ItemType='Drug/Alcohol Test'"
        DB &= " LEFT JOIN CustomerContactTask ON InvoiceItems.ItemID=CustomerContactTask.ID AND InvoiceItems.ItemType<>'Drug/Alcohol Test' AND InvoiceItems.ItemType<>'Contract'"
        ' Employee is joined on a copy of the MgrID expression. If one CASE is edited without the
        ' other, EmployeeName would name a different person than MgrID.
        DB &= " LEFT JOIN Employee ON CASE"
        DB &= " WHEN InvoiceItems.ItemType='Contract' THEN ServiceContract.ContractManagerID"
        DB &= " WHEN InvoiceItems.ItemType='Drug/Alcohol Test' AND DrugAlcoholTest.RevenueAssignmentID IS NOT NULL AND DrugAlcoholTest.RevenueAssignmentID <>0 THEN DrugAlcoholTest.RevenueAssignmentID"
        DB &= " WHEN InvoiceItems.ItemType<>'Drug/Alcohol Test' AND InvoiceItems.ItemType<>'Contract' AND CustomerContactTask.RevenueAssignmentID IS NOT NULL AND CustomerContactTask.RevenueAssignmentID<>0 THEN CustomerContactTask.RevenueAssignmentID"
        DB &= " Else ServiceContract.ContractManagerID"
        DB &= " END=Employee.ID"
        ' The derived table sums Invoice.Total per contract over the same @DateStart/@DateEnd
        ' window. The resulting ContractBilledAmount is therefore repeated unchanged on every item
        ' row of that contract; it is not a per-line figure.
        DB &= " LEFT JOIN (SELECT ContractID,SUM(Total) AS Total FROM Invoice WHERE InvoiceDate>=@DateStart AND InvoiceDate<=@DateEnd GROUP BY ContractID) ContractBilled ON Invoice.ContractID=ContractBilled.ContractID"
        DB &= " Where "
        ' This filters on Invoice.InvoiceDate, which is NULL when an item has no matching invoice.
        ' Such items are dropped, so the first LEFT JOIN behaves like an inner join.
        DB &= " Invoice.InvoiceDate>=@DateStart AND Invoice.InvoiceDate<=@DateEnd"
        ' Sorting by employee name first keeps each credited employee's rows together. Within an
        ' employee, rows run by customer, then contract, then invoice date, invoice and line
        ' number.
        DB &= " ORDER BY Employee.LastName,Employee.FirstName,Customer.Name,ServiceContract.ID,Invoice.InvoiceDate,Invoice.ID,InvoiceItems.Row"

        ' The connection lives only for this Using block. Fill copies the rows into memory, so the
        ' table or report returned from inside the block remains usable after the connection is
        ' disposed.
        Using CN As New SqlClient.SqlConnection(Database.ConnectionString)
            CN.Open()
            Dim CMD As New SqlClient.SqlCommand(DB, CN)
            ' The same two parameters feed both the outer WHERE and the ContractBilled subquery,
            ' which keeps the item list and the billed totals on one window.
            CMD.Parameters.AddWithValue("@DateStart", DateStart)
            CMD.Parameters.AddWithValue("@DateEnd", DateEnd)
            Dim Da As New SqlClient.SqlDataAdapter(CMD)
            Dim TempTable As New dsContractManagerRevenueReport.DataTable1DataTable
            ' Fill matches result columns to the typed table's columns by name. Renaming an alias
            ' in the SQL leaves the matching typed column empty.
            Da.Fill(TempTable)
            rpt.SetDataSource(TempTable)
            ' ReadRecords makes the engine read the bound table now, rather than waiting for the
            ' report to be printed or viewed.
            rpt.ReadRecords()

            ' The Picture1 object and the LogoPath formula field are passed to the shared logo
            ' helper, with 4860 as its third argument.
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

            ' The three header lines come from Header1 to Header3 of the SetupClass passed in. The
            ' object names must exist in the report design.
            Dim txt As TextObject = rpt.ReportDefinition.ReportObjects("Company")

            txt.Text = Setup.Header1
            txt = rpt.ReportDefinition.ReportObjects("Address")
            txt.Text = Setup.Header2
            txt = rpt.ReportDefinition.ReportObjects("CityStateZip")
            txt.Text = Setup.Header3
            txt = rpt.ReportDefinition.ReportObjects("PrintDateTime")
            ' The line shows the current user name and the local time at which the report was
            ' built.
            txt.Text = User.current.username & " - " & Now()

            txt.Text = DateStart & " - " & DateEnd

            ' ShowDetails only switches Section10 on or off. The other sections print either way.
            If ShowDetails = True Then
                rpt.Section10.SectionFormat.EnableSuppress = False
            Else
                rpt.Section10.SectionFormat.EnableSuppress = True
            End If
            ' Both branches assign the flag, so Section6 and Section7 end up in a known state
            ' whatever the report design stored.
            If Export = True Then
                rpt.Section6.SectionFormat.EnableSuppress = True
                rpt.Section7.SectionFormat.EnableSuppress = True
            Else
                rpt.Section6.SectionFormat.EnableSuppress = False
                rpt.Section7.SectionFormat.EnableSuppress = False
            End If


            ' PrintToPrinter(1, True, 0, 0) sends one collated copy to the default printer; start
            ' and end page 0 mean all pages. The report is disposed immediately afterwards because
            ' nothing is returned.
            If ReturnObject = 0 And Preview <> True Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return TempTable
            ElseIf ReturnObject = 2 Then
                ' For ReturnObject 2 and 3, the live report leaves this method undisposed and the
                ' caller becomes responsible for it. For 3, it stays reachable through
                ' CrystalReportViewer1.ReportSource.
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim ctl As New ReportViewer
                ctl.CrystalReportViewer1.ReportSource = rpt
                Return ctl
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function
    ''' <summary>
    ''' Loads one contract's notes between StartDate and EndDate through the typed
    ''' NotesTableAdapter. ReturnObject 1 returns the whole dataset, not a single table.
    ''' </summary>
    Public Shared Function ContractNoteReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractNotesReport
        Dim TempTA As New dsContractNotesReportTableAdapters.NotesTableAdapter
        Dim rpt As New crptContractNotesReport

        ' EnforceConstraints False lets Fill load rows that break the typed dataset's key or
        ' non-null rules without raising ConstraintException.
        TempDS.EnforceConstraints = False
        ' This replaces the adapter's design-time connection string, so the report reads from the
        ' database that the given SetupClass names rather than from Database.ConnectionString.
        TempTA.Connection.ConnectionString = Setup.CS
        ' The arguments go to the adapter by position, in the order ContractID, StartDate,
        ' EndDate.
        TempTA.Fill(TempDS.NotesDataTable, ContractID, StartDate, EndDate)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        ' In this report family the page-level parts are Section1 and Section5; they are
        ' suppressed when Export is true.
        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Lists one contract's issues. SortByDate is passed to the adapter as its first argument,
    ''' ahead of ContractID, so the adapter's query governs the ordering.
    ''' </summary>
    Public Shared Function ContractIssuesReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, SortByDate As Boolean, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractIssuesReport
        Dim TempTA As New dsContractIssuesReportTableAdapters.IssuesTableAdapter
        Dim rpt As New crptContractIssuesReport

        TempDS.EnforceConstraints = False
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.IssuesDataTable, SortByDate, ContractID)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Lists registration documents for one contract, with ContractID as the only filter passed to
    ''' the adapter.
    ''' </summary>
    Public Shared Function ContractRegistrationDocsReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractRegistrationDocsReport
        Dim TempTA As New dsContractRegistrationDocsReportTableAdapters.RegistrationDocTableAdapter
        Dim rpt As New crptContractRegisrationDocsReport

        TempDS.EnforceConstraints = False
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.RegistrationDocDataTable, ContractID)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function
    ''' <summary>
    ''' Lists safety scores for one contract within StartDate to EndDate, following the same load,
    ''' logo, export and dispatch sequence as the notes report.
    ''' </summary>
    Public Shared Function ContractSafetyScoressReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractSafetyScoresReport
        Dim TempTA As New dsContractSafetyScoresReportTableAdapters.SafetyScoresTableAdapter
        Dim rpt As New crptContractSafetyScoresReport

        TempDS.EnforceConstraints = False
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.SafetyScoresDataTable, ContractID, StartDate, EndDate)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Lists every service contract, with no WHERE clause. Each row carries its customer, billing,
    ''' staff, cancellation and two service-map flags. SortBy chooses the ORDER BY.
    ''' </summary>
    Public Shared Function ContractStatusReportPrint_OBDAVIO(ByRef Setup As SetupClass, ReturnObject As Integer, SortBy As String, Preview As Boolean, Optional Export As Boolean = False)
        Dim rpt As New crptContractStatusReport
        Dim SQL As String = ""

        ' The ContractManager column is built from ContractLoad.ContractSpecialistID, and a second
        ' Employee alias, SoldBy, supplies the seller. When CancelNotification is 1 (NULL counts
        ' as 0), the end date and reason come from the checklist. Otherwise the end date is the
        ' literal '9/9/9999' and the reason is ''. A contract matching several ContractLoad,
        ' checklist or service-map rows appears once per match.
        SQL = "  SELECT Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,ServiceContract.Status, ServiceContract.ContractDate,
CASE WHEN ISNULL(ContractCancelChecklist.CancelNotification,0)=1 THEN ContractCancelChecklist.CancelEffectiveDate ELSE '9/9/9999' END AS ContractEndDate, 
CASE WHEN ISNULL(ContractCancelChecklist.CancelNotification,0)=1 THEN ISNULL(ContractEndReason.Name,'') ELSE '' END AS ContractEndReason,
ServiceContract.BillAmount,
ServiceContractBillPeriod.Name AS BillPeriod,ISNULL(ReferredBy,'') AS ReferredBy,Employee.FirstName + ' ' + Employee.LastName AS ContractManager,
SoldBy.FirstName + ' ' + SoldBy.LastName AS SoldBy,
ProspectSource.Name AS BillingSource,PartnerAgreement.Name AS BillingPartner,CustomerClientType.Name AS ClientType,ISNULL(CSM_Onsite.Checked,0) AS CSM_OnsiteChecked,ISNULL(CSM_Offsite.Checked,0) AS CSM_OffSiteChecked
FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID 
LEFT JOIN ServiceContractBillPeriod ON ServiceContract.BillPeriodID=ServiceContractBillPeriod.ID 
LEFT JOIN ContractLoad ON ContractLoad.ContractID=ServiceContract.ID
LEFT JOIN Employee ON ContractLoad.ContractSpecialistID=Employee.ID
LEFT JOIN Employee SoldBy ON ServiceContract.SoldByID=SoldBy.ID
LEFT JOIN ContractCancelChecklist ON ServiceContract.ID=ContractCancelChecklist.ContractId
LEFT JOIN ContractEndReason ON ContractCancelChecklist.CancelReason=ContractEndReason.ID
LEFT JOIN CustomerClientType ON Customer.ClientTypeID=CustomerClientType.ID
LEFT JOIN ProspectSource ON ServiceContract.SourceID=ProspectSource.ID
LEFT JOIN PartnerAgreement ON ServiceContract.PartnerAgreementID=PartnerAgreement.ID
LEFT JOIN ContractServiceMap CSM_Onsite ON ServiceContract.ID=CSM_Onsite.ServiceContractID AND CSM_Onsite.ServiceItemID=32
LEFT JOIN ContractServiceMap CSM_Offsite ON ServiceContract.ID=CSM_Offsite.ServiceContractID AND CSM_Offsite.ServiceItemID=31
"
        ' Only "Client", "Date" and "Status" add an ORDER BY. Any other value leaves the query
        ' unordered, so rows come back in whatever order the server returns. Each ordering ends
        ' with Customer.Name and ServiceContract.ID as tie-breakers.
        If SortBy = "Client" Then
            SQL &= " ORDER BY Customer.Name,ServiceContract.ID"
        ElseIf SortBy = "Date" Then
            SQL &= " ORDER BY ServiceContract.ContractDate DESC,Customer.Name,ServiceContract.ID"
        ElseIf SortBy = "Status" Then
            SQL &= " ORDER BY ServiceContract.Status,Customer.Name,ServiceContract.ID"
        End If


        ' The query takes no parameters; only the ORDER BY suffix varies.
        Using CN As New SqlClient.SqlConnection(Database.ConnectionString)
            CN.Open()
            Dim CMD As New SqlClient.SqlCommand(SQL, CN)
            Dim Da As New SqlClient.SqlDataAdapter(CMD)

            Dim TempTable As New dsContractStatusReport.DataTable1DataTable
            Da.Fill(TempTable)
            rpt.SetDataSource(TempTable)
            rpt.ReadRecords()

            ' This report's design uses the formula field txtLogoPath, and the third argument is
            ' 4920 here.
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("txtLogoPath"), 4920)
            Dim txt As TextObject = rpt.ReportDefinition.ReportObjects("Company")
            txt.Text = Setup.Header1
            txt = rpt.ReportDefinition.ReportObjects("Address")
            txt.Text = Setup.Header2
            txt = rpt.ReportDefinition.ReportObjects("CityStateZip")
            txt.Text = Setup.Header3
            txt = rpt.ReportDefinition.ReportObjects("PrintDateTime")
            txt.Text = User.current.username & " - " & Now()

            ' For this report the sections toggled for export are Section8 and Section7.
            If Export = True Then
                rpt.Section8.SectionFormat.EnableSuppress = True
                rpt.Section7.SectionFormat.EnableSuppress = True
            Else
                rpt.Section8.SectionFormat.EnableSuppress = False
                rpt.Section7.SectionFormat.EnableSuppress = False
            End If

            If ReturnObject = 0 And Preview <> True Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return TempTable
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim ctl As New ReportViewer
                ctl.CrystalReportViewer1.ReportSource = rpt
                Return ctl
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function

    ''' <summary>
    ''' Lists training for one contract. UseDate is handed to the adapter together with StartDate
    ''' and EndDate. Unlike its neighbours, this method takes Setup ByVal.
    ''' </summary>
    Public Shared Function ContractTrainingReportPrint_OBDAVIO(Setup As SetupClass, ReturnObject As Integer, ContractID As Long, UseDate As Boolean, StartDate As Date, EndDate As Date, Preview As Boolean, Optional Export As Boolean = False)
        Dim rpt As New crptContractTrainingReport
        rpt = New crptContractTrainingReport
        Dim TempDS As New dsContractTrainingReport
        Dim ds As DataSet
        TempDS.EnforceConstraints = False
        ' ds points at the same object as TempDS. The rows filled into TempDS.TrainingDataTable
        ' are therefore what SetDataSource binds and what ReturnObject 1 returns.
        ds = TempDS

        Dim TempTA As New dsContractTrainingReportTableAdapters.TrainingTableAdapter
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.TrainingDataTable, ContractID, UseDate, StartDate, EndDate)

        rpt.SetDataSource(ds)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
    End Function
    ''' <summary>
    ''' Lists one contract's vehicles from VehicleDataTable in dsContractVehiclesReport.
    ''' </summary>
    Public Shared Function ContractVehiclesReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractVehiclesReport
        Dim TempTA As New dsContractVehiclesReportTableAdapters.VehicleTableAdapter
        Dim rpt As New crptContractVehiclesReport

        TempDS.EnforceConstraints = False
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.VehicleDataTable, ContractID)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function

    ''' <summary>
    ''' Reuses dsContractVehiclesReport, but fills its VehicleTankerInspection table with the
    ''' matching adapter. It goes straight from the logo to the ReturnObject dispatch.
    ''' </summary>
    Public Shared Function ContractVehicleTankerInspectionReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractVehiclesReport
        Dim TempTA As New dsContractVehiclesReportTableAdapters.VehicleTankerInspectionTableAdapter
        Dim rpt As New crptContractVehicleTankerInspectionReport

        TempDS.EnforceConstraints = False
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.VehicleTankerInspectionDataTable, ContractID)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function
    ''' <summary>
    ''' Fills the same VehicleDataTable with the same VehicleTableAdapter as
    ''' ContractVehiclesReportPrint, then renders it with crptContractAuditVehiclesReport2. Changing
    ''' that adapter's query affects both reports.
    ''' </summary>
    Public Shared Function ContractAuditVehiclesReportPrint(ByRef Setup As SetupClass, ReturnObject As Integer, ContractID As Long, Preview As Boolean, Optional Export As Boolean = False)
        Dim TempDS As New dsContractVehiclesReport
        Dim TempTA As New dsContractVehiclesReportTableAdapters.VehicleTableAdapter
        Dim rpt As New crptContractAuditVehiclesReport2

        TempDS.EnforceConstraints = False
        TempTA.Connection.ConnectionString = Setup.CS
        TempTA.Fill(TempDS.VehicleDataTable, ContractID)

        rpt.SetDataSource(TempDS)

        'Modify Logo
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export = True Then
            rpt.Section1.SectionFormat.EnableSuppress = True
            rpt.Section5.SectionFormat.EnableSuppress = True
        Else
            rpt.Section1.SectionFormat.EnableSuppress = False
            rpt.Section5.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview <> True Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return TempDS
        ElseIf ReturnObject = 2 Then
            Return rpt
        ElseIf ReturnObject = 3 Then
            Dim viewer As New ReportViewer
            viewer.CrystalReportViewer1.ReportSource = rpt
            Return viewer
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If

    End Function
#End Region

End Class
