' Builds the drug randomizer participation summary as a Crystal report. One query returns a row
' for each chosen service contract and each randomizer test on the chosen profiles inside the date
' range. Each row carries pool and selection counts, completed randomized tests, off-randomizer
' tests from the same quarter, and totals for the whole test. The comma-separated client and
' profile lists become numbered SQL parameters inside IN lists. The rows fill a typed DataTable
' bound to the report, header text comes from Setup, and ReturnObject decides how the result
' leaves the method.
Imports Logic.Database
Imports Logic
Imports System.Data.SqlClient

Partial Public Class Reporting

    ''' <summary>
    ''' ReturnObject picks the result: 0 prints, 1 returns the DataTable, 2 the report document, 3 a
    ''' ReportViewer form, and any other value throws ArgumentException. Preview is only read
    ''' together with 0; with Preview True, 0 matches no branch and reaches the same throw.
    ''' ClientList holds contract IDs and ProfileID holds profile IDs, both comma-separated, and
    ''' both must be non-Nothing because Split is called on them directly.
    ''' </summary>
    Public Shared Function DrugRandomizerParticipationSummaryReportByProfile(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ClientList As String, ByVal ProfileID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Preview As Boolean) As Object
        Dim CR As New crptDrugRandomizerParticipationSummaryReport
        Dim SQL As String

        ' Parameter numbers come from Params.Count, which keeps growing across both loops, so
        ' every name is unique. For example, ClientList "12, 15" and ProfileID "3" give @Client0,
        ' @Client1 and @Profile2 with trimmed values "12", "15" and "3". An empty list string
        ' still yields one parameter that holds an empty string.
        Dim Params As New List(Of SqlParameter)
        Dim ClientNames As New List(Of String)
        For Each Item As String In ClientList.Split(","c)
            Dim ParamName As String = "@Client" & Params.Count
            Params.Add(New SqlParameter(ParamName, Item.Trim()))
            ClientNames.Add(ParamName)
        Next
        Dim ProfileNames As New List(Of String)
        For Each Item As String In ProfileID.Split(","c)
            Dim ParamName As String = "@Profile" & Params.Count
            Params.Add(New SqlParameter(ParamName, Item.Trim()))
            ProfileNames.Add(ParamName)
        Next
        ' Only the parameter names are placed in the SQL text, and the values travel in Params.
        ' ClientSql feeds the first ManualTest block and the outer contract filter. ProfileSql
        ' feeds the T2 block and both profile filters.
        Dim ClientSql As String = String.Join(",", ClientNames)
        Dim ProfileSql As String = String.Join(",", ProfileNames)
        ' StartDate bounds only TestList.TestDate. EndDate bounds TestList.TestDate too, and it
        ' also fixes the calendar year and the cutoff for the off-randomizer tests counted in
        ' ManualTest.
        Params.Add(New SqlParameter("@StartDate", SqlDbType.DateTime) With {.Value = StartDate})
        Params.Add(New SqlParameter("@EndDate", SqlDbType.DateTime) With {.Value = EndDate})

        ' ClientList is every service contract with its customer name and contact fields. TestList
        ' is each distinct contract, profile and test found in DrugRandomizerTestReportDetail,
        ' with the test's pool and selection figures. The correlated subqueries work per test and
        ' contract: they count eligible-pool detail rows, drug and alcohol selections, and
        ' selected tests completed with a status other than Cancelled, Refusal or Not Tested. The
        ' IsDrugTest condition splits those completed counts into drug and alcohol.
        SQL = "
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
                T2.TotalCompletedDrug,T2.TotalCompletedAlcohol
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
                LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID LEFT JOIN DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID
                LEFT JOIN DrugAlcoholTestType PTypeDrug ON DrugRandomizerProfile.DrugTestTypeID=PTypeDrug.ID LEFT JOIN DrugAlcoholTestType PTypeAlc ON DrugRandomizerProfile.AlcoholTestTypeID=PTypeAlc.ID
                LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID
                Where 
                    ((DrugAlcoholTestType.IsDrugTest=PTypeDrug.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeDrug.IsTestDOT) OR (DrugAlcoholTestType.IsDrugTest=PTypeAlc.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeAlc.IsTestDOT))
                    AND ServiceContract.ID IN (" & ClientSql & ") AND ServiceContract.Status='Active' AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@EndDate) AND DrugAlcoholTest.TestDate<=@EndDate AND DrugAlcoholTest.Completed=1 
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
        ' T2 rebuilds the same per-test, per-contract rows for every contract whose pool profile
        ' is in ProfileSql, not only the chosen contracts, and then groups by TestID. Each output
        ' row therefore carries a total for the whole test. For example, contract A has 2
        ' completed drug tests plus 1 manual one, and contract B has 3 plus 0, with B on a listed
        ' profile. TotalCompletedDrug is then 6 on A's row even when only A is in ClientList.
        SQL = SQL & " LEFT JOIN (SELECT TestID,ISNULL(SUM(CompletedDrug+Drug),0) AS TotalCompletedDrug,ISNULL(SUM(CompletedAlcohol+Alcohol),0) AS TotalCompletedAlcohol FROM ("
        SQL = SQL & " SELECT "
        SQL = SQL & " ClientList.ProfileID,ClientList.CustomerName,ClientList.ContractID,"
        SQL = SQL & " ClientList.PrimaryContact,ClientList.PrimaryContactAddress,ClientList.PrimaryContactCity,ClientList.PrimaryContactState,"
        SQL = SQL & " ClientList.PrimaryContactZip,ClientList.PrimaryContactPhone1,ClientList.PrimaryContactPhone2,ClientList.PrimaryContactFax,ClientList.PrimaryContactEmail,"
        SQL = SQL & " DrugRandomizerProfile.Name AS ProfileName,"
        SQL = SQL & " TestList.TestID,"
        SQL = SQL & " TestList.TestDate,"
        SQL = SQL & " TestList.DrugPoolSize,"
        SQL = SQL & " TestList.AlcoholPoolSize,"
        SQL = SQL & " TestList.DrugSelected,"
        SQL = SQL & " TestList.AlcoholSelected,"
        SQL = SQL & " (SELECT COUNT(ID) FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=TestList.TestID AND DrugRandomizerTestReportDetail.ContractID=CLientList.ContractID AND DrugRandomizerTestReportDetail.GroupName='Random Selection - Eligible Pool') AS ClientPoolSize,"
        SQL = SQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.DrugSelection=1) AS SelectedDrug,"
        SQL = SQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail WHERE DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugRandomizerTestDetail.alcoholSelection=1) AS SelectedAlcohol,"
        SQL = SQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DrugAlcoholTestType.IsDrugTest=1 AND DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedDrug,"
        SQL = SQL & " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID WHERE DrugAlcoholTestType.IsDrugTest=0 AND DrugRandomizerTestDetail.TestID=TestList.TestID AND DrugRandomizerTestDetail.ContractID=ClientList.ContractID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedAlcohol,"
        ' Drug and Alcohol become 0 when a contract has no ManualTest row for that quarter, so
        ' CompletedDrug+Drug inside the T2 sum stays a number instead of turning NULL.
        SQL = SQL & " ISNULL(ManualTest.Drug,0) AS Drug,ISNULL(ManualTest.Alcohol,0) AS Alcohol"
        SQL = SQL & " From"
        SQL = SQL & " (SELECT Customer.Name AS CustomerName, SC.ID AS ContractID,SC.RandomDrugPoolProfileID AS ProfileID,SC.PrimaryContact,SC.PrimaryContactAddress,SC.PrimaryContactCity,SC.PrimaryContactState,SC.PrimaryContactZip,SC.PrimaryContactPhone1,SC.PrimaryContactPhone2,SC.PrimaryContactFax,SC.PrimaryContactEmail FROM ServiceContract SC LEFT JOIN Customer ON SC.CustomerID=Customer.ID) ClientList"
        SQL = SQL & " Left Join"
        SQL = SQL & " (SELECT DISTINCT ContractID,ProfileID,DrugRandomizerTest.ID AS TestID,DrugRandomizerTest.TestDate,DrugRandomizerTest.DrugPoolSize,DrugRandomizerTest.AlcoholPoolSize,DrugRandomizerTest.DrugSelected,DrugRandomizerTest.AlcoholSelected FROM DrugRandomizerTestReportDetail LEFT JOIN DrugRandomizerTest ON DrugRandomizerTestReportDetail.TestID=DrugRandomizerTest.ID) TestList"
        SQL = SQL & " ON ClientList.ContractID=TestList.ContractID"
        SQL = SQL & " LEFT JOIN DrugRandomizerProfile ON TestList.ProfileID=DrugRandomizerProfile.ID"
        ' ManualTest counts tests with TestReasonID 6 per contract and calendar quarter, split
        ' into drug and alcohol by the test type's IsDrugTest. The quarter key is the quarter
        ' number, a dash and the year, so a test in month 5 gets '2-' plus its year. The join at
        ' the end builds the same key from TestList.TestDate, so each randomizer test picks up the
        ' counts for its own quarter. Every test of one contract in the same quarter receives the
        ' same counts.
        SQL = SQL & " LEFT JOIN (SELECT ServiceContract.ID, CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END AS Qtr, SUM(CASE WHEN isnull(DrugAlcoholTestType.IsDrugTest,0)=1 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Drug,SUM(CASE WHEN isnull(DrugAlcoholTestType.IsDrugTest,0)=0 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Alcohol "
        SQL = SQL & " FROM DrugRandomizerProfile LEFT JOIN ServiceContract ON DrugRandomizerProfile.ID=ServiceContract.RandomDrugPoolProfileID LEFT JOIN DrugAlcoholTest ON ServiceContract.ID=DrugAlcoholTest.ContractID "
        SQL = SQL & " LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID LEFT JOIN DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID"
        SQL = SQL & " LEFT JOIN DrugAlcoholTestType PTypeDrug ON DrugRandomizerProfile.DrugTestTypeID=PTypeDrug.ID LEFT JOIN DrugAlcoholTestType PTypeAlc ON DrugRandomizerProfile.AlcoholTestTypeID=PTypeAlc.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID"
        ' A test qualifies when its type has the same IsDrugTest and IsTestDOT flags as either the
        ' profile's drug test type or its alcohol test type; the type IDs do not have to be equal.
        SQL = SQL & " Where ((DrugAlcoholTestType.IsDrugTest=PTypeDrug.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeDrug.IsTestDOT) OR (DrugAlcoholTestType.IsDrugTest=PTypeAlc.IsDrugTest AND DrugAlcoholTestType.IsTestDOT=PTypeAlc.IsTestDOT))"
        ' In this block contracts are chosen by pool profile, while the first ManualTest block
        ' chooses them by contract ID. Only tests from the start of @EndDate's year up to @EndDate
        ' count, whatever @StartDate is.
        SQL = SQL & " And ServiceContract.RandomDrugPoolProfileID IN (" & ProfileSql & ") AND ServiceContract.Status='Active' AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@EndDate) AND DrugAlcoholTest.TestDate<=@EndDate AND DrugAlcoholTest.Completed=1 "
        ' Requiring a NULL DrugRandomizerTestDetail.TestID keeps only tests that no randomizer
        ' detail row links to. A test already counted in CompletedDrug or CompletedAlcohol is
        ' therefore not counted here again.
        SQL = SQL & " And Not (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested')) AND DrugRandomizerTestDetail.TestID IS NULL"
        SQL = SQL & " GROUP BY ServiceContract.ID,CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END"
        SQL = SQL & " ) ManualTest ON ClientList.ContractID=ManualTest.ID AND CASE WHEN MONTH(TestList.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) WHEN MONTH(TestList.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) WHEN MONTH(TestList.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) WHEN MONTH(TestList.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(TestList.TestDate) AS VARCHAR) END=ManualTest.Qtr"
        ' A test must fall between @StartDate and @EndDate inclusive; the IS NULL branch lets
        ' through rows where the TestList LEFT JOIN found no test.
        SQL = SQL & " WHERE ((TestList.TestDate >= @StartDate AND TestList.TestDate <= @EndDate) OR TestList.TestDate IS NULL)"
        ' Inside T2 the profile filter uses the contract's current pool profile
        ' (RandomDrugPoolProfileID). The outer filter below uses the profile recorded with the
        ' test instead.
        SQL = SQL & " AND ClientList.ProfileID IN (" & ProfileSql & ")) T GROUP BY T.TestID) T2 ON TestList.TestID=T2.TestID"
        SQL = SQL & " WHERE ((TestList.TestDate >= @StartDate AND TestList.TestDate <= @EndDate) OR TestList.TestDate IS NULL)"
        ' Final rows need one of the chosen contracts and a test recorded under one of the chosen
        ' profiles.
        SQL = SQL & " AND ClientList.ContractID IN (" & ClientSql & ") AND TestList.ProfileID IN (" & ProfileSql & ")"
        ' Rows are grouped by customer and contract, with each contract's tests in date order.
        SQL = SQL & " ORDER BY ClientList.CustomerName,ClientList.ContractID,TestList.TestDate"

        ' Fill matches result columns to the typed DataTable1 columns by name, so renaming a
        ' SELECT alias changes which report field it fills.
        Using con As New SqlConnection(Database.ConnectionString)
            con.Open()
            Dim cmd As New SqlCommand(SQL, con)
            cmd.Parameters.AddRange(Params.ToArray())
            Dim adp As New SqlDataAdapter(cmd)
            Dim DT As New dsDrugRandomizerParticipationSummaryReport.DataTable1DataTable
            adp.Fill(DT)

            CR.SetDataSource(DT)
            CR.ReadRecords()


            SetPictureToLogo(CR.ReportDefinition.ReportObjects("Picture1"), CR.DataDefinition.FormulaFields("txtLogoPath"), 4860)

            ' The three header lines come from Setup. PrintDateTime shows the user name and the
            ' local time when the report is built, which may be earlier than when it is printed or
            ' viewed.
            Dim T As CrystalDecisions.CrystalReports.Engine.TextObject
            T = CR.ReportDefinition.ReportObjects("a1")
            T.Text = Setup.Header1
            T = CR.ReportDefinition.ReportObjects("a2")
            T.Text = Setup.Header2
            T = CR.ReportDefinition.ReportObjects("a3")
            T.Text = Setup.Header3
            T = CR.ReportDefinition.ReportObjects("PrintDateTime")
            T.Text = User.current.username & " - " & Now


            If ReturnObject = 0 And Not Preview Then
                ' PrintToPrinter(1, True, 0, 0) sends one collated copy of all pages. Nothing is
                ' returned, so the report is closed and disposed here.
                CR.PrintToPrinter(1, True, 0, 0)
                CR.Close()
                CR.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                ' Mode 1 needs only the data, so the report document is released before the
                ' DataTable is returned.
                CR.Close()
                CR.Dispose()
                Return DT
            ElseIf ReturnObject = 2 Then
                ' Modes 2 and 3 hand the live report to the caller, who then owns its disposal;
                ' the Using block closes only the database connection.
                Return CR
            ElseIf ReturnObject = 3 Then
                Dim RV As New ReportViewer
                RV.CrystalReportViewer1.ReportSource = CR
                Return RV
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function

End Class
