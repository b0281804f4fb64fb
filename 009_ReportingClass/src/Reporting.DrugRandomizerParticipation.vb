' Builds a per-contract summary of random drug and alcohol test participation, binds the rows to a
' Crystal report, and returns the result in the form the caller asks for.
' DrugRandomizerParticipationSummaryReport first turns the comma-separated client and profile
' lists into numbered SQL parameters through InListParameters. It then assembles one large query,
' fills a typed DataTable, and sets the header, logo and print-stamp objects on the report. The
' placeholder strings from InListParameters are pasted into the query's IN clauses, so those calls
' must run before the text is built. Their parameters must be added to the command together with
' @StartDate and @EndDate.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports Logic

Partial Public Class Reporting

    ''' <summary>
    ''' The return type is undeclared, so the function returns Object, chosen by ReturnObject 0 to
    ''' 3: Nothing after printing, the filled DataTable, the report document, or a ReportViewer.
    ''' ClientList and ProfileID are comma-separated ID lists. StartDate and EndDate bound the
    ''' randomizer test dates, and EndDate's calendar year also bounds the counted tests outside the
    ''' randomizer.
    ''' </summary>
    Public Shared Function DrugRandomizerParticipationSummaryReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ClientList As String, ByVal ProfileID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Preview As Boolean)
        Dim sSQL As String

        ' The report document is created first so that the data, the headers and the logo can all
        ' be applied to it below.
        Dim rptDoc As New crptDrugRandomizerParticipationSummaryReport

        ' One list collects the parameters for both ID lists. The "ClientID" and "ProfileID"
        ' prefixes keep their names apart, for example @ClientID0 and @ProfileID0.
        Dim inParams As New List(Of SqlParameter)
        ' clientListIn is a placeholder string such as "@ClientID0,@ClientID1" and is pasted into
        ' two IN clauses. The ID values themselves travel only as parameters.
        Dim clientListIn As String = InListParameters("ClientID", ClientList, inParams)
        ' profileIDIn is used only inside the T2 totals subquery, where it filters both the
        ' contracts' pool profile and the profile of the counted tests.
        Dim profileIDIn As String = InListParameters("ProfileID", ProfileID, inParams)

        ' The main query returns one row per contract and randomizer test: every service contract
        ' (ClientList) is left-joined to the tests it appeared in (TestList), so a contract
        ' without tests still yields a row with null test columns. Correlated subqueries count,
        ' per test and contract, the eligible-pool rows, the drug and alcohol selections, and the
        ' selections whose linked test is completed and not Cancelled, Refusal or Not Tested.
        ' ManualTest adds, per contract and quarter, completed reason-6 tests of active listed
        ' contracts that fall in EndDate's year up to EndDate, match the profile's test-type
        ' flags, and are not tied to a randomizer test in the range.
        sSQL = "
            SELECT 
                ClientList.ProfileID,ClientList.CustomerName,ClientList.ContractID,
                ClientList.PrimaryContact,ClientList.PrimaryContactAddress,ClientList.PrimaryContactCity,ClientList.PrimaryContactState,
                ClientList.PrimaryContactZip,ClientList.PrimaryContactPhone1,ClientList.PrimaryContactPhone2,ClientList.PrimaryContactFax,ClientList.PrimaryContactEmail,
                DrugRandomizerProfile.Name AS ProfileName,
                TestList.TestID, TestList.TestDate, TestList.DrugPoolSize, TestList.AlcoholPoolSize, TestList.DrugSelected, TestList.AlcoholSelected,
                (SELECT COUNT(ID) FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=TestList.TestID AND DrugRandomizerTestReportDetail.ContractID=CLientList.ContractID AND DrugRandomizerTestReportDetail.GroupName='Random Selection - Eligible Pool') AS ClientPoolSize,(SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1) AS SelectedDrug,(SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.alcoholSelection=1) AS SelectedAlcohol, 
                (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DrugAlcoholTestType.IsDrugTest=1 AND DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedDrug,
                (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DrugAlcoholTestType.IsDrugTest=0 AND DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedAlcohol,
                ISNULL(ManualTest.Drug,0) AS Drug,
                ISNULL(ManualTest.Alcohol,0) AS Alcohol,
                T2.TotalCompletedDrug,
                T2.TotalCompletedAlcohol
            From (
                SELECT Customer.Name AS CustomerName, SC.ID AS ContractID,SC.RandomDrugPoolProfileID AS ProfileID,SC.PrimaryContact,SC.PrimaryContactAddress,SC.PrimaryContactCity,SC.PrimaryContactState,SC.PrimaryContactZip,SC.PrimaryContactPhone1,SC.PrimaryContactPhone2,SC.PrimaryContactFax,SC.PrimaryContactEmail 
                FROM ServiceContract SC LEFT JOIN Customer ON SC.CustomerID=Customer.ID
                ) ClientList
            Left Join (
                SELECT DISTINCT ContractID,ProfileID,DrugRandomizerTest.ID AS TestID,DrugRandomizerTest.TestDate,DrugRandomizerTest.DrugPoolSize,DrugRandomizerTest.AlcoholPoolSize,DrugRandomizerTest.DrugSelected,DrugRandomizerTest.AlcoholSelected 
                FROM DrugRandomizerTestReportDetail LEFT JOIN DrugRandomizerTest ON DrugRandomizerTestReportDetail.TestID=DrugRandomizerTest.ID
                ) TestList ON ClientList.ContractID=TestList.ContractID
            LEFT JOIN DrugRandomizerProfile ON TestList.ProfileID=DrugRandomizerProfile.ID
            LEFT JOIN (
                SELECT ServiceContract.ID, CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END AS Qtr, 
                SUM(CASE WHEN isnull(DrugAlcoholTestType.IsDrugTest,0)=1 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Drug,SUM(CASE WHEN isnull(DrugAlcoholTestType.IsDrugTest,0)=0 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Alcohol 
                FROM DrugRandomizerProfile LEFT JOIN ServiceContract ON DrugRandomizerProfile.ID=ServiceContract.RandomDrugPoolProfileID LEFT JOIN DrugAlcoholTest ON ServiceContract.ID=DrugAlcoholTest.ContractID --AND (DrugRandomizerProfile.DrugTestTypeID=DrugAlcoholTest.TestTypeID OR DrugRandomizerProfile.AlcoholTestTypeID=DrugAlcoholTest.TestTypeID) 
                LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID
    			LEFT JOIN DrugAlcoholTestType PTypeDrug ON DrugRandomizerProfile.DrugTestTypeID=PTypeDrug.ID LEFT JOIN DrugAlcoholTestType PTypeAlc ON DrugRandomizerProfile.AlcoholTestTypeID=PTypeAlc.ID
	       	    LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID

                LEFT JOIN (SELECT DrugAlcoholTestID,TestID FROM DrugRandomizerTestDetail LEFT JOIN DrugRandomizerTest ON DrugRandomizerTestDetail.TestID=DrugRandomizerTest.ID WHERE DrugRandomizerTest.TestDate BETWEEN @StartDate AND @EndDate) DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID

                Where ((DrugAlcoholTestType.IsDrugTest=PTypeDrug.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeDrug.IsTestDOT) OR (DrugAlcoholTestType.IsDrugTest=PTypeAlc.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeAlc.IsTestDOT))
                AND ServiceContract.ID IN (" & clientListIn & ") AND ServiceContract.Status='Active' AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@EndDate) AND DrugAlcoholTest.TestDate<=@EndDate AND DrugAlcoholTest.Completed=1 
                AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested')) AND DrugRandomizerTestDetail.TestID IS NULL
                GROUP BY ServiceContract.ID, 
                    CASE 
                        WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) 
                        WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) 
                        WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) 
                        WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) 
                    END
                ) ManualTest ON ClientList.ContractID=ManualTest.ID AND CASE 
                    WHEN MONTH(TestList.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) 
                    WHEN MONTH(TestList.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) 
                    WHEN MONTH(TestList.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) 
                    WHEN MONTH(TestList.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) 
                END=ManualTest.Qtr"

        ' T2 rebuilds the same per-contract rows and groups them by TestID, so every row carries
        ' totals across all contracts in its test: CompletedDrug plus Drug, and CompletedAlcohol
        ' plus Alcohol. For example, if test 17 covers contract A with 3 completed and 1 manual
        ' drug test and contract B with 2 and 0, both rows get TotalCompletedDrug 6. ISNULL turns
        ' an empty sum into 0.
        sSQL = sSQL & " LEFT JOIN (SELECT TestID,ISNULL(SUM(CompletedDrug+Drug),0) AS TotalCompletedDrug,ISNULL(SUM(CompletedAlcohol+Alcohol),0) AS TotalCompletedAlcohol FROM ("
        sSQL = sSQL & " SELECT "
        sSQL = sSQL & " ClientList.ProfileID,ClientList.CustomerName,ClientList.ContractID,"
        sSQL = sSQL & " ClientList.PrimaryContact,ClientList.PrimaryContactAddress,ClientList.PrimaryContactCity,ClientList.PrimaryContactState,"
        sSQL = sSQL & " ClientList.PrimaryContactZip,ClientList.PrimaryContactPhone1,ClientList.PrimaryContactPhone2,ClientList.PrimaryContactFax,ClientList.PrimaryContactEmail,"
        sSQL = sSQL & " DrugRandomizerProfile.Name AS ProfileName,"
        sSQL = sSQL & " TestList.TestID,"
        sSQL = sSQL & " TestList.TestDate,"
        sSQL = sSQL & " TestList.DrugPoolSize,"
        sSQL = sSQL & " TestList.AlcoholPoolSize,"
        sSQL = sSQL & " TestList.DrugSelected,"
        sSQL = sSQL & " TestList.AlcoholSelected,"
        ' These counts repeat the outer query's subqueries, so the totals add up exactly the
        ' figures that each contract row shows.
        sSQL = sSQL & " (SELECT COUNT(ID) FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=TestList.TestID AND DrugRandomizerTestReportDetail.ContractID=CLientList.ContractID AND DrugRandomizerTestReportDetail.GroupName='Random Selection - Eligible Pool') AS ClientPoolSize,"
        sSQL = sSQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1) AS SelectedDrug,"
        sSQL = sSQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.alcoholSelection=1) AS SelectedAlcohol,"
        sSQL = sSQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DrugAlcoholTestType.IsDrugTest=1 AND DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedDrug,"
        sSQL = sSQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DrugAlcoholTestType.IsDrugTest=0 AND DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedAlcohol,"
        ' Drug and Alcohol fall back to 0 when no ManualTest row matches the contract and quarter,
        ' so the sums in T2 never add a null.
        sSQL = sSQL & " ISNULL(ManualTest.Drug,0) AS Drug,ISNULL(ManualTest.Alcohol,0) AS Alcohol"
        sSQL = sSQL & " From"
        sSQL = sSQL & " (SELECT Customer.Name AS CustomerName, SC.ID AS ContractID,SC.RandomDrugPoolProfileID AS ProfileID,SC.PrimaryContact,SC.PrimaryContactAddress,SC.PrimaryContactCity,SC.PrimaryContactState,SC.PrimaryContactZip,SC.PrimaryContactPhone1,SC.PrimaryContactPhone2,SC.PrimaryContactFax,SC.PrimaryContactEmail FROM ServiceContract SC LEFT JOIN Customer ON SC.CustomerID=Customer.ID) ClientList"
        sSQL = sSQL & " Left Join"
        ' DISTINCT collapses the report-detail rows, which can be many per test, into one row per
        ' contract, profile and test.
        sSQL = sSQL & " (SELECT DISTINCT ContractID,ProfileID,DrugRandomizerTest.ID AS TestID,DrugRandomizerTest.TestDate,DrugRandomizerTest.DrugPoolSize,DrugRandomizerTest.AlcoholPoolSize,DrugRandomizerTest.DrugSelected,DrugRandomizerTest.AlcoholSelected FROM DrugRandomizerTestReportDetail LEFT JOIN DrugRandomizerTest ON DrugRandomizerTestReportDetail.TestID=DrugRandomizerTest.ID) TestList"
        sSQL = sSQL & " ON ClientList.ContractID=TestList.ContractID"
        sSQL = sSQL & " LEFT JOIN DrugRandomizerProfile ON TestList.ProfileID=DrugRandomizerProfile.ID"
        ' Qtr is the quarter number followed by the year, for example '3-2023' for any test from
        ' July to September 2023. The join key on TestList.TestDate must be built the same way for
        ' rows to match.
        sSQL = sSQL & " LEFT JOIN (SELECT ServiceContract.ID, CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END AS Qtr, 
                        SUM(CASE WHEN isnull(DrugAlcoholTestType.IsDrugTest,0)=1 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Drug,SUM(CASE WHEN isnull(DrugAlcoholTestType.IsDrugTest,0)=0 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Alcohol "
        ' Here a counted test must also carry exactly the profile's drug or alcohol test type ID,
        ' on top of the IsDrugTest and IsTestDOT flag match in the WHERE clause.
        sSQL = sSQL & " FROM DrugRandomizerProfile LEFT JOIN ServiceContract ON DrugRandomizerProfile.ID=ServiceContract.RandomDrugPoolProfileID LEFT JOIN DrugAlcoholTest ON ServiceContract.ID=DrugAlcoholTest.ContractID AND (DrugRandomizerProfile.DrugTestTypeID=DrugAlcoholTest.TestTypeID OR DrugRandomizerProfile.AlcoholTestTypeID=DrugAlcoholTest.TestTypeID) LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID
			  LEFT JOIN DrugAlcoholTestType PTypeDrug ON DrugRandomizerProfile.DrugTestTypeID=PTypeDrug.ID LEFT JOIN DrugAlcoholTestType PTypeAlc ON DrugRandomizerProfile.AlcoholTestTypeID=PTypeAlc.ID
			  LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID"
        ' Tests linked to a randomizer test dated between StartDate and EndDate are matched here
        ' so that the IS NULL check can drop them, because they are already counted in
        ' CompletedDrug or CompletedAlcohol.
        sSQL = sSQL & " LEFT JOIN (SELECT DrugAlcoholTestID,TestID FROM DrugRandomizerTestDetail LEFT JOIN DrugRandomizerTest ON DrugRandomizerTestDetail.TestID=DrugRandomizerTest.ID WHERE DrugRandomizerTest.TestDate BETWEEN @StartDate AND @EndDate) DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID"
        ' This part filters by the profile list rather than the client list, so the totals cover
        ' every active contract in the chosen profiles. Conditions on DrugAlcoholTest columns also
        ' discard rows where the left joins found no test.
        sSQL = sSQL & " Where ((DrugAlcoholTestType.IsDrugTest=PTypeDrug.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeDrug.IsTestDOT) OR (DrugAlcoholTestType.IsDrugTest=PTypeAlc.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeAlc.IsTestDOT))
AND ServiceContract.RandomDrugPoolProfileID IN (" & profileIDIn & ") AND ServiceContract.Status='Active' AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@EndDate) AND DrugAlcoholTest.TestDate<=@EndDate AND DrugAlcoholTest.Completed=1 
AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested')) AND DrugRandomizerTestDetail.TestID IS NULL"
        ' The GROUP BY repeats the whole quarter CASE because SQL Server cannot group by the Qtr
        ' alias defined in the same SELECT.
        sSQL = sSQL & " GROUP BY ServiceContract.ID,CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END"
        ' A test dated 14 May 2024 gives the key '2-2024' and joins that quarter's ManualTest row.
        ' A null TestDate gives a null key, which never matches, so Drug and Alcohol become 0.
        sSQL = sSQL & " ) ManualTest ON ClientList.ContractID=ManualTest.ID AND CASE WHEN MONTH(TestList.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) WHEN MONTH(TestList.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) WHEN MONTH(TestList.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) WHEN MONTH(TestList.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) END=ManualTest.Qtr"

        ' T2 uses the same date window as the outer query and keeps null dates for contracts that
        ' have no test.
        sSQL = sSQL & " WHERE ((TestList.TestDate >= @StartDate AND TestList.TestDate <= @EndDate) OR TestList.TestDate IS NULL)"
        ' The join back on TestID gives null totals to rows without a test, because T2 has no row
        ' with a null TestID to match them.
        sSQL = sSQL & " AND ClientList.ProfileID IN (" & profileIDIn & ")) T GROUP BY T.TestID) T2 ON TestList.TestID=T2.TestID"

        ' A contract with no randomizer tests appears once with null test columns. A contract
        ' whose tests all fall outside the range drops out entirely, because each of its rows has
        ' a non-null date.
        sSQL = sSQL & " WHERE ((TestList.TestDate >= @StartDate AND TestList.TestDate <= @EndDate) OR TestList.TestDate IS NULL)"
        ' The client list decides which contracts appear in the report, while the profile list
        ' only shapes the T2 totals.
        sSQL = sSQL & " AND ClientList.ContractID IN (" & clientListIn & ")"

        ' Sorting by customer, then contract, then test date keeps each contract's tests together
        ' in date order.
        sSQL = sSQL & " ORDER BY ClientList.CustomerName,ClientList.ContractID,TestList.TestDate"

        ' The connection is needed only for the fill and closes when the Using block ends. Any
        ' DataTable or report returned from inside the block already holds its rows.
        Using sqlConnection1 As New SqlConnection(Database.ConnectionString)
            sqlConnection1.Open()

            Dim cmd As New SqlCommand(sSQL, sqlConnection1)
            cmd.Parameters.AddWithValue("@StartDate", StartDate)
            cmd.Parameters.AddWithValue("@EndDate", EndDate)
            ' These are the @ClientIDn and @ProfileIDn parameters. Each is referenced twice in the
            ' query text but added to the command only once.
            cmd.Parameters.AddRange(inParams.ToArray())
            Dim da As New SqlDataAdapter(cmd)
            ' Fill matches result columns to this typed table's columns by name, so the query's
            ' aliases decide which columns the report receives.
            Dim dt As New dsDrugRandomizerParticipationSummaryReport.DataTable1DataTable

            da.Fill(dt)

            rptDoc.SetDataSource(dt)
            ' The report reads the bound rows here, before it is printed or handed back.
            rptDoc.ReadRecords()

            ' SetPictureToLogo receives the Picture1 object and the txtLogoPath formula field and
            ' applies the logo to the report.
            SetPictureToLogo(rptDoc.ReportDefinition.ReportObjects.Item("Picture1"), rptDoc.DataDefinition.FormulaFields.Item("txtLogoPath"), 4860)

            ' The text objects a1, a2 and a3 take the three header lines from Setup.
            Dim crtxt As CrystalDecisions.CrystalReports.Engine.TextObject
            crtxt = rptDoc.ReportDefinition.ReportObjects.Item("a1")
            crtxt.Text = Setup.Header1

            crtxt = rptDoc.ReportDefinition.ReportObjects.Item("a2")
            crtxt.Text = Setup.Header2

            crtxt = rptDoc.ReportDefinition.ReportObjects.Item("a3")
            crtxt.Text = Setup.Header3

            crtxt = rptDoc.ReportDefinition.ReportObjects.Item("PrintDateTime")
            ' The report is stamped with the current user name and the local date and time at
            ' which it was generated.
            crtxt.Text = Logic.User.current.username & " - " & Now

            ' Printing happens only when ReturnObject is 0 and Preview is False. If ReturnObject
            ' is 0 and Preview is True, no branch matches.
            If ReturnObject = 0 And Not Preview Then
                ' One collated copy is printed, and the document is disposed right after because
                ' no reference to it leaves this function.
                rptDoc.PrintToPrinter(1, True, 0, 0)
                rptDoc.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                ' This path returns only the filled table; the report document built above is not
                ' returned.
                Return (dt)
            ElseIf ReturnObject = 2 Then
                ' The document is returned undisposed, so the caller receives the live report.
                Return (rptDoc)
            ElseIf ReturnObject = 3 Then
                ' The report is wrapped in a ReportViewer whose CrystalReportViewer1 control
                ' displays it.
                Dim view As New ReportViewer
                view.CrystalReportViewer1.ReportSource = rptDoc
                Return view
            Else
                ' Any value outside 0 to 3 ends here, as does 0 when Preview is set.
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function

    Private Shared Function InListParameters(ByVal Prefix As String, ByVal Values As String, ByVal Parameters As List(Of SqlParameter)) As String
        Dim names As New List(Of String)
        ' If Values is Nothing it becomes an empty string, and splitting that yields one empty
        ' item. The result therefore always holds at least one parameter, so the IN clause is
        ' never empty.
        For Each item As String In If(Values, String.Empty).Split(","c)
            ' Numbering comes from names.Count and restarts at 0 on every call, so only distinct
            ' prefixes keep the names unique within one command.
            Dim name As String = "@" & Prefix & names.Count.ToString()
            Parameters.Add(New SqlParameter(name, item.Trim()))
            names.Add(name)
        Next
        ' The placeholders are joined with commas, for example "@ProfileID0,@ProfileID1", ready to
        ' paste inside IN ( ).
        Return String.Join(",", names)
    End Function


End Class
