' Builds the drug randomizer program compliance report, the selection details report for one test,
' and per-contract PDF copies of those details stored as documents. For storage, Export lists the
' test's contracts and calls Save for each to render a PDF. It then writes a DocumentsNew row on
' the main connection to obtain a new identity, and writes the bytes into Documents under that
' identity on a separate document-manager connection. Save and Export each have one form that
' opens its own connection and one that uses a connection passed in.
Imports System.Data.SqlClient
Imports Logic
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Collections.Generic

Partial Public Class Reporting

    ''' <summary>
    ''' Returns one row per randomizer test and contract for the listed profiles' tests dated from
    ''' StartDate to EndDate inclusive. ReturnObject rules are the same as the other reports,
    ''' including the throw for 0 with Preview True. No return type is declared, so the result is an
    ''' Object.
    ''' </summary>
    Public Shared Function DrugRandomizerProgramComplianceReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ProfileIDList As String, ByVal StartDate As DateTime, EndDate As DateTime, ByVal Preview As Boolean)
        Dim sql As String
        Dim rpt As New crptDrugRandomizerProgramComplianceReport

        Dim ProfileParams As New List(Of String)
        Dim ProfileValues As New List(Of String)
        ' A Nothing list leaves both lists and ProfileInList empty. Otherwise each trimmed ID gets
        ' a numbered name, so "5, 9" gives @Profile0 = "5" and @Profile1 = "9".
        If ProfileIDList IsNot Nothing Then
            For Each ProfileID As String In ProfileIDList.Split(","c)
                ProfileParams.Add("@Profile" & ProfileParams.Count)
                ProfileValues.Add(ProfileID.Trim())
            Next
        End If
        Dim ProfileInList As String = String.Join(",", ProfileParams)

        ' Selected counts are the contract-level figures stored on the report detail rows.
        ' Completed counts are counted live from DrugRandomizerTestDetail and exclude the
        ' Cancelled, Refusal and Not Tested statuses.
        sql = "SELECT Customer.Name,ServiceContract.ID,DrugRandomizerTest.ProfileID,DrugRandomizerProfile.Name AS ProfileName,DrugRandomizerTest.ID AS TestID,DrugRandomizerTest.TestDate,DrugRandomizerTest.DrugPoolSize,DrugRandomizerTest.AlcoholPoolSize,DrugRandomizerTest.DrugSelected,DrugRandomizerTest.AlcoholSelected,"
        sql = sql + " TestDetail.DrugSelectedContract AS SelectedDrug,TestDetail.AlcoholSelectedContract AS SelectedAlcohol,"
        sql = sql + " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID WHERE DrugAlcoholTestType.IsDrugTest=1 AND DrugRandomizerTestDetail.TestID=DrugRandomizerTest.ID AND DrugRandomizerTestDetail.ContractID=ServiceContract.ID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedDrug,"
        sql = sql + " (SELECT COUNT(DrugRandomizerTestDetail.ID) FROM DrugRandomizerTestDetail LEFT JOIN DrugAlcoholTest ON DrugRandomizerTestDetail.DrugAlcoholTestID=DrugAlcoholTest.ID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID WHERE DrugAlcoholTestType.IsDrugTest=0 AND DrugRandomizerTestDetail.TestID=DrugRandomizerTest.ID AND DrugRandomizerTestDetail.ContractID=ServiceContract.ID AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested'))) AS CompletedAlcohol,"
        sql = sql + " ISNULL(ManualTest.Drug,0) AS Drug,ISNULL(ManualTest.Alcohol,0) AS Alcohol"
        sql = sql + " From"
        sql = sql + " DrugRandomizerTest LEFT JOIN"
        ' TestDetail collapses each test's eligible-pool rows per contract into one row. Because
        ' it also groups on the contract-level figures, rows of one contract that differ in those
        ' figures would stay separate.
        sql = sql + " (SELECT TestID,ContractID,COUNT(ID) AS PoolSize,DrugPoolSizeContract,DrugSelectedContract,AlcoholPoolSizeContract,AlcoholSelectedContract FROM DrugRandomizerTestReportDetail"
        sql = sql + " WHERE GroupName='Random Selection - Eligible Pool' GROUP BY TestID,ContractID,DrugPoolSizeContract,DrugSelectedContract,AlcoholPoolSizeContract,AlcoholSelectedContract) TestDetail ON DrugRandomizerTest.ID=TestDetail.TestID"
        ' Contract and customer are joined through TestDetail, so a test with no eligible-pool
        ' rows still appears once, with empty contract fields.
        sql = sql + " LEFT JOIN ServiceContract ON TestDetail.ContractID=ServiceContract.ID"
        sql = sql + " LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID"
        sql = sql + " LEFT JOIN DrugRandomizerProfile ON DrugRandomizerTest.ProfileID=DrugRandomizerProfile.ID"
        ' ManualTest counts completed tests with TestReasonID 6 per contract and quarter key
        ' (quarter number, dash, year), leaving out tests that a randomizer detail row links to.
        ' Here the join requires the test type ID to equal the profile's drug or alcohol test type
        ' ID. That is narrower than the flag comparison the participation report uses.
        sql = sql + " LEFT JOIN (SELECT ServiceContract.ID,CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END AS Qtr, SUM(CASE WHEN isnull(IsDrugTest,0)=1 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Drug,SUM(CASE WHEN isnull(IsDrugTest,0)=0 AND DrugAlcoholTest.TestReasonID=6 THEN 1 ELSE 0 END) AS Alcohol FROM DrugRandomizerProfile LEFT JOIN ServiceContract ON DrugRandomizerProfile.ID=ServiceContract.RandomDrugPoolProfileID"
        sql = sql + " LEFT JOIN DrugAlcoholTest ON ServiceContract.ID=DrugAlcoholTest.ContractID AND (DrugRandomizerProfile.DrugTestTypeID=DrugAlcoholTest.TestTypeID OR DrugRandomizerProfile.AlcoholTestTypeID=DrugAlcoholTest.TestTypeID) LEFT JOIN Driver ON DrugAlcoholTest.DriverID=Driver.ID LEFT JOIN DrugRandomizerTestDetail ON DrugAlcoholTest.ID=DrugRandomizerTestDetail.DrugAlcoholTestID LEFT JOIN DrugAlcoholTestType ON DrugAlcoholTest.TestTypeID=DrugAlcoholTestType.ID"
        sql = sql + " LEFT JOIN DrugAlcoholTestStatus ON DrugAlcoholTest.TestStatusID=DrugAlcoholTestStatus.ID"
        ' Only tests from the start of @EndDate's year up to @EndDate count, whatever @StartDate
        ' is.
        sql = sql + " Where DrugRandomizerProfile.ID IN (" & ProfileInList & ") AND YEAR(DrugAlcoholTest.TestDate)=YEAR(@EndDate) AND DrugAlcoholTest.TestDate<=@EndDate AND DrugAlcoholTest.Completed=1 AND NOT (ISNULL(DrugAlcoholTestStatus.Name,'') IN ('Cancelled','Refusal','Not Tested')) AND DrugRandomizerTestDetail.TestID IS NULL"
        sql = sql + " GROUP BY ServiceContract.ID,CASE WHEN MONTH(DrugAlcoholTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) WHEN MONTH(DrugAlcoholTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugAlcoholTest.TestDate) AS VARCHAR) END) "
        ' The key built from DrugRandomizerTest.TestDate ties each row to its contract's manual
        ' counts for the same quarter; a test in month 11 matches '4-' plus its year.
        sql = sql + " ManualTest ON CASE WHEN MONTH(DrugRandomizerTest.TestDate) IN (1,2,3) THEN '1-'+CAST(YEAR(DrugRandomizerTest.TestDate) AS VARCHAR) WHEN MONTH(DrugRandomizerTest.TestDate) IN (4,5,6) THEN '2-'+CAST(YEAR(DrugRandomizerTest.TestDate) AS VARCHAR) WHEN MONTH(DrugRandomizerTest.TestDate) IN (7,8,9) THEN '3-'+CAST(YEAR(DrugRandomizerTest.TestDate) AS VARCHAR) WHEN MONTH(DrugRandomizerTest.TestDate) IN (10,11,12) THEN '4-'+CAST(YEAR(DrugRandomizerTest.TestDate) AS VARCHAR) END=ManualTest.Qtr AND ServiceContract.ID=ManualTest.ID"
        sql = sql + " WHERE DrugRandomizerTest.ProfileID IN (" & ProfileInList & ")"
        sql = sql & " AND DrugRandomizerTest.TestDate >= @StartDate AND DrugRandomizerTest.TestDate <= @EndDate"
        sql = sql + " ORDER BY DrugRandomizerProfile.Name,DrugRandomizerTest.ProfileID,DrugRandomizerTest.ID,Customer.Name,ServiceContract.ID"

        Using connection = New SqlConnection(Database.ConnectionString)
            connection.Open()
            Dim cmd As SqlCommand = New SqlCommand(sql, connection)
            ' Each profile ID is sent as a string value. Names and values line up because both
            ' lists were filled in the same order.
            For i As Integer = 0 To ProfileParams.Count - 1
                cmd.Parameters.AddWithValue(ProfileParams(i), ProfileValues(i))
            Next
            cmd.Parameters.AddWithValue("@StartDate", StartDate)
            cmd.Parameters.AddWithValue("@EndDate", EndDate)
            Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
            Dim ds As dsDrugRandomizerProgramComplianceReport.DataTable1DataTable = New dsDrugRandomizerProgramComplianceReport.DataTable1DataTable()
            da.Fill(ds)

            rpt.SetDataSource(ds)
            rpt.ReadRecords()

            Reporting.SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("txtLogoPath"), 2140)
            Dim txtHeader As TextObject

            txtHeader = rpt.ReportDefinition.ReportObjects("a1")
            txtHeader.Text = Setup.Header1

            txtHeader = rpt.ReportDefinition.ReportObjects("a2")
            txtHeader.Text = Setup.Header2

            txtHeader = rpt.ReportDefinition.ReportObjects("a3")
            txtHeader.Text = Setup.Header3

            txtHeader = rpt.ReportDefinition.ReportObjects("PrintDateTime")
            txtHeader.Text = User.current.username & " - " & Now()

            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If

        End Using
    End Function
    ''' <summary>
    ''' Lists every report detail row of one test with customer, contact, driver and selection
    ''' fields. TestID is an Integer, so it enters the SQL text only as digits. The ReturnObject
    ''' modes are the same as above.
    ''' </summary>
    Public Shared Function DrugRandomizerSelectionDetailsReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal TestID As Integer, ByVal Preview As Boolean)
        Dim sql As String
        Dim rpt As New crptDrugRandomizerSelectionDetailsReport

        ' CS takes the first ClientStaff row by ID for each contract in this test, using
        ' ROW_NUMBER partitioned by ContractID. Only rows with ENDARandom set and a non-empty
        ' Email qualify, and contracts without one get empty contact fields. dbo.MaskSocial masks
        ' DriverSSN on the server, and the encrypted columns come back as '' instead of NULL.
        sql = "SELECT DRD.DriverLocation,
	            Cust.Name CustomerName,CS.Name AS PrimaryContact,CS.Address AS PrimaryContactAddress,CS.City AS PrimaryContactCity,CS.State AS PrimaryContactState,CS.Zip AS PrimaryContactZip,CS.Phone1 AS PrimaryContactPhone1,CS.Phone2 AS PrimaryContactPhone2,
				CS.Phone3 AS PrimaryContactFax,CS.Email AS PrimaryContactEmail,
	            DRD.TestID,DRD.PoolName,DRD.ContractID,DRD.GroupName,DRD.GroupOrder,DRD.DrugPoolSize,DRD.DrugSelected,DRD.AlcoholPoolSize,DRD.AlcoholSelected,DRD.DrugAlternateSelected,
	            DRD.AlcoholAlternateSelected,DRD.DriverID,DRD.DriverName,dbo.MaskSocial(DRD.DriverSSN)DriverSSN,DRD.TestNameDrug,DRD.TestNameAlcohol,ISNULL(DRD.DrugSelection,0)DrugSelection,ISNULL(DRD.AlcoholSelection,0)AlcoholSelection,
	            DRD.DrugPoolSizeContract,DRD.AlcoholPoolSizeContract,DRD.DrugSelectedContract,DRD.AlcoholSelectedContract,DRD.AlcoholAlternateSelectedContract,DRD.DrugAlternateSelectedContract,
	            DR.EnteredBy,DR.EnteredDate,DRD.DLNumber,DRD.DLState,Cust.DOTNumber,ISNULL(DRD.SSNCrypt,'') AS SSNCrypt,ISNULL(DRD.DLNumberCrypt,'') AS DLNumberCrypt
            FROM DrugRandomizerTestReportDetail DRD
            LEFT JOIN ServiceContract SC ON DRD.ContractID=SC.ID LEFT JOIN Customer Cust ON SC.CustomerID=Cust.ID
            LEFT JOIN DrugRandomizerTest DR ON DRD.TestID=DR.ID
			LEFT JOIN (SELECT * FROM (SELECT *,ROW_NUMBER() OVER (PARTITION BY ContractID ORDER BY ID) AS StaffRowNum FROM ClientStaff WHERE ISNULL(ENDARandom,0)=1 AND ISNULL(Email,'')<>'' AND ContractID IN (SELECT DISTINCT ContractID FROM DrugRandomizerTestReportDetail WHERE TestID=" & TestID & ")) CSR WHERE StaffRowNum=1) " &
            " CS ON SC.ID=CS.ContractID 
            WHERE DRD.TestID=" & TestID & "
            ORDER BY Cust.Name,SC.ID,DRD.GroupOrder,DRD.DriverName,DRD.DriverSSN"

        Using connection = New SqlConnection(Database.ConnectionString)
            connection.Open()
            Dim cmd As SqlCommand = New SqlCommand(sql, connection)
            Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
            Dim ds As dsDrugRandomizerSelectionDetailsReport.DataTable1DataTable = New dsDrugRandomizerSelectionDetailsReport.DataTable1DataTable()
            da.Fill(ds)

            ' With encryption live the plain columns are overwritten. DriverSSN becomes the
            ' decrypted SSNCrypt passed through MaskSocial, and DLNumber becomes the decrypted
            ' DLNumberCrypt, both using Database.EncryptionKey.
            If Database.EncryptionLive Then
                For Each row As DataRow In ds.Rows
                    row.Item("DriverSSN") = passwordDecrypt(row.Item("SSNCrypt"), Database.EncryptionKey).MaskSocial
                    row.Item("DLNumber") = passwordDecrypt(row.Item("DLNumberCrypt"), Database.EncryptionKey)

                Next

            End If


            rpt.SetDataSource(ds)
            rpt.ReadRecords()
            SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("txtLogoPath"), 4860)
            Dim txtHeader As TextObject

            txtHeader = rpt.ReportDefinition.ReportObjects("a1")
            txtHeader.Text = Setup.Header1

            txtHeader = rpt.ReportDefinition.ReportObjects("a2")
            txtHeader.Text = Setup.Header2

            txtHeader = rpt.ReportDefinition.ReportObjects("a3")
            txtHeader.Text = Setup.Header3

            txtHeader = rpt.ReportDefinition.ReportObjects("PrintDateTime")
            txtHeader.Text = "Printed By: " + User.current.username & " - " & Now()

            If ReturnObject = 0 And Not Preview Then
                rpt.PrintToPrinter(1, True, 0, 0)
                rpt.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds
            ElseIf ReturnObject = 2 Then
                Return rpt
            ElseIf ReturnObject = 3 Then
                Dim frm As New ReportViewer
                frm.CrystalReportViewer1.ReportSource = rpt
                Return frm
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If

        End Using
    End Function

    ''' <summary>
    ''' Holds a connection only for one rendering. The tuple is returned after the Using has
    ''' disposed that connection.
    ''' </summary>
    Public Shared Function DrugRandomizerSelectionDetailsReportSave(ByRef Setup As SetupClass, ByVal TestID As Integer, ByVal ContractId As Integer) As Tuple(Of Integer, Byte())
        Using connection = New SqlConnection(Database.ConnectionString)
            connection.Open()
            Return DrugRandomizerSelectionDetailsReportSave(Setup, TestID, ContractId, connection)
        End Using
    End Function
    ''' <summary>
    ''' Renders one test's selection details for one contract to PDF and returns its length and
    ''' bytes. It runs on the caller's connection and does not close it. Both IDs are Integers
    ''' written into the SQL text. The contact is the TOP 1 ClientStaff row by ID for that contract
    ''' with ENDARandom set and an Email.
    ''' </summary>
    Public Shared Function DrugRandomizerSelectionDetailsReportSave(ByRef Setup As SetupClass, ByVal TestID As Integer, ByVal ContractId As Integer, connection As SqlConnection) As Tuple(Of Integer, Byte())

        Dim sql As String
        Dim rpt As crptDrugRandomizerSelectionDetailsReport

        sql = "SELECT DRD.DriverLocation,
                Cust.Name CustomerName,CS.Name AS PrimaryContact,CS.Address AS PrimaryContactAddress,CS.City AS PrimaryContactCity,CS.State AS PrimaryContactState,CS.Zip AS PrimaryContactZip,CS.Phone1 AS PrimaryContactPhone1,CS.Phone2 AS PrimaryContactPhone2,
				CS.Phone3 AS PrimaryContactFax,CS.Email AS PrimaryContactEmail,
                DRD.TestID,DRD.PoolName,DRD.ContractID,DRD.GroupName,DRD.GroupOrder,DRD.DrugPoolSize,DRD.DrugSelected,DRD.AlcoholPoolSize,DRD.AlcoholSelected,DRD.DrugAlternateSelected,
                DRD.AlcoholAlternateSelected,DRD.DriverID,DRD.DriverName,dbo.MaskSocial(DRD.DriverSSN)DriverSSN,DRD.TestNameDrug,DRD.TestNameAlcohol,ISNULL(DRD.DrugSelection,0)DrugSelection,ISNULL(DRD.AlcoholSelection,0)AlcoholSelection,
                DRD.DrugPoolSizeContract,DRD.AlcoholPoolSizeContract,DRD.DrugSelectedContract,DRD.AlcoholSelectedContract,DRD.AlcoholAlternateSelectedContract,DRD.DrugAlternateSelectedContract,
                DR.EnteredBy,DR.EnteredDate,DRD.DLNumber,DRD.DLState,Cust.DOTNumber,ISNULL(DRD.SSNCrypt,'') AS SSNCrypt,ISNULL(DRD.DLNumberCrypt,'') AS DLNumberCrypt
            FROM DrugRandomizerTestReportDetail DRD
            LEFT JOIN ServiceContract SC ON DRD.ContractID=SC.ID LEFT JOIN Customer Cust ON SC.CustomerID=Cust.ID
            LEFT JOIN DrugRandomizerTest DR ON DRD.TestID=DR.ID
            LEFT JOIN (SELECT TOP 1 * FROM ClientStaff WHERE ISNULL(ENDARandom,0)=1 AND ISNULL(Email,'')<>'' AND ContractID=" & ContractId & " ORDER BY ID) " &
            " CS ON SC.ID=CS.ContractID 
            WHERE DRD.TestID=" & TestID & " AND SC.ID=" & ContractId & "
            ORDER BY Cust.Name,SC.ID,DRD.GroupOrder,DRD.DriverName,DRD.DriverSSN"

        Dim cmd As SqlCommand = New SqlCommand(sql, connection)
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        Dim ds As dsDrugRandomizerSelectionDetailsReport.DataTable1DataTable = New dsDrugRandomizerSelectionDetailsReport.DataTable1DataTable()
        da.Fill(ds)

        ' Applies the same decryption as the interactive report, so stored PDFs show the same
        ' masked SSN.
        If Database.EncryptionLive Then
            For Each row As DataRow In ds.Rows
                row.Item("DriverSSN") = passwordDecrypt(row.Item("SSNCrypt"), Database.EncryptionKey).MaskSocial
                row.Item("DLNumber") = passwordDecrypt(row.Item("DLNumberCrypt"), Database.EncryptionKey)

            Next

        End If

        ' The report is created only after the data has loaded, so a failed query leaves no report
        ' to dispose.
        rpt = New crptDrugRandomizerSelectionDetailsReport
        rpt.SetDataSource(ds)
        rpt.ReadRecords()
        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("txtLogoPath"), 4860)
        Dim txtHeader As TextObject

        txtHeader = rpt.ReportDefinition.ReportObjects("a1")
        txtHeader.Text = Setup.Header1

        txtHeader = rpt.ReportDefinition.ReportObjects("a2")
        txtHeader.Text = Setup.Header2

        txtHeader = rpt.ReportDefinition.ReportObjects("a3")
        txtHeader.Text = Setup.Header3

        txtHeader = rpt.ReportDefinition.ReportObjects("PrintDateTime")
        txtHeader.Text = "Printed By: " + User.current.username & " - " & Now()

        ' Finally disposes the report whether the export succeeds or throws. The buffer is sized
        ' from the stream length: a 52000-byte export gives indices 0 to 51999, and Item1 holds
        ' 52000 narrowed to Integer.
        Try
            Using s As System.IO.Stream = rpt.ExportToStream(ExportFormatType.PortableDocFormat)
                Dim pdf(s.Length - 1) As Byte
                s.Read(pdf, 0, s.Length)
                Return New Tuple(Of Integer, Byte())(s.Length, pdf)
            End Using
        Finally
            rpt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Opens the main connection for the whole export. The overload below closes it on success, and
    ''' the Using disposes it in every case.
    ''' </summary>
    Public Shared Sub DrugRandomizerSelectionDetailsReportExport(ByRef setup As SetupClass, ByVal TestID As Integer)
        Using connection = New SqlConnection(Database.ConnectionString)
            connection.Open()
            DrugRandomizerSelectionDetailsReportExport(setup, TestID, connection)
        End Using

    End Sub

    ''' <summary>
    ''' Stores one selection details PDF for each distinct contract of the test: a DocumentsNew row
    ''' on the main connection and a Documents row with the bytes on the document-manager
    ''' connection.
    ''' </summary>
    Public Shared Sub DrugRandomizerSelectionDetailsReportExport(ByRef Setup As SetupClass, ByVal TestID As Integer, connection As SqlConnection)
        Dim ContractList As New List(Of Integer)

        Dim sql As String = "SELECT DISTINCT DrugRandomizerTestReportDetail.ContractID FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=@TestId"
        Dim select_command As SqlCommand = New SqlCommand(sql, connection)
        select_command.Parameters.AddWithValue("TestId", TestID)
        ' The reader is closed before anything else runs on this connection. A connection cannot
        ' run another command while a reader is open unless multiple active result sets are
        ' enabled.
        Using reader As SqlDataReader = select_command.ExecuteReader
            While reader.Read()
                ContractList.Add(CInt(reader(0)))
            End While
        End Using


        Dim select_command_doc As New SqlCommand()
        Dim LastID As Long = 0

        ' The listing command is reused for the insert, and its TestId parameter stays in the
        ' collection alongside the new ones.
        select_command.Connection = connection

        ' The dates come from GETDATE() on the server and the document is marked as reviewed.
        ' scope_identity() hands the new row's ID to ExecuteScalar.
        Dim insert_sql As String = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        insert_sql = insert_sql + " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        select_command.CommandText = insert_sql
        ' Parameters are created once with placeholder values. Only @ContractId and @DocSize
        ' change per contract, so the name, category and user are the same on every row of one
        ' export.
        select_command.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = 0
        select_command.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 4
        select_command.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 0
        select_command.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0
        ' The name joins TestID with today's year, month and day without zero padding, so month 3
        ' and day 7 appear as 3 and 7.
        select_command.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = "RandomDrugSelectionDetailsNotification_" & TestID & "_" & Today.Year & "-" & Today.Month & "-" & Today.Day
        select_command.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        select_command.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = User.current.username
        select_command.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        select_command.Parameters.Add(New SqlParameter("@Deleted", SqlDbType.Bit)).Value = False
        select_command.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0


        ' The bytes go to a database whose connection string is looked up under "Drug And
        ' Alcohol". The Finally closes that connection whatever happens in the loop.
        Dim connection_doc As SqlConnection = New SqlConnection(Database.DocumentMannagerConnectionString("Drug And Alcohol"))
        Try
        connection_doc.Open()
        select_command_doc.Connection = connection_doc

        select_command_doc.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = DBNull.Value
        select_command_doc.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0
        select_command_doc.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0
        select_command_doc.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"

        Dim insert_sql_doc As String = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
        select_command_doc.CommandText = insert_sql_doc

        ' For each contract, Save renders on the main connection, the metadata insert yields
        ' LastID, and only then is the blob row written under that ID. The two inserts use
        ' different connections with no shared transaction. A failure after ExecuteScalar
        ' therefore leaves a DocumentsNew row without its Documents row.
        For Each ContractID In ContractList

            Dim result As Tuple(Of Integer, Byte()) = DrugRandomizerSelectionDetailsReportSave(Setup, TestID, ContractID, connection)
            select_command.Parameters("@ContractId").Value = ContractID
            select_command.Parameters("@DocSize").Value = result.Item1

            ' ExecuteScalar returns the scope_identity() value as a numeric object, which is
            ' converted to Long on assignment.
            LastID = select_command.ExecuteScalar()
            select_command_doc.Parameters("@DocBlob").Value = result.Item2
            select_command_doc.Parameters("@DocSize").Value = result.Item1
            select_command_doc.Parameters("@DocumentID").Value = LastID
            select_command_doc.ExecuteNonQuery()

        Next

        ' The main connection is closed here, so a caller that passed its own connection gets it
        ' back closed. This line is skipped if the loop throws.
        connection.Close()
        Finally
            connection_doc.Close()
        End Try
    End Sub

End Class
