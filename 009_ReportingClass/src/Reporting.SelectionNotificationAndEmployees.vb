' Produces the random drug selection notification report, stores it as one PDF document per
' contract, and renders employee activity and employee permission reports. The notification query
' serves three paths. A preview or print method covers every contract in a test, a save method
' renders one contract's rows to PDF bytes, and an export calls save for each contract. For each
' contract the export writes a DocumentsNew row and puts the bytes in a Documents table reached
' through a separate document connection. The save and export overloads that take a SqlConnection
' do the work; the others open a connection on Database.ConnectionString and pass it in. When
' Database.EncryptionLive is set, SSN and licence number are rebuilt from their encrypted columns
' before binding.
Imports Logic
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Reporting

    ''' <summary>
    ''' Selects the participants of one randomizer test (DataId) in the 'Random Selection - Selected
    ''' Participants' group, together with each contract's contact. It dispatches like the other
    ''' report methods: 0 without preview prints, 1 returns the DataTable, 2 the report and 3 a
    ''' ReportViewer, while 0 with Preview True throws ArgumentException.
    ''' </summary>
    Public Shared Function DrugRandomizerSelectionNotificationReport(ByRef Setup As SetupClass, ReturnObject As Integer, DataId As Integer, Preview As Boolean) As Object
        Dim Report As New crptDrugRandomizerSelectionNotificationReport
        Dim qry As String

        ' The CS subquery numbers ClientStaff rows per contract by ID and keeps row 1. Each
        ' contract therefore gets at most one contact: the lowest-ID staff member with ENDARandom
        ' set and a non-empty email, among contracts in this test. The LEFT JOIN keeps drivers
        ' whose contract has no such staff, leaving their contact columns null. DriverSSN is
        ' masked by dbo.MaskSocial in SQL, and SSNCrypt and DLNumberCrypt come back as '' rather
        ' than null.
        qry = "SELECT DRD.DriverLocation,
	            Cust.Name CustomerName,CS.Name AS PrimaryContact,CS.Address AS PrimaryContactAddress,CS.City AS PrimaryContactCity,CS.State AS PrimaryContactState,CS.Zip AS PrimaryContactZip,CS.Phone1 AS PrimaryContactPhone1,CS.Phone2 AS PrimaryContactPhone2," & vbCrLf &
            "				CS.Phone3 AS PrimaryContactFax,CS.Email AS PrimaryContactEmail," & vbCrLf &
            "	            DRD.TestID,DRD.PoolName,DRD.ContractID,DRD.GroupName,DRD.GroupOrder,DRD.DrugPoolSize,DRD.DrugSelected,DRD.AlcoholPoolSize,DRD.AlcoholSelected,DRD.DrugAlternateSelected," & vbCrLf &
            "	            DRD.AlcoholAlternateSelected,DRD.DriverID,DRD.DriverName,dbo.MaskSocial(DRD.DriverSSN)DriverSSN,DRD.TestNameDrug,DRD.TestNameAlcohol,ISNULL(DRD.DrugSelection,0)DrugSelection,ISNULL(DRD.AlcoholSelection,0)AlcoholSelection," & vbCrLf &
            "	            DRD.DrugPoolSizeContract,DRD.AlcoholPoolSizeContract,DRD.DrugSelectedContract,DRD.AlcoholSelectedContract,DRD.AlcoholAlternateSelectedContract,DRD.DrugAlternateSelectedContract," & vbCrLf &
            "	            DR.EnteredBy,DR.EnteredDate,DRD.DLNumber,DRD.DLState,Cust.DOTNumber,ISNULL(DRD.SSNCrypt,'') AS SSNCrypt,ISNULL(DRD.DLNumberCrypt,'') AS DLNumberCrypt
            FROM DrugRandomizerTestReportDetail DRD
            LEFT JOIN ServiceContract SC ON DRD.ContractID=SC.ID LEFT JOIN Customer Cust ON SC.CustomerID=Cust.ID
            LEFT JOIN DrugRandomizerTest DR ON DRD.TestID=DR.ID
			LEFT JOIN (SELECT * FROM (SELECT *,ROW_NUMBER() OVER (PARTITION BY ContractID ORDER BY ID) AS StaffRowNum FROM ClientStaff WHERE ISNULL(ENDARandom,0)=1 AND ISNULL(Email,'')<>'' AND ContractID IN (SELECT DISTINCT ContractID FROM DrugRandomizerTestReportDetail WHERE TestID=@DataId)) CSR WHERE StaffRowNum=1)  CS ON SC.ID=CS.ContractID 
            WHERE DRD.GroupName='Random Selection - Selected Participants' AND DRD.TestID=@DataId
            ORDER BY Cust.Name,SC.ID,DRD.GroupOrder,DRD.DriverName,DRD.DriverSSN"
        Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand(qry, cn)
            cmd.Parameters.AddWithValue("DataId", DataId)
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim ds As New dsDrugRandomizerSelectionNotificationReport.DataTable1DataTable
            da.Fill(ds)

            ' With encryption live, the SQL-masked DriverSSN is overwritten by masking the
            ' decrypted SSNCrypt, and DLNumber by the decrypted DLNumberCrypt, before
            ' SetDataSource. The ISNULL in the query gives CStr an empty string instead of DBNull,
            ' which would throw InvalidCastException.
            If Database.EncryptionLive Then
                For Each row As DataRow In ds.Rows
                    row("DriverSSN") = MaskSocial(passwordDecrypt(CStr(row("SSNCrypt")), Database.EncryptionKey))
                    row("DLNumber") = passwordDecrypt(CStr(row("DLNumberCrypt")), Database.EncryptionKey)
                Next
            End If

            Report.SetDataSource(ds)
            Report.ReadRecords()

            Dim txt As TextObject
            ' This layout uses the txtLogoPath formula and header objects a1 to a3; Picture1 and
            ' a1 to a3 must be a PictureObject and TextObjects in the design, or the CType calls
            ' throw.
            SetPictureToLogo(CType(Report.ReportDefinition.ReportObjects.Item("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), Report.DataDefinition.FormulaFields.Item("txtLogoPath"), 4860)
            txt = CType(Report.ReportDefinition.ReportObjects.Item("a1"), TextObject) : txt.Text = Setup.Header1
            txt = CType(Report.ReportDefinition.ReportObjects.Item("a2"), TextObject) : txt.Text = Setup.Header2
            txt = CType(Report.ReportDefinition.ReportObjects.Item("a3"), TextObject) : txt.Text = Setup.Header3

            If ReturnObject = 0 And Not Preview Then
                Report.PrintToPrinter(1, True, 0, 0)
                Report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds
            ElseIf ReturnObject = 2 Then
                Return Report
            ElseIf ReturnObject = 3 Then
                Dim DisplayReport As New ReportViewer
                DisplayReport.CrystalReportViewer1.ReportSource = Report
                Return DisplayReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function
    ''' <summary>
    ''' Opens its own connection on Database.ConnectionString, delegates to the connection overload,
    ''' and disposes the connection when the Using block ends.
    ''' </summary>
    Public Shared Function DrugRandomizerSelectionNotificationReportSave(ByRef Setup As SetupClass, TestID As Integer, ContractId As Integer) As Tuple(Of Integer, Byte())
        Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
            cn.Open()
            Return DrugRandomizerSelectionNotificationReportSave(Setup, TestID, ContractId, cn)
        End Using
    End Function
    Public Shared Function DrugRandomizerSelectionNotificationReportSave(ByRef Setup As SetupClass, TestID As Integer, ContractId As Integer, connection As SqlConnection) As Tuple(Of Integer, Byte())
        Dim qry As String

        qry = "SELECT DRD.DriverLocation,
	            Cust.Name CustomerName,CS.Name AS PrimaryContact,CS.Address AS PrimaryContactAddress,CS.City AS PrimaryContactCity,CS.State AS PrimaryContactState,CS.Zip AS PrimaryContactZip,CS.Phone1 AS PrimaryContactPhone1,CS.Phone2 AS PrimaryContactPhone2," & vbCrLf &
            "				CS.Phone3 AS PrimaryContactFax,CS.Email AS PrimaryContactEmail," & vbCrLf &
            "	            DRD.TestID,DRD.PoolName,DRD.ContractID,DRD.GroupName,DRD.GroupOrder,DRD.DrugPoolSize,DRD.DrugSelected,DRD.AlcoholPoolSize,DRD.AlcoholSelected,DRD.DrugAlternateSelected," & vbCrLf &
            "	            DRD.AlcoholAlternateSelected,DRD.DriverID,DRD.DriverName,dbo.MaskSocial(DRD.DriverSSN)DriverSSN,DRD.TestNameDrug,DRD.TestNameAlcohol,ISNULL(DRD.DrugSelection,0)DrugSelection,ISNULL(DRD.AlcoholSelection,0)AlcoholSelection," & vbCrLf &
            "	            DRD.DrugPoolSizeContract,DRD.AlcoholPoolSizeContract,DRD.DrugSelectedContract,DRD.AlcoholSelectedContract,DRD.AlcoholAlternateSelectedContract,DRD.DrugAlternateSelectedContract," & vbCrLf &
            "	            DR.EnteredBy,DR.EnteredDate,DRD.DLNumber,DRD.DLState,Cust.DOTNumber,ISNULL(DRD.SSNCrypt,'') AS SSNCrypt,ISNULL(DRD.DLNumberCrypt,'') AS DLNumberCrypt
            FROM DrugRandomizerTestReportDetail DRD
            LEFT JOIN ServiceContract SC ON DRD.ContractID=SC.ID LEFT JOIN Customer Cust ON SC.CustomerID=Cust.ID
            LEFT JOIN DrugRandomizerTest DR ON DRD.TestID=DR.ID
            LEFT JOIN (SELECT TOP 1 * FROM ClientStaff WHERE ISNULL(ENDARandom,0)=1 AND ISNULL(Email,'')<>'' AND ContractID=@ContractId ORDER BY ID)  CS ON SC.ID=CS.ContractID 
            WHERE DRD.GroupName='Random Selection - Selected Participants' AND DRD.TestID=@TestID AND SC.ID=@ContractId
            ORDER BY Cust.Name,SC.ID,DRD.GroupOrder,DRD.DriverName,DRD.DriverSSN"
        Dim cmd As New SqlClient.SqlCommand(qry, connection)
        cmd.Parameters.AddWithValue("ContractId", ContractId)
        cmd.Parameters.AddWithValue("TestID", TestID)
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        Dim ds As New dsDrugRandomizerSelectionNotificationReport.DataTable1DataTable
        da.Fill(ds)

        If Database.EncryptionLive Then
            For Each row As DataRow In ds.Rows
                row("DriverSSN") = MaskSocial(passwordDecrypt(CStr(row("SSNCrypt")), Database.EncryptionKey))
                row("DLNumber") = passwordDecrypt(CStr(row("DLNumberCrypt")), Database.EncryptionKey)
            Next
        End If

        Dim Report As New crptDrugRandomizerSelectionNotificationReport

        Report.SetDataSource(ds)
        Report.ReadRecords()

        Dim txt As TextObject
        SetPictureToLogo(CType(Report.ReportDefinition.ReportObjects.Item("Picture1"), CrystalDecisions.CrystalReports.Engine.PictureObject), Report.DataDefinition.FormulaFields.Item("txtLogoPath"), 4860)
        txt = CType(Report.ReportDefinition.ReportObjects.Item("a1"), TextObject) : txt.Text = Setup.Header1
        txt = CType(Report.ReportDefinition.ReportObjects.Item("a2"), TextObject) : txt.Text = Setup.Header2
        txt = CType(Report.ReportDefinition.ReportObjects.Item("a3"), TextObject) : txt.Text = Setup.Header3
        Dim stream As IO.Stream
        stream = Report.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        ' Dim x(n - 1) allocates n bytes, so a zero-length export yields an empty array rather
        ' than an error; Item1 of the result repeats that length.
        Dim filebytes(CInt(stream.Length) - 1) As Byte
        stream.Read(filebytes, 0, CInt(stream.Length))
        ' The report is disposed once its bytes have been copied out; only the length and the
        ' array leave the method.
        Report.Dispose()

        Return New Tuple(Of Integer, Byte())(CInt(stream.Length), filebytes)

    End Function
    ''' <summary>
    ''' Opens a connection on Database.ConnectionString and runs the export on it; the connection
    ''' overload closes it at the end, and the Using block disposes it.
    ''' </summary>
    Public Shared Sub DrugRandomizerSelectionNotificationReportExport(ByRef Setup As SetupClass, TestID As Integer)
        Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
            cn.Open()
            DrugRandomizerSelectionNotificationReportExport(Setup, TestID, cn)
        End Using
    End Sub
    ''' <summary>
    ''' For each ContractID in the test, renders the PDF and inserts a DocumentsNew row with
    ''' category 4 and the byte size. The new row's scope_identity is read back as documentID, and
    ''' the bytes are then inserted under that id into Documents on the 'Drug And Alcohol' document
    ''' connection. The two inserts use different connections with no shared transaction, so if the
    ''' second fails, the DocumentsNew row written before it stays.
    ''' </summary>
    Public Shared Sub DrugRandomizerSelectionNotificationReportExport(ByRef Setup As SetupClass, TestID As Integer, connection As SqlConnection)
        Dim contractIDs As New List(Of Integer)
        Dim Qry = "SELECT DISTINCT DrugRandomizerTestReportDetail.ContractID FROM DrugRandomizerTestReportDetail WHERE DrugRandomizerTestReportDetail.TestID=@TestId"
        Dim cmd As New SqlClient.SqlCommand(Qry, connection)
        cmd.Parameters.AddWithValue("TestId", TestID)
        ' Every contract id is read, and the reader is closed, before the loop reuses the same
        ' connection for the save queries and inserts.
        Using dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                contractIDs.Add(CInt(dr.Item(0)))
            End While
        End Using

        Dim docInsertCmd As New SqlCommand, documentID As Long = 0
        ' cmd is reused for the insert; the TestId parameter from the earlier query stays
        ' attached, but the insert text does not reference it.
        cmd.Connection = connection
        Dim InsertCommand As String = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        ' DocReviewed is written as 1, the entry, edit and review dates all take GETDATE(), and
        ' EnteredBy fills all three user columns; the trailing SELECT scope_identity() hands the
        ' new id to ExecuteScalar.
        InsertCommand += " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        cmd.CommandText = InsertCommand
        ' @ContractId and @DocSize start at 0 and are overwritten for each contract in the loop;
        ' every other value is shared by all documents saved in this call.
        cmd.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = 0
        cmd.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 4
        cmd.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 0
        cmd.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0
        ' The name joins TestID and today's year, month and day with dashes; the month and day are
        ' not zero-padded.
        cmd.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = "RandomDrugSelectionNotification_" & TestID & "_" & Today.Year & "-" & Today.Month & "-" & Today.Day
        cmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        cmd.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = Logic.User.current.username
        cmd.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        cmd.Parameters.Add(New SqlParameter("@Deleted", SqlDbType.Bit)).Value = False
        cmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0


        ' The blob connection is opened before the loop and closed in Finally, even when a save or
        ' insert throws.
        Dim docInsertConnection As New SqlConnection(CStr(Database.DocumentMannagerConnectionString("Drug And Alcohol")))
        docInsertConnection.Open()
        Try
        docInsertCmd.Connection = docInsertConnection
        docInsertCmd.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = DBNull.Value
        docInsertCmd.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 0
        docInsertCmd.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = 0
        docInsertCmd.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        Dim docInsertCmdQuery As String = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"
        docInsertCmd.CommandText = docInsertCmdQuery

        For Each contractID In contractIDs
            Dim file = DrugRandomizerSelectionNotificationReportSave(Setup, TestID, contractID, connection)
            cmd.Parameters("@ContractId").Value = contractID
            cmd.Parameters("@DocSize").Value = file.Item1
            ' CLng converts the decimal that scope_identity returns; this id links the Documents
            ' blob row to its DocumentsNew row.
            documentID = CLng(cmd.ExecuteScalar)

            docInsertCmd.Parameters("@DocBlob").Value = file.Item2
            docInsertCmd.Parameters("@DocSize").Value = file.Item1
            docInsertCmd.Parameters("@DocumentID").Value = documentID
            docInsertCmd.ExecuteNonQuery()
        Next
        ' The passed connection is closed only when every contract succeeds, so a caller that
        ' supplies its own connection gets it back closed.
        connection.Close()
        Finally
            docInsertConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the activity log report for a date window with optional contract, employee or
    ''' portal-account filters. Both dates go through RoundToDay, and the upper bound handed to the
    ''' adapter is one millisecond past the rounded EndDate. A contract id goes to Fill as is,
    ''' whereas an employee or portal-account id is first turned into a username that Fill receives
    ''' in its place.
    ''' </summary>
    Public Shared Function EmployeeActivityReport(Setup As SetupClass, ReturnObject As Int32, ContractId As Integer, EmployeeId As Integer, PortalAccountID As Integer, StartDate As Date, EndDate As Date, ActivityLogin As Boolean, ActivityEdit As Boolean, ActivityDelete As Boolean, ActivityGmail As Boolean, ActivityIntegration As Boolean, Preview As Boolean) As Object
        StartDate = StartDate.RoundToDay(False)
        EndDate = EndDate.RoundToDay(True)

        Dim ContractDescription = If(ContractId > 0, "", "*** All Contracts ***")
        Dim DateDescription = StartDate.Format("M/d/yyyy") & " - " & EndDate.Format("M/d/yyyy")
        Dim EmployeeName = If(EmployeeId > 0, "", "*** All Employees ***")
        Dim PortaUsername = If(PortalAccountID > 0, "", "*** All Users ***")
        ' UsernameList stays empty unless an employee or portal-account username is found below,
        ' and that empty value is what Fill then receives.
        Dim UsernameList = ""

        ' The lookup runs only when some id is above 0. Its three single-value selects are joined
        ' FULL OUTER on 1=1, so a row comes back whenever any of them matches, with null in the
        ' columns that did not; if none match, Read is False and the defaults stay.
        If ContractId > 0 Or EmployeeId > 0 Or PortalAccountID > 0 Then
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim Qry = "SELECT * FROM
                    (SELECT [Name] FROM ServiceContract sc LEFT JOIN Customer c ON c.ID=sc.CustomerID WHERE sc.id=@ContractID) a
                    FULL OUTER JOIN (Select Username FROM Employee WHERE ID=@UserId) b ON 1=1
                    FULL OUTER JOIN (Select Username AS PortalUserName FROM Web_ClientAccount WHERE ID=@PortalAccountID) c ON 1=1"
                Dim cmd As New SqlCommand(Qry, cn)
                cmd.Parameters.AddWithValue("ContractID", ContractId)
                cmd.Parameters.AddWithValue("UserId", EmployeeId)
                cmd.Parameters.AddWithValue("PortalAccountID", PortalAccountID)
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    If ContractId > 0 Then ContractDescription = Logic.Conversion.ToString(dr(0))
                    If EmployeeId > 0 Then UsernameList = Logic.Conversion.ToString(dr(1))
                    ' When both EmployeeId and PortalAccountID are set, this line runs last, so
                    ' UsernameList ends as "[Web: name]" and the employee username is replaced.
                    If PortalAccountID > 0 Then UsernameList = "[Web: " & Logic.Conversion.ToString(dr(2)) & "]"
                End If
            End Using
        End If

        Dim Report As New crptEmployeeActivityReport
        Dim ds As New dsEmployeeActivityReport
        ds.EnforceConstraints = False
        Dim da As New dsEmployeeActivityReportTableAdapters.ActivityLogReportNewTableAdapter
        da.Connection.ConnectionString = Setup.CS
        da.SelectCommandTimeout = 300
        ' The upper bound is EndDate plus one millisecond, and UsernameList carries the username
        ' resolved above, or an empty string when none was looked up.
        da.Fill(ds.ActivityLogReportNewDataTable, StartDate, EndDate.AddMilliseconds(1), ContractId, UsernameList, ActivityLogin, ActivityEdit, ActivityGmail, ActivityDelete, ActivityIntegration)

        Report.SetDataSource(ds)

        If ReturnObject = 0 And Not Preview Then
            Report.PrintToPrinter(1, True, 0, 0)
            Report.Dispose()
            Return Nothing
        ElseIf ReturnObject = 1 Then
            Return ds
        ElseIf ReturnObject = 2 Then
            Return Report
        ElseIf ReturnObject = 3 Then
            Dim DisplayReport As New ReportViewer
            DisplayReport.CrystalReportViewer1.ReportSource = Report
            Return DisplayReport
        Else
            Throw New ArgumentException("Invalid ReturnObject Number")
        End If
    End Function
    ''' <summary>
    ''' Lists employees with Inactive = 0, with three subreports. Permissions gets every
    ''' UserPermission row with its permission name, Manager gets active contracts by
    ''' ContractManagerID, and Specialist gets active contracts by
    ''' ServiceContractSpecialist.EmployeeID. Each subreport is bound to its own full table, filled
    ''' over one shared connection, and code 1 returns only the employee table.
    ''' </summary>
    Public Shared Function EmployeePermissionDetailReport(ByRef Setup As SetupClass, ReturnObject As Integer, Preview As Boolean) As Object
        Dim Report As New crptEmployeePermissionDetailReport
        Dim rptS As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim qry, qrySpecial, qryContract, qryContractSp As String

        qry = "SELECT Employee.ID AS EmployeeID,Employee.FirstName,Employee.LastName,Employee.ContractManager,Employee.ContractSpecialist,Employee.Username,EmployeeType.Name AS EmployeeTypeName,"
        qry &= " Employee.Address1 , Employee.Address2, Employee.City, Employee.State, Employee.Zip, Employee.Phone1, Employee.EMail, Employee.JobTitle"
        qry &= " FROM Employee LEFT JOIN EmployeeType ON Employee.UserTypeID=EmployeeType.ID"
        qry &= " Where Employee.Inactive = 0"
        qry &= " ORDER BY Employee.LastName,Employee.FirstName"
        qrySpecial = "SELECT UserPermission.UserID,Permission.Name"
        qrySpecial &= " FROM UserPermission LEFT JOIN Permission ON UserPermission.PermissionID=Permission.ID"
        qrySpecial &= " ORDER BY UserPermission.UserID,Permission.Name"

        'Contract Manager Info
        qryContract = "SELECT ServiceContract.ContractManagerID,Customer.Name AS CustomerName,ServiceContract.ID AS ContractID"
        qryContract &= " FROM ServiceContract LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID"
        qryContract &= " WHERE ServiceContract.Status='Active'"
        qryContract &= " ORDER BY ServiceContract.ContractManagerID,Customer.Name,ServiceContract.ID"

        qryContractSp = "SELECT ServiceContractSpecialist.EmployeeID,Customer.Name AS CustomerName,ServiceContract.ID AS ContractID"
        qryContractSp &= " FROM ServiceContractSpecialist LEFT JOIN ServiceContract ON ServiceContractSpecialist.ServiceContractID=ServiceContract.ID"
        qryContractSp &= " LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID"
        qryContractSp &= " WHERE ServiceContract.Status='Active'"
        qryContractSp &= " ORDER BY ServiceContractSpecialist.EmployeeID,Customer.Name,ServiceContract.ID"


        Using cn As New SqlClient.SqlConnection(Database.ConnectionString)
            cn.Open()

            'Add subreport
            Dim cmd1 As New SqlClient.SqlCommand(qrySpecial, cn)
            Dim da1 As New SqlClient.SqlDataAdapter(cmd1)
            Dim ds1 As New dsEmployeePermissionDetailReport.PermissionsDataTableDataTable
            da1.Fill(ds1)
            ' OpenSubreport finds the subreport by its design name, so "Permissions", "Manager"
            ' and "Specialist" must match the names in crptEmployeePermissionDetailReport.
            rptS = Report.OpenSubreport("Permissions")
            rptS.SetDataSource(ds1)

            'Add subreport
            Dim cmd2 As New SqlClient.SqlCommand(qryContract, cn)
            Dim da2 As New SqlClient.SqlDataAdapter(cmd2)
            Dim ds2 As New dsEmployeePermissionDetailReport.ManagerContractsDataTableDataTable
            da2.Fill(ds2)
            rptS = Report.OpenSubreport("Manager")
            rptS.SetDataSource(ds2)

            'Add subreport
            Dim cmd3 As New SqlClient.SqlCommand(qryContractSp, cn)
            Dim da3 As New SqlClient.SqlDataAdapter(cmd3)
            Dim ds3 As New dsEmployeePermissionDetailReport.SpecialistContractsDataTableDataTable
            ' Clearing the typed table's constraints before Fill lets rows that break its keys or
            ' non-null columns load instead of raising ConstraintException.
            ds3.Constraints.Clear()
            da3.Fill(ds3)
            rptS = Report.OpenSubreport("Specialist")
            rptS.SetDataSource(ds3)

            'Run the main query
            Dim cmd As New SqlClient.SqlCommand(qry, cn)
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim ds As New dsEmployeePermissionDetailReport.EmployeesDataTableDataTable
            da.Fill(ds)
            Report.SetDataSource(ds)

            'Display or Print the report...
            If ReturnObject = 0 And Not Preview Then
                Report.PrintToPrinter(1, True, 0, 0)
                Report.Dispose()
                Return Nothing
            ElseIf ReturnObject = 1 Then
                Return ds
            ElseIf ReturnObject = 2 Then
                Return Report
            ElseIf ReturnObject = 3 Then
                Dim DisplayReport As New ReportViewer
                DisplayReport.CrystalReportViewer1.ReportSource = Report
                Return DisplayReport
            Else
                Throw New ArgumentException("Invalid ReturnObject Number")
            End If
        End Using
    End Function
End Class
