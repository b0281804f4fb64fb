' Two background services find MVR reports in SuperVision_MVRReport that still have
' NeedsDriverDoc=1, render each one to a PDF through ReportingClass, and file it as a document.
' Each document gets a metadata row in DocumentsNew on the main database and a byte row in
' Documents on the CSDriverDoc database, joined by the new DocumentID. AttachMvrToDriver handles
' reports that already carry a driverId, and it also moves the driver's MVR expiry forward and
' writes edit-log rows. AttachMvrToDriverPreEmp handles reports with no driverId that reach a
' pre-employment MVR record through their request, and it files them under that record's id. In
' both classes GetSyncDelay and GetNewMvrReports use the same filter, and FlagReportAsSaved runs
' last for each report, which clears the flag and drops the report from that filter.
Imports CrystalDecisions
Imports ReportingClass
Imports SuperVision
Imports EASendMail

''' <summary>
''' Service for MVR reports already linked to a driver: each pending report becomes a driver
''' document, the driver's MVR expiry is updated, and the report is marked done.
''' </summary>
Public Class AttachMvrToDriver
    Inherits ServiceBase

    Public Overrides Sub Initialize()

    End Sub

    ''' <summary>
    ''' Counts with the same WHERE clause that GetNewMvrReports uses, so a nonzero delay is returned
    ''' only when there is nothing to do. ExecuteScalar returns Object, and the comparison with 0 is
    ''' late-bound. With no pending rows it returns 24*3600, which is 86400.
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("SELECT COUNT(*) FROM SuperVision_MVRReport 
                WHERE NeedsDriverDoc=1 AND NOT driverId IS NULL", conn)
            Dim newReports = command.ExecuteScalar
            If newReports > 0 Then
                Return 0
            Else
                Return 24 * 3600
            End If
        End Using

    End Function

    ''' <summary>
    ''' Per report the order is render and store the document, update the driver, then clear the
    ''' flag. An exception before FlagReportAsSaved leaves NeedsDriverDoc=1, so that report is
    ''' selected again on a later run.
    ''' </summary>
    Public Overrides Function Run() As String
        Dim reports = GetNewMvrReports()
        For Each report In reports
            AttachReportNewDocMgr(report)
            UpdateMVRExpire(report)
            FlagReportAsSaved(report)
        Next
        Return String.Format("Attach MVRs to Driver. {0} MVRs attached.", reports.Count)
    End Function

    ''' <summary>
    ''' Loads every pending report into a list and disposes the reader's connection before any
    ''' processing starts, so each later step can open its own connection. ISNULL supplies the
    ''' defaults: contractID 0, LastName empty, and ReportSource '[MVR]'. Columns are read by
    ''' ordinal, so the SELECT order must match the property assignments below.
    ''' </summary>
    Private Function GetNewMvrReports() As List(Of MvrReportData)
        Dim reportList As New List(Of MvrReportData)

        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("SELECT id,driverId,receivedDate,ISNULL(contractID,0) AS ContractID,ISNULL(SuperVision_MVRReport.LastName,'') AS LastName,ISNULL(SuperVision_MVRReport.ReportSource,'[MVR]') AS ReportSource FROM SuperVision_MVRReport 
                WHERE NeedsDriverDoc=1 AND NOT driverId IS NULL", conn)
            Dim reader = command.ExecuteReader

            While reader.Read
                reportList.Add(New MvrReportData With {
                               .reportId = reader(0),
                               .driverId = reader(1),
                               .receivedDate = reader(2),
                               .contractID = reader(3),
                               .driverLastName = reader(4),
                               .ReportSource = reader(5)})
            End While
        End Using
        Return reportList
    End Function

    ''' <summary>
    ''' Renders the PDF before touching either database. It then inserts the metadata row and reads
    ''' back its identity, and inserts the bytes under that identity on the second connection. No
    ''' transaction spans the two databases.
    ''' </summary>
    Private Sub AttachReportNewDocMgr(ByVal report As MvrReportData)
        Dim reportBytes = GenerateReport(report)
        Dim commandString As String
        Dim commandStringBlob As String
        Dim command As New SqlClient.SqlCommand
        Dim commandBlob As New SqlClient.SqlCommand
        Dim DocumentID As Int64 = 0
        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
        conn.Open()
        command.Connection = conn

        ' The document is stored as already reviewed: DocReviewed=1, and the reviewer, entrant and
        ' editor are all the report source.
        commandString = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        commandString &= " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        command.CommandText = commandString
        command.Parameters.Add(New SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = report.contractID
        ' CategoryID 3 and SubCategoryId 32 place driver MVRs, while the pre-employment service
        ' uses subcategory 31.
        command.Parameters.Add(New SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
        command.Parameters.Add(New SqlClient.SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 32
        command.Parameters.Add(New SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = report.driverId
        ' Expiry is one year after receipt, and the name is built from unpadded parts: last name
        ' Doe expiring in month 3, day 7, year Y gives Doe.MVR.Exp.3.7.Y.pdf. An empty last name
        ' yields a name that starts with ".MVR".
        Dim Expire = DateAdd(DateInterval.Year, 1, report.receivedDate)
        command.Parameters.Add(New SqlClient.SqlParameter("@DocName", SqlDbType.VarChar)).Value = String.Format("{0}.MVR.Exp.{1}.{2}.{3}.pdf", report.driverLastName, Expire.Month, Expire.Day, Expire.Year)
        command.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        command.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = report.ReportSource
        command.Parameters.Add(New SqlClient.SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        command.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = reportBytes.Length

        ' scope_identity() returns a numeric value, and CType turns it into the Int64 used as the
        ' key in the Documents table.
        DocumentID = CType(command.ExecuteScalar(), Int64)

        ' The blob database is opened while the main connection is still open, which is why the
        ' two Using blocks are nested.
        Using connBlob As New SqlClient.SqlConnection(My.Settings.CSDriverDoc)

        connBlob.Open()
        commandBlob.Connection = connBlob

        ' DocSize and FileType are written to both tables, so the two rows carry the same length
        ' and type.
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = reportBytes
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = reportBytes.Length
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = DocumentID
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"

        commandStringBlob = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"

        commandBlob.CommandText = commandStringBlob

        commandBlob.ExecuteNonQuery()

        conn.Close()
        connBlob.Close()
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Writes both EditLog rows before the UPDATE, because each INSERT...SELECT reads the current
    ''' mvrExpire and DocAnnualMVR from Driver as OldValue. Running the UPDATE first would log the
    ''' new values as old. If no Driver row matches, all three statements affect zero rows and raise
    ''' no error.
    ''' </summary>
    Private Sub UpdateMVRExpire(ByVal report As MvrReportData)
        ' AddYears keeps the month and day, but a leap-day receipt moves to the 28th of February.
        Dim annualMvrDueDate = report.receivedDate.AddYears(1)

        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()

            ' One command is reused for all three statements, so the three parameters added once
            ' serve every CommandText assigned below.
            Dim command As New SqlClient.SqlCommand("", conn)

            command.CommandText = "INSERT INTO EditLog (EditDate,EditBy,Item,ItemId,FieldName,OldValue,NewValue)
                SELECT GETDATE(),@editedBy,'Driver',@driverId,'MVR Expire',mvrExpire,@mvrExpire
                FROM Driver WHERE id=@driverId"
            command.Parameters.AddWithValue("driverId", report.driverId)
            command.Parameters.AddWithValue("mvrExpire", annualMvrDueDate)
            command.Parameters.AddWithValue("editedBy", report.ReportSource)
            command.ExecuteNonQuery()

            command.CommandText = "INSERT INTO EditLog (EditDate,EditBy,Item,ItemId,FieldName,OldValue,NewValue)
                SELECT GETDATE(),@editedBy,'Driver',@driverId,'Annual MVR Doc',DocAnnualMVR,1
                FROM Driver WHERE id=@driverId"
            command.ExecuteNonQuery()

            command.CommandText = "UPDATE Driver SET mvrExpire=@mvrExpire, DocAnnualMVR=1,
                    EditedDate=GETDATE(),EditedBy=@editedBy
                WHERE id=@driverId"
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Setting NeedsDriverDoc=0 removes the report from both the GetSyncDelay count and the
    ''' GetNewMvrReports query.
    ''' </summary>
    Private Sub FlagReportAsSaved(ByVal report As MvrReportData)
        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("UPDATE SuperVision_MVRReport SET NeedsDriverDoc=0 WHERE id=@reportId", conn)
            command.Parameters.AddWithValue("reportId", report.reportId)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Builds the report header from the first Company row. The header's third line is city, state
    ''' and zip, with trailing dashes and spaces trimmed from the zip, so "12345-" becomes "12345".
    ''' The result of Read is not checked, so an empty Company table makes the column access throw.
    ''' </summary>
    Private Function GenerateReport(ByVal report As MvrReportData) As Byte()
        Dim setup As ReportingClass.SetupClass

        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", conn)
            Dim reader = command.ExecuteReader

            reader.Read()
            setup = New ReportingClass.SetupClass(My.Settings.ConnectionString,
                                   reader("name"),
                                   reader("address1"),
                                   CType(reader("city"), String) & ", " & reader("state") & " " & CType(reader("zip"), String).TrimEnd("-", " "),
                                   reader("phone"))
        End Using

        ' The report is rendered by report id alone; the returned object is converted to a byte
        ' array and then disposed, and only the array is kept.
        Dim rpttemp = ReportingClass.Reporting.MvrReportPrint(setup, StdReturnStructure.ReturnObjectTypeENUM.CrystalReportObject, report.reportId, True)
        Dim bytes = ReportingClass.Reporting.StreamToByteArray(rpttemp)
        rpttemp.Dispose()
        Return bytes
    End Function

    ''' <summary>
    ''' Value type holding one row of the pending-report query; the properties are set in the
    ''' reader's column order.
    ''' </summary>
    Public Structure MvrReportData
        Property reportId As Integer
        Property driverId As Integer
        Property driverLastName As String
        Property receivedDate As Date
        Property contractID As Int64
        Property ReportSource As String
    End Structure
End Class

''' <summary>
''' Service for MVR reports with no driverId whose request links to a DriverPreEmploymentMVR row;
''' each report is filed under that pre-employment id.
''' </summary>
Public Class AttachMvrToDriverPreEmp
    Inherits ServiceBase

    Public Overrides Sub Initialize()

    End Sub

    ''' <summary>
    ''' The LEFT JOIN combined with NOT DriverPreEmploymentMVR.id IS NULL keeps only matched rows,
    ''' so it acts as an inner join. The count is of joined rows, so one report linked to two
    ''' pre-employment rows counts twice.
    ''' </summary>
    Public Overrides Function GetSyncDelay() As Integer
        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("Select  COUNT(*)
FROM SuperVision_MVRReport JOIN SuperVision_MVRRequest On SuperVision_MVRReport.ID=SuperVision_MVRRequest.reportId LEFT JOIN DriverPreEmploymentMVR On SuperVision_MVRRequest.ID=DriverPreEmploymentMVR.MVRRequestID
WHERE NeedsDriverDoc = 1 And SuperVision_MVRReport.driverId Is NULL And Not DriverPreEmploymentMVR.id Is NULL", conn)
            Dim newReports = command.ExecuteScalar
            If newReports > 0 Then
                Return 0
            Else
                Return 24 * 3600
            End If
        End Using

    End Function

    ''' <summary>
    ''' There is no driver record to update here, so each report goes straight from attaching to
    ''' flagging.
    ''' </summary>
    Public Overrides Function Run() As String
        Dim reports = GetNewMvrReports()
        For Each report In reports
            AttachReportNewDocMgr(report)
            FlagReportAsSaved(report)
        Next
        Return String.Format("Attach MVRs to Driver PreEmp. {0} MVRs attached.", reports.Count)
    End Function

    ''' <summary>
    ''' Produces one entry per joined row, with column 1 being the pre-employment id rather than a
    ''' driver id. A report linked to several pre-employment rows appears once for each of them.
    ''' </summary>
    Private Function GetNewMvrReports() As List(Of MvrReportData)
        Dim reportList As New List(Of MvrReportData)

        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("Select SuperVision_MVRReport.id,DriverPreEmploymentMVR.ID As PreEmpID,receivedDate,ISNULL(SuperVision_MVRReport.contractID,0) As ContractID,ISNULL(SuperVision_MVRReport.LastName,'') AS LastName,ISNULL(SuperVision_MVRReport.ReportSource,'[MVR]') AS ReportSource FROM SuperVision_MVRReport JOIN SuperVision_MVRRequest On SuperVision_MVRReport.ID=SuperVision_MVRRequest.reportId LEFT JOIN DriverPreEmploymentMVR On SuperVision_MVRRequest.ID=DriverPreEmploymentMVR.MVRRequestID
WHERE NeedsDriverDoc = 1 And SuperVision_MVRReport.driverId Is NULL And Not DriverPreEmploymentMVR.id Is NULL", conn)
            Dim reader = command.ExecuteReader

            While reader.Read
                reportList.Add(New MvrReportData With {
                               .reportId = reader(0),
                               .preEmpID = reader(1),
                               .receivedDate = reader(2),
                               .contractID = reader(3),
                               .driverLastName = reader(4),
                               .ReportSource = reader(5)})
            End While
        End Using
        Return reportList
    End Function

    ''' <summary>
    ''' Differs from the driver version in three ways: it uses SubCategoryId 31, it sets ItemID to
    ''' the pre-employment id, and it computes the expiry in the document name from the current time
    ''' instead of receivedDate.
    ''' </summary>
    Private Sub AttachReportNewDocMgr(ByVal report As MvrReportData)
        Dim reportBytes = GenerateReport(report)
        Dim commandString As String
        Dim commandStringBlob As String
        Dim command As New SqlClient.SqlCommand
        Dim commandBlob As New SqlClient.SqlCommand
        Dim DocumentID As Int64 = 0
        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
        conn.Open()
        command.Connection = conn

        commandString = "Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) "
        commandString &= " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();"
        command.CommandText = commandString
        command.Parameters.Add(New SqlClient.SqlParameter("@ContractId", SqlDbType.BigInt)).Value = report.contractID
        command.Parameters.Add(New SqlClient.SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
        command.Parameters.Add(New SqlClient.SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 31
        command.Parameters.Add(New SqlClient.SqlParameter("@ItemID", SqlDbType.BigInt)).Value = report.preEmpID
        ' Expiry is one year from the moment of processing, so a report processed later than it
        ' was received gets a later date in its name.
        Dim Expire = DateAdd(DateInterval.Year, 1, Now)
        command.Parameters.Add(New SqlClient.SqlParameter("@DocName", SqlDbType.VarChar)).Value = String.Format("{0}.MVR.Exp.{1}.{2}.{3}.pdf", report.driverLastName, Expire.Month, Expire.Day, Expire.Year)
        command.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
        command.Parameters.Add(New SqlClient.SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = report.ReportSource
        command.Parameters.Add(New SqlClient.SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
        command.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = reportBytes.Length

        DocumentID = CType(command.ExecuteScalar(), Int64)

        Using connBlob As New SqlClient.SqlConnection(My.Settings.CSDriverDoc)

        connBlob.Open()
        commandBlob.Connection = connBlob

        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = reportBytes
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@DocSize", SqlDbType.BigInt)).Value = reportBytes.Length
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = DocumentID
        commandBlob.Parameters.Add(New SqlClient.SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"

        commandStringBlob = "INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)"

        commandBlob.CommandText = commandStringBlob

        commandBlob.ExecuteNonQuery()

        conn.Close()
        connBlob.Close()
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Besides clearing the flag, it writes preEmpID onto the report row. Once the flag is 0, the
    ''' report no longer meets the NeedsDriverDoc=1 condition of the selection query.
    ''' </summary>
    Private Sub FlagReportAsSaved(ByVal report As MvrReportData)
        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("UPDATE SuperVision_MVRReport SET NeedsDriverDoc=0,preEmpID=@preEmpID WHERE id=@reportId", conn)
            command.Parameters.AddWithValue("reportId", report.reportId)
            command.Parameters.AddWithValue("preEmpID", report.preEmpID)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Same header construction and rendering as the driver service. An empty Company table fails
    ''' the same way, and only the report id picks the content.
    ''' </summary>
    Private Function GenerateReport(ByVal report As MvrReportData) As Byte()
        Dim setup As ReportingClass.SetupClass

        Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
            conn.Open()
            Dim command As New SqlClient.SqlCommand("SELECT name,address1,city,state,zip,phone FROM Company", conn)
            Dim reader = command.ExecuteReader

            reader.Read()
            setup = New ReportingClass.SetupClass(My.Settings.ConnectionString,
                                   reader("name"),
                                   reader("address1"),
                                   CType(reader("city"), String) & ", " & reader("state") & " " & CType(reader("zip"), String).TrimEnd("-", " "),
                                   reader("phone"))
        End Using

        Dim rpttemp = ReportingClass.Reporting.MvrReportPrint(setup, StdReturnStructure.ReturnObjectTypeENUM.CrystalReportObject, report.reportId, True)
        Dim bytes = ReportingClass.Reporting.StreamToByteArray(rpttemp)
        rpttemp.Dispose()
        Return bytes
    End Function

    ''' <summary>
    ''' Same shape as the driver structure except that preEmpID replaces driverId, and it is filled
    ''' by ordinal from the pre-employment query.
    ''' </summary>
    Public Structure MvrReportData
        Property reportId As Integer
        Property preEmpID As Integer
        Property driverLastName As String
        Property receivedDate As Date
        Property contractID As Int64
        Property ReportSource As String
    End Structure
End Class
