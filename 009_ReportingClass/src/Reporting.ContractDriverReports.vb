' Builds the Crystal Reports for contract drivers, terminated-driver audits, driver audits, drug
' and alcohol tests, inspections and contract load. Each function fills a dataset, either through
' a typed table adapter or through its own parameterized SQL. When Database.EncryptionLive is set,
' it replaces SSN and licence columns with decrypted values. It then binds the data to the report,
' places the logo through SetPictureToLogo and suppresses or restores header and footer sections
' depending on Export. Finally it dispatches on ReturnObject: 0 prints, 1 returns the data, 2
' returns the report, 3 returns a viewer.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ReportingClass.dsCustomerReportTableAdapters
Imports ReportingClass.dsDriverReportTableAdapters
Imports ReportingClass.dsDriverMonthlyHoursEmployeeReportTableAdapters
Imports ReportingClass.dsBillingReportTableAdapters
Imports ReportingClass.dsDrivervsEmployeeHoursTableAdapters
Imports ReportingClass.dsPayrollReportTableAdapters
Imports ReportingClass.dsDailyRideTableTableAdapters
Imports ReportingClass.dsDriverMonthlyHoursReportTableAdapters
Imports ReportingClass.dsDriverHoursandMileageTableAdapters
Imports ReportingClass.dsDailyRideTable
Imports System.Windows
Imports System.Math
Imports Logic

Partial Public Class Reporting

    ''' <summary>
    ''' Lists drivers for one contract, showing either terminated or current drivers. The data loads
    ''' first and decryption runs before SetDataSource, so the report only ever sees the rewritten
    ''' SSN and DLNumber values.
    ''' </summary>
    Public Shared Function ContractDriverReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ContractID As Long, UseDate As Boolean, StartDate As Date, EndDate As Date, TerminatedStatus As Boolean, Preview As Boolean, Optional ByVal Export As Boolean = False) As Object

        Dim Data As New dsContractDriversReport
        Dim DriverTA As New dsContractDriversReportTableAdapters.DriversTableAdapter
        Dim Report As New crptContractDriversReport

        'load data
        Data.EnforceConstraints = False
        ' The EnforceConstraints = False set just above lets Fill accept rows that break the typed
        ' dataset's keys or non-null rules instead of throwing. The connection string must be set
        ' before Fill, because the adapter uses its own connection.
        DriverTA.Connection.ConnectionString = Setup.CS
        ' The date range is passed together with UseDate, and the adapter's query decides whether
        ' the dates apply.
        DriverTA.Fill(Data.DriversDataTable, TerminatedStatus, UseDate, StartDate, EndDate, False, ContractID)

        ' And go get the passwords
        If Database.EncryptionLive Then
            ' The loop edits rows in place, so it must run before SetDataSource. When encryption
            ' is off, both columns keep whatever the query returned.
            For Each Driver As DataRow In Data.DriversDataTable.Rows
                ' SSN is decrypted from SSNCrypt and then masked, so the report never receives the
                ' full decrypted number.
                Driver("SSN") = StringExtensions.MaskSocial(StringExtensions.passwordDecrypt(Driver("SSNCrypt"), Database.EncryptionKey))
                ' Unlike SSN, the licence number is stored fully decrypted.
                Driver("DLNumber") = StringExtensions.passwordDecrypt(Driver("DLNumberCrypt"), Database.EncryptionKey)
            Next
        End If

        'set data source
        Report.SetDataSource(Data)

        ' The report design must contain an object named Picture1 and a formula named LogoPath, or
        ' these lookups fail.
        SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)

        'set other parameters 
        Report.DataDefinition.FormulaFields("ShowingTerminated").Text = If(TerminatedStatus, "True", "False")

        Dim TextObject As TextObject = Report.ReportDefinition.ReportObjects.Item("txtTitle")
        ' The title follows TerminatedStatus, the same flag that the ShowingTerminated formula
        ' receives.
        TextObject.Text = If(TerminatedStatus, "Contract Terminated Drivers", "Contract Drivers")


        ' Both branches set suppression explicitly, so the outcome never depends on how the
        ' sections were saved in the report design.
        If Export Then
            Report.Section1.SectionFormat.EnableSuppress = True
            Report.Section5.SectionFormat.EnableSuppress = True
        Else
            Report.Section1.SectionFormat.EnableSuppress = False
            Report.Section5.SectionFormat.EnableSuppress = False
        End If

        'return
        If ReturnObject = 0 And Not Preview Then
            ' Prints one collated copy. Passing Nothing for the page bounds means 0, which prints
            ' all pages. The report is then released here, because nothing is returned to the
            ' caller.
            Report.PrintToPrinter(1, True, Nothing, Nothing)
            Report.Close()
            Report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            ' When returning data or a report, the caller owns the object and must dispose of it.
            Return Data
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            ' Printing happens only for 0 with Preview False. A call with 0 and Preview True
            ' matches none of these branches and reaches the ArgumentException.
            Dim Viewer As New ReportViewer
            Viewer.CrystalReportViewer1.ReportSource = Report
            Return Viewer
        Else : Throw New ArgumentException("Invalid ReturnObject Number") : End If

    End Function

    ''' <summary>
    ''' Lists terminated drivers for a contract from the audit dataset. The flow matches
    ''' ContractDriverReportPrint, with a fixed title.
    ''' </summary>
    Public Shared Function ContractDriverAuditTerminatedReportPrint_OBDAVIO(Setup As SetupClass, ByVal ReturnObject As Integer, ContractID As Long, UseDate As Boolean, StartDate As Date, EndDate As Date, Preview As Boolean, Optional ByVal Export As Boolean = False) As Object

        Dim Report As New crptAuditTermDriverReport
        Dim Data As New dsContractAuditDriversReport
        Data.EnforceConstraints = False
        Dim DriverTA As New ReportingClass.dsContractAuditDriversReportTableAdapters.AuditTerminatedDriversTableAdapter
        DriverTA.Connection.ConnectionString = Setup.CS
        ' Only the date range and contract are passed to this adapter.
        DriverTA.Fill(Data.AuditTerminatedDriversDataTable, StartDate, EndDate, ContractID)


        ' And go get the passwords
        If Database.EncryptionLive Then
            ' The same decrypt-and-mask step as the driver report, applied to the audit table.
            For Each Driver As DataRow In Data.AuditTerminatedDriversDataTable.Rows
                Driver("SSN") = StringExtensions.MaskSocial(StringExtensions.passwordDecrypt(Driver("SSNCrypt"), Database.EncryptionKey))
                Driver("DLNumber") = StringExtensions.passwordDecrypt(Driver("DLNumberCrypt"), Database.EncryptionKey)
            Next
        End If

        Report.SetDataSource(Data)
        ' Again relies on the Picture1 object and the LogoPath formula existing in this report
        ' design.
        SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)
        Dim TextObject As TextObject = Report.ReportDefinition.ReportObjects.Item("txtTitle")
        TextObject.Text = "Audit Terminated Drivers"


        If Export Then
            ' This report's header and footer sections are 6, 7 and 8, so export suppresses all
            ' three.
            Report.Section6.SectionFormat.EnableSuppress = True
            Report.Section8.SectionFormat.EnableSuppress = True
            Report.Section7.SectionFormat.EnableSuppress = True
        Else
            Report.Section6.SectionFormat.EnableSuppress = False
            Report.Section8.SectionFormat.EnableSuppress = False
            Report.Section7.SectionFormat.EnableSuppress = False
        End If

        'return
        If ReturnObject = 0 And Not Preview Then
            ' Only Dispose is called after printing here, where ContractDriverReportPrint also
            ' calls Close.
            Report.PrintToPrinter(1, True, Nothing, Nothing)
            Report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return Data
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim Viewer As New ReportViewer
            Viewer.CrystalReportViewer1.ReportSource = Report
            Return Viewer
        Else : Throw New ArgumentException("Invalid ReturnObject Number") : End If

    End Function

    ''' <summary>
    ''' Builds the driver audit from inline SQL rather than a table adapter. Setup is not read,
    ''' because the connection comes from Database.ConnectionString.
    ''' </summary>
    Public Shared Function ContractDriverAuditReportPrint_OBDAVIO(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ContractID As Long, ActiveOnly As Boolean,
                                                              SD As Date, ED As Date, Preview As Boolean, Optional ByVal Export As Boolean = False) As Object


        Dim Report As New crptContractAuditDriversReport

        ' Covers the given contract plus every child contract in ServiceContractParentChildMap,
        ' and drops applicant-only and DA-only drivers. ActiveOnly=1 keeps non-terminated drivers
        ' hired on or before today, and a null HireDate counts as 1/1/2099, which excludes the
        ' driver. ActiveOnly=0 keeps terminated drivers whose employment overlaps SD..ED, and
        ' non-terminated drivers hired by ED. Because the WHERE clause tests D columns, a contract
        ' with no drivers yields no row despite the LEFT JOIN. For CDL drivers, CDLExperience is
        ' year boundaries since hire plus prior experience: 5 plus 3 gives 8.
        Dim SQL As String = "
SELECT SC.ID AS ContractID, C.Name,SC.Address1,SC.Address2,SC.City,SC.State,SC.Zip,SC.Phone1,SC.Phone2,SC.Fax,SC.Email,C.Website,SC.PrimaryContact,SC.PrimaryContactPhone1,SC.PrimaryContactEmail,
D.ID,D.FirstName,D.MiddleName,D.LastName,D.Suffix,D.Address1 AS DAddress1,D.Address2 AS DAddress2,D.City AS DCity,D.State AS DState,D.Zip AS DZip,D.Phone1 AS DPhone1,D.Phone2 AS DPhone2,D.Email AS DEmail,D.DOB,dbo.MaskSocial(D.SSN) AS SSN,D.PassportNo,D.PassportExpiration,D.DLNumber,D.DLState,D.DLClass,
D.DLExpire,D.MCExpire,D.COVExpire,D.PreEmp,D.HireDate,D.Terminated,D.TermDate,D.TerminatedReason,D.Suspended,D.Notes,D.EnteredBy,D.EnteredDate,D.EditedBy,D.EditedDate,D.MVRExpire,D.CDL,C.DOTNumber,D.H,D.T,D.N,D.X,D.P,D.S,D.Restrictions
,CASE WHEN ISNULL(D.CDL,0)=1 THEN DATEDIFF(YEAR,D.HireDate,GETDATE())+ISNULL(D.CDLExperience,0) ELSE 0 END AS CDLExperience,0 SuppressData, D.SSN
,ISNULL(D.SSNCrypt,'') AS SSNCrypt,ISNULL(D.DLNumberCrypt,'') AS DLNumberCrypt
FROM ServiceContract SC LEFT JOIN Customer C ON SC.CustomerID = C.ID LEFT JOIN Driver D ON SC.ID = D.ContractID
WHERE 
SC.ID IN (SELECT @ContractID UNION SELECT ChildID FROM ServiceContractParentChildMap WHERE ParentID=@ContractID) 
AND ISNULL(D.ApplicantOnly,0)=0 AND ISNULL(D.DAOnly,0)=0 
AND ((@ActiveOnly=1 AND D.Terminated=0 AND CAST(ISNULL(D.HireDate,'1/1/2099') AS DATE)<=CAST(GETDATE() AS DATE))  
	 OR (@ActiveOnly=0 AND D.Terminated=1 AND HireDate <= @ED AND TermDate >= @SD)
	 OR (@ActiveOnly=0 AND D.Terminated=0 AND HireDate <= @ED)
	 )
ORDER BY D.LastName, D.FirstName, D.MiddleName, D.Suffix, D.SSN"

        ' Fills the same table type that ContractDriverReportPrint uses, so
        ' crptContractAuditDriversReport gets that column shape.
        Dim Data As New dsContractDriversReport.DriversDataTableDataTable
        Using Conn As New SqlConnection(Database.ConnectionString)
            Conn.Open()
            Dim Comm As SqlCommand = New SqlCommand(SQL, Conn)
            Comm.Parameters.Add(New SqlParameter("@ContractID", SqlDbType.BigInt)).Value = ContractID
            ' The dates matter only in the ActiveOnly=0 branches of the SQL, so active mode sends
            ' them as NULL.
            If ActiveOnly = False Then
                Comm.Parameters.Add(New SqlParameter("@ActiveOnly", SqlDbType.Bit)).Value = False
                Comm.Parameters.Add(New SqlParameter("@SD", SqlDbType.Date)).Value = SD
                Comm.Parameters.Add(New SqlParameter("@ED", SqlDbType.Date)).Value = ED
            Else
                Comm.Parameters.Add(New SqlParameter("@ActiveOnly", SqlDbType.Bit)).Value = True
                Comm.Parameters.Add(New SqlParameter("@SD", SqlDbType.Date)).Value = DBNull.Value
                Comm.Parameters.Add(New SqlParameter("@ED", SqlDbType.Date)).Value = DBNull.Value
            End If
            Dim DA As SqlDataAdapter = New SqlDataAdapter(Comm)
            ' The connection is already open, so Fill uses it as is and leaves it open until the
            ' Using block ends.
            DA.Fill(Data)

            ' ISNULL in the SQL makes SSNCrypt and DLNumberCrypt strings rather than DBNull. When
            ' encryption is live, the SSN that dbo.MaskSocial produced is overwritten with the
            ' masked decrypted value.
            If Database.EncryptionLive Then
                For Each Driver As DataRow In Data.Rows
                    Driver("SSN") = StringExtensions.MaskSocial(StringExtensions.passwordDecrypt(Driver("SSNCrypt"), Database.EncryptionKey))
                    Driver("DLNumber") = StringExtensions.passwordDecrypt(Driver("DLNumberCrypt"), Database.EncryptionKey)
                Next
            End If

            Report.SetDataSource(Data)
            ' ReadRecords makes the report read the bound rows now rather than at first render.
            Report.ReadRecords()
            SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)
        End Using


        ' Sections 1 and 5 are the ones suppressed for export in this report.
        If Export Then
            Report.Section1.SectionFormat.EnableSuppress = True
            Report.Section5.SectionFormat.EnableSuppress = True
        Else
            Report.Section1.SectionFormat.EnableSuppress = False
            Report.Section5.SectionFormat.EnableSuppress = False
        End If

        'return
        If ReturnObject = 0 And Not Preview Then
            ' After printing, the report is disposed and Nothing is returned. Data is simply
            ' released when it goes out of scope.
            Report.PrintToPrinter(1, True, Nothing, Nothing)
            Report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return Data
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim Viewer As New ReportViewer
            Viewer.CrystalReportViewer1.ReportSource = Report
            Return Viewer
        Else : Throw New ArgumentException("Invalid ReturnObject Number") : End If

    End Function

    ''' <summary>
    ''' Lists drug and alcohol test records for a contract and date range. No decryption step and no
    ''' title change occur here.
    ''' </summary>
    Public Shared Function ContractDrugAlcoholReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Preview As Boolean, Optional ByVal Export As Boolean = False) As Object

        Dim Data As New dsDrugAlcoholReport
        Dim DetailsTA As New dsDrugAlcoholReportTableAdapters.DrugAlcoholTableAdapter
        Dim Report As New crptContractDrugAlcoholReport

        'load data
        Data.EnforceConstraints = False
        DetailsTA.Connection.ConnectionString = Setup.CS
        ' The argument order is contract, start, end, which matches this adapter's Fill signature.
        DetailsTA.Fill(Data.DrugAlcoholDataTable, ContractID, StartDate, EndDate)


        'set data source
        Report.SetDataSource(Data)
        SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)

        ' Same export rule: sections 1 and 5 are hidden for export and shown otherwise.
        If Export Then
            Report.Section1.SectionFormat.EnableSuppress = True
            Report.Section5.SectionFormat.EnableSuppress = True
        Else
            Report.Section1.SectionFormat.EnableSuppress = False
            Report.Section5.SectionFormat.EnableSuppress = False
        End If


        'return
        If ReturnObject = 0 And Not Preview Then
            Report.PrintToPrinter(1, True, Nothing, Nothing)
            Report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return Data
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim Viewer As New ReportViewer
            Viewer.CrystalReportViewer1.ReportSource = Report
            Return Viewer
        Else : Throw New ArgumentException("Invalid ReturnObject Number") : End If

    End Function

    ''' <summary>
    ''' Lists inspections for a contract and date range, with the same load, bind, suppress and
    ''' return sequence as the drug and alcohol report.
    ''' </summary>
    Public Shared Function ContractInspectionReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ContractID As Long, StartDate As Date, EndDate As Date, Preview As Boolean, Optional ByVal Export As Boolean = False) As Object

        Dim Data As New dsContractInspectionsReport
        Dim DetailsTA As New dsContractInspectionsReportTableAdapters.InspectionsTableAdapter
        Dim Report As New crptContractInspectionsReport

        'load data
        Data.EnforceConstraints = False
        DetailsTA.Connection.ConnectionString = Setup.CS
        ' No decryption or title step follows, so the inspection rows reach the report exactly as
        ' loaded.
        DetailsTA.Fill(Data.InspectionsDataTable, ContractID, StartDate, EndDate)


        'set data source
        Report.SetDataSource(Data)
        SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)

        If Export Then
            Report.Section1.SectionFormat.EnableSuppress = True
            Report.Section5.SectionFormat.EnableSuppress = True
        Else
            Report.Section1.SectionFormat.EnableSuppress = False
            Report.Section5.SectionFormat.EnableSuppress = False
        End If

        'return
        If ReturnObject = 0 And Not Preview Then
            Report.PrintToPrinter(1, True, Nothing, Nothing)
            Report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return Data
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim Viewer As New ReportViewer
            Viewer.CrystalReportViewer1.ReportSource = Report
            Return Viewer
        Else : Throw New ArgumentException("Invalid ReturnObject Number") : End If

    End Function

    ''' <summary>
    ''' Compares each specialist's hours against the total hours logged on their contracts. The
    ''' dates arrive as strings, and SpecialistID 0 or less means all specialists.
    ''' </summary>
    Public Shared Function ContractLoadReport(ByRef Setup As SetupClass,
                                              StartDate As String,
                                              EndDate As String,
                                              SpecialistID As Long,
                                              ByVal ReturnObject As Integer,
                                              Preview As Boolean, Optional ByVal Export As Boolean = False) As Object

        Dim SQL As String
        ' Never changes, so the IsOBDAVIO formula always receives "True".
        Dim IsOBDAVIO As Boolean = True
        Dim Report As New crptContractLoadReport

        ' WorkTime sums the contact minutes per contract and divides by 60.0: contacts of 90 and
        ' 45 minutes give 2.25 hours. SpecTime limits the sum to the contract's specialist.
        ' OtherSTaffHours is total work plus travel minus the specialist's share: 10+2 minus 6+1
        ' gives 5. Inactive contracts are excluded, and so are loads with no matching contract,
        ' because a NULL Status fails the <> test.
        SQL = "
 SELECT Employee.ID AS EmployeeID,LastName,FirstName,Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,ContractLoad.ContractLoad,ContractLoad.ContractOverNight,ContractLoad.TravelLoad
 ,ISNULL(TotalTime.WorkTime,0) AS TotalHoursServiced
 ,ISNULL(Totaltime.TravelTime,0) AS TotalTravelHours
 ,ISNULL(SpecTime.WorkTime,0)+ISNULL(SpecTime.TravelTime,0) AS SpecHours
 ,(ISNULL(TotalTime.WorkTime,0)+ISNULL(Totaltime.TravelTime,0))-(ISNULL(SpecTime.WorkTime,0)+ISNULL(SpecTime.TravelTime,0)) AS OtherSTaffHours
FROM ContractLoad LEFT JOIN Employee ON ContractLoad.ContractSpecialistID=Employee.ID LEFT JOIN ServiceContract ON ContractLoad.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
LEFT JOIN (SELECT ContractID,SUM(DATEDIFF(MINUTE,StartTime,EndTime))/60.0 AS WorkTime,SUM(TravelTime) AS TravelTime FROM CustomerContact WHERE CAST(StartTime AS DATE) 
BETWEEN @StartDate AND @EndDate GROUP BY ContractID) TotalTime ON ContractLoad.ContractID=TotalTime.ContractID 
LEFT JOIN (SELECT ContractID,EmployeeID,SUM(DATEDIFF(MINUTE,StartTime,EndTime))/60.0 AS WorkTime,SUM(TravelTime) AS TravelTime FROM CustomerContact WHERE CAST(StartTime AS DATE) 
BETWEEN @StartDate AND @EndDate GROUP BY ContractID,EmployeeID) SpecTime ON ContractLoad.ContractID=SpecTime.ContractID AND ContractLoad.ContractSpecialistID=SpecTime.EmployeeID

WHERE ServiceContract.Status<>'InActive' 
"

        ' Both conditions restrict the result to loads assigned to this specialist. The ID is a
        ' Long concatenated into the SQL text.
        If SpecialistID > 0 Then
            SQL &= " AND (ServiceContract.ID IN (SELECT DISTINCT ContractID FROM ContractLoad WHERE ContractSpecialistID=" & SpecialistID & "))"
            SQL &= " AND ContractLoad.ContractSpecialistID=" & SpecialistID
        End If

        SQL &= "ORDER BY LastName,FirstName,Customer.Name,ContractLoad.ContractID"


        Using Conn As New SqlConnection(Database.ConnectionString)
            Conn.Open()
            Dim Comm As New SqlCommand(SQL, Conn)
            ' The strings are sent as NVarChar, and the server converts them when comparing
            ' against CAST(StartTime AS DATE). A Nothing argument is sent as an empty string
            ' rather than NULL.
            Comm.Parameters.Add("@StartDate", SqlDbType.NVarChar).Value = If(StartDate, "")
            Comm.Parameters.Add("@EndDate", SqlDbType.NVarChar).Value = If(EndDate, "")
            Dim DA As New SqlDataAdapter(Comm)
            Dim Data As New dsContractLoadReport.DataTable1DataTable
            DA.Fill(Data)


            ' Hand Report data to report
            Report.SetDataSource(Data)
            ' Reads the rows into the report while still inside the Using block, before the
            ' remaining report objects are set.
            Report.ReadRecords()
            SetPictureToLogo(Report.ReportDefinition.ReportObjects("Picture1"), Report.DataDefinition.FormulaFields("LogoPath"), 4860)


            ' Set Formulas
            Report.DataDefinition.FormulaFields("IsOBDAVIO").Text = If(IsOBDAVIO, "True", "False")

            Dim TextObject As TextObject
            ' The three header lines come from Setup, which is the only use of Setup in this
            ' function.
            TextObject = Report.ReportDefinition.ReportObjects.Item("Company")
            TextObject.Text = Setup.Header1

            TextObject = Report.ReportDefinition.ReportObjects.Item("Address")
            TextObject.Text = Setup.Header2

            TextObject = Report.ReportDefinition.ReportObjects.Item("CityStateZip")
            TextObject.Text = Setup.Header3

            TextObject = Report.ReportDefinition.ReportObjects.Item("PrintDateTime")
            ' Stamps the report with the current user and the local time at build time.
            TextObject.Text = User.current.username & " - " & Now()


            If Export Then
                ' Sections 7 and 8 are this report's export-suppressed sections.
                Report.Section8.SectionFormat.EnableSuppress = True
                Report.Section7.SectionFormat.EnableSuppress = True
            Else
                Report.Section8.SectionFormat.EnableSuppress = False
                Report.Section7.SectionFormat.EnableSuppress = False
            End If

            'return
            If ReturnObject = 0 And Not Preview Then
                ' Returning from inside Using closes the connection. The data table is already
                ' filled and stays usable by the caller.
                Report.PrintToPrinter(1, True, Nothing, Nothing)
                Report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return Data
            ElseIf ReturnObject = 2 Then
                Return Report
            ElseIf ReturnObject = 3 Then
                Dim Viewer As New ReportViewer
                Viewer.CrystalReportViewer1.ReportSource = Report
                Return Viewer
            Else : Throw New ArgumentException("Invalid ReturnObject Number") : End If
        End Using

    End Function


End Class
