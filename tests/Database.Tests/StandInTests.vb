' Runs the SQL the application's data code depends on through System.Data.SqlClient and checks
' what comes back: new identities, blobs kept in a second database, update-or-insert batches, join
' updates, adapter fills into DataTables, stored procedures, base64 text built by the server,
' aggregation and sorting, date arithmetic and numbered rows. Each test opens its own connections,
' and Scalar opens a fresh connection for every call. Rows written outside an explicit transaction
' are therefore committed and stay for later runs. Tests that add rows key them by random ids or
' by identities they just created, and their assertions look only at those rows.
Imports System.Data
Imports System.Data.SqlClient
Imports Xunit

' Runs the suite's own statements through System.Data.SqlClient against the SQL Server stand-in on 127.0.0.1:1433
' (started with the schema and seed by .ci/services.d/10-database.sh).
Public Class StandInTests
    ''' <summary>
    ''' Main application database; Scalar and most tests connect here.
    ''' </summary>
    Const Main As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet"
    ''' <summary>
    ''' Separate database that holds the driver document blobs. Only the blob round trip opens it
    ''' directly; the last check there reaches it from the main connection by three-part name
    ''' instead.
    ''' </summary>
    Const DriverDocs As String = "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIODocumentsDriver;User ID=sa;Password=fleet"

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using conn As New SqlConnection(Main)
            conn.Open()
            Using cmd As New SqlCommand(sql, conn)
                ' Stepping by 2 walks the name slots; each name's value sits at the next index.
                For i = 0 To values.Length - 1 Step 2
                    cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' AttachMvrToDriver: metadata row with SCOPE_IDENTITY, then the blob in the driver document store, read back with GetBytes.
    <Fact>
    Public Sub DocumentMetadataAndBlobRoundTrip()
        Dim DocumentID As Int64
        Using conn As New SqlConnection(Main)
            conn.Open()
            ' Insert and SELECT scope_identity() share one batch, so the id of the row just
            ' written comes back in the same round trip. @EnteredBy is declared once and used
            ' three times, for EnteredBy, EditedBy and DocReviewedBy.
            Dim command As New SqlCommand("Insert Into DocumentsNew (ContractId,ItemID,CategoryID,SubCategoryId,FileType,DocName,DocSize,EnteredDate,EnteredBy,EditedDate,EditedBy,UploadNotes,DocReviewed,DocReviewedDate,DocReviewedBy) " &
                " VALUES(@ContractId,@ItemID,@CategoryID,@SubCategoryId,@FileType,@DocName,@DocSize,GETDATE(),@EnteredBy,GETDATE(),@EnteredBy,@UploadNotes,1,GETDATE(),@EnteredBy);SELECT scope_identity();", conn)
            command.Parameters.Add(New SqlParameter("@ContractId", SqlDbType.BigInt)).Value = 1
            command.Parameters.Add(New SqlParameter("@CategoryID", SqlDbType.BigInt)).Value = 3
            command.Parameters.Add(New SqlParameter("@SubCategoryId", SqlDbType.BigInt)).Value = 32
            command.Parameters.Add(New SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 1
            command.Parameters.Add(New SqlParameter("@DocName", SqlDbType.VarChar)).Value = "Doe.MVR.Exp.1.2.2030.pdf"
            command.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
            command.Parameters.Add(New SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = "[MVR]"
            command.Parameters.Add(New SqlParameter("@UploadNotes", SqlDbType.VarChar)).Value = ""
            command.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = 20000
            ' SCOPE_IDENTITY returns a numeric value, so CType converts it to Int64 rather than
            ' unboxing.
            DocumentID = CType(command.ExecuteScalar(), Int64)
        End Using
        Assert.True(DocumentID > 0)

        ' Upper bound 19999 gives 20000 bytes, matching the DocSize of 20000 already written in
        ' the metadata row and checked again at the end of the test.
        Dim reportBytes(19999) As Byte
        ' Varying byte values mean a short, shifted or zero-filled read cannot compare equal to
        ' the original.
        For i = 0 To reportBytes.Length - 1 : reportBytes(i) = CByte(i Mod 251) : Next
        Using connBlob As New SqlConnection(DriverDocs)
            connBlob.Open()
            ' The only link between the two databases is DocumentID, so the metadata insert must
            ' run first to produce it.
            Dim commandBlob As New SqlCommand("INSERT INTO Documents (DocumentID,DocBlob,DocSize,FileType) VALUES (@DocumentID,@DocBlob,@DocSize,@FileType)", connBlob)
            commandBlob.Parameters.Add(New SqlParameter("@DocBlob", SqlDbType.VarBinary)).Value = reportBytes
            commandBlob.Parameters.Add(New SqlParameter("@DocSize", SqlDbType.BigInt)).Value = reportBytes.Length
            commandBlob.Parameters.Add(New SqlParameter("@DocumentID", SqlDbType.BigInt)).Value = DocumentID
            commandBlob.Parameters.Add(New SqlParameter("@FileType", SqlDbType.VarChar)).Value = "pdf"
            Assert.Equal(1, commandBlob.ExecuteNonQuery())

            Using cmd As New SqlCommand("SELECT DocBlob, DocSize FROM Documents WHERE DocumentID=@id", connBlob)
                cmd.Parameters.AddWithValue("id", DocumentID)
                Using dr = cmd.ExecuteReader()
                    Assert.True(dr.Read())
                    ' The stored size drives the buffer length. For 20000, back gets bounds 0 to
                    ' 19999.
                    Dim size = CLng(dr("DocSize"))
                    Dim back(CInt(size) - 1) As Byte
                    ' GetBytes returns the number of bytes it copied, so this equals size only
                    ' when the whole blob was read in one call.
                    Assert.Equal(size, dr.GetBytes(0, 0, back, 0, CInt(size)))
                    Assert.Equal(reportBytes, back)
                End Using
            End Using
        End Using
        ' the main connection reaches the same store by its three-part name
        Assert.Equal(20000L, CLng(Scalar("SELECT DocSize FROM OBDAVIODocumentsDriver.dbo.documents WHERE DocumentID=@id", "id", DocumentID)))
    End Sub

    ' AgreementCBC: UPDATE ...; IF @@ROWCOUNT = 0 BEGIN INSERT ... END. The first run inserts, the second updates.
    <Fact>
    Public Sub UpsertInsertsThenUpdates()
        ' A random application id keeps this test's rows apart from other runs. If the id were
        ' reused, the first pass would update an old row instead of inserting one.
        Dim appId = New Random().Next(100000, 900000)
        ' Two passes over the same key: the first must take the INSERT branch and the second the
        ' UPDATE branch.
        For Each title In {"first", "second"}
            Using cn As New SqlConnection(Main)
                cn.Open()
                ' @@ROWCOUNT still holds the UPDATE's count when the IF tests it, so the INSERT
                ' runs only when no row matched appId and pageFileName together.
                Dim cm As New SqlCommand("UPDATE web_DriverApplicationPdf SET pageTitle=@pageTitle,pdfData=@pdfData,pdfDataSize=@pdfDataSize
                WHERE appId=@appId AND pageFileName=@pageFileName;
                IF @@ROWCOUNT = 0 BEGIN
                    INSERT INTO web_DriverApplicationPdf (appId,pageTitle,pageFileName,pdfData,pdfDataSize)
                    VALUES (@appId,@pageTitle,@pageFileName,@pdfData,@pdfDataSize);
                END", cn)
                cm.Parameters.AddRange({New SqlParameter("appId", appId), New SqlParameter("pageTitle", title),
                                        New SqlParameter("pageFileName", "AgreementCBC.aspx"), New SqlParameter("pdfData", New Byte() {1, 2, 3}),
                                        New SqlParameter("pdfDataSize", 3)})
                ' ExecuteNonQuery sums the rows affected across the batch. First pass: 0 updated
                ' plus 1 inserted gives 1. Second pass: 1 updated and no insert gives 1.
                Assert.Equal(1, cm.ExecuteNonQuery())
            End Using
        Next
        ' A count of 1 shows the second pass updated the row instead of adding a second one.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM web_DriverApplicationPdf WHERE appId=@a", "a", appId)))
        ' Reading through the portal database's three-part name must find the same row the main
        ' connection wrote, and it must carry the second title.
        Assert.Equal("second", Scalar("SELECT pageTitle FROM OBDAVIO_DriverPortal.dbo.web_DriverApplicationPdf WHERE appId=@a", "a", appId))
    End Sub

    ' Submit1: UPDATE app ... FROM web_DriverMoveApplication xfer LEFT JOIN web_DriverApplication app, inside a transaction
    ' that is then rolled back.
    <Fact>
    Public Sub JoinUpdateInRolledBackTransaction()
        Dim appId = CLng(Scalar("INSERT INTO web_DriverApplication (status) VALUES ('transfer pending'); SELECT SCOPE_IDENTITY()"))
        ' This application gets its id from @@IDENTITY, the other way the code fetches new ids. It
        ' is also the control row that the join update must leave untouched.
        Dim otherId = CLng(Scalar("INSERT INTO web_DriverApplication (status) VALUES ('transfer pending'); SELECT @@IDENTITY"))
        ' The transfer row points only at the first application.
        Dim xferId = CLng(Scalar("INSERT INTO web_DriverMoveApplication (appId) VALUES (@a); SELECT SCOPE_IDENTITY()", "a", appId))
        Using connection As New SqlConnection(Main)
            connection.Open()
            Dim transaction = connection.BeginTransaction()
            ' The UPDATE targets the alias app from the joined FROM clause. Filtering on one
            ' transfer id limits the change to the single application that transfer points at,
            ' hence 1 row.
            Dim command As New SqlCommand(
                "UPDATE app SET app.status='in review'
                FROM web_DriverMoveApplication xfer
                LEFT JOIN web_DriverApplication app ON app.id=xfer.appId
                WHERE xfer.id=@xferId", connection, transaction)
            command.Parameters.AddWithValue("xferId", xferId)
            Assert.Equal(1, command.ExecuteNonQuery())
            ' A command on a connection with an open local transaction must be given that
            ' transaction, or SqlClient refuses to run it.
            Dim check As New SqlCommand("SELECT status FROM web_DriverApplication WHERE id=@id", connection, transaction)
            check.Parameters.AddWithValue("id", appId)
            Assert.Equal("in review", check.ExecuteScalar())
            ' The same command is reused by changing the parameter's value; the second read checks
            ' the row outside the join still has its old status.
            check.Parameters("id").Value = otherId
            Assert.Equal("transfer pending", check.ExecuteScalar())
            ' After the rollback, the fresh connection that Scalar opens must see the original
            ' status.
            transaction.Rollback()
        End Using
        Assert.Equal("transfer pending", Scalar("SELECT status FROM web_DriverApplication WHERE id=@id", "id", appId))
    End Sub

    ' The report adapter's insert (bits, date, SCOPE_IDENTITY refresh), then its select filled into a typed table.
    <Fact>
    Public Sub TypedTableFilledByAdapter()
        ' The declared columns fix the .NET types the assertions compare against. Fill adds any
        ' other selected columns under its default schema handling.
        Dim table As New DataTable("DriverAnnualReview")
        table.Columns.Add("ID", GetType(Long))
        table.Columns.Add("ReportID", GetType(Long))
        table.Columns.Add("DriverName", GetType(String))
        table.Columns.Add("chkMeet", GetType(Boolean))
        table.Columns.Add("chkDQ", GetType(Boolean))
        table.Columns.Add("ReviewDate", GetType(Date))
        Using cn As New SqlConnection(Main)
            cn.Open()
            ' Insert followed by a SELECT on SCOPE_IDENTITY() returns the newly written row, which
            ' is how a generated adapter refreshes a row after inserting it.
            Dim ins As New SqlCommand("INSERT INTO [DriverAnnualReview] ([ReportID], [ContractID], [DriverID], [DriverName], [chkMeet], [chkDQ], [chkNotSafe], [ReviewBy], [ReviewDate], [ReviewByName], [ReviewByTitle]) VALUES (@ReportID, @ContractID, @DriverID, @DriverName, @chkMeet, @chkDQ, @chkNotSafe, @ReviewBy, @ReviewDate, @ReviewByName, @ReviewByTitle);" & vbCrLf &
                "SELECT ID, ReportID, ContractID, DriverID, DriverName, chkMeet, chkDQ, chkNotSafe, ReviewBy, ReviewDate, ReviewByName, ReviewByTitle FROM DriverAnnualReview WHERE (ID = SCOPE_IDENTITY())", cn)
            ins.Parameters.Add("@ReportID", SqlDbType.BigInt).Value = 7
            ins.Parameters.Add("@ContractID", SqlDbType.BigInt).Value = 1
            ins.Parameters.Add("@DriverID", SqlDbType.BigInt).Value = 1
            ins.Parameters.Add("@DriverName", SqlDbType.VarChar).Value = "Driver, Dale"
            ins.Parameters.Add("@chkMeet", SqlDbType.Bit).Value = True
            ins.Parameters.Add("@chkDQ", SqlDbType.Bit).Value = False
            ' A nullable bit left unset is sent as DBNull.Value.
            ins.Parameters.Add("@chkNotSafe", SqlDbType.Bit).Value = DBNull.Value
            ins.Parameters.Add("@ReviewBy", SqlDbType.VarChar).Value = "admin"
            ' Whole seconds only, so the value survives the datetime column's limited fractional
            ' precision and the later exact comparison holds.
            ins.Parameters.Add("@ReviewDate", SqlDbType.DateTime).Value = New Date(2024, 3, 5, 14, 30, 0)
            ins.Parameters.Add("@ReviewByName", SqlDbType.VarChar).Value = "Ada Admin"
            ins.Parameters.Add("@ReviewByTitle", SqlDbType.VarChar).Value = "Manager"
            Dim newId As Long
            Using r = ins.ExecuteReader()
                Assert.True(r.Read())
                ' GetInt64 does no conversion, so this needs ID to be a bigint column.
                newId = r.GetInt64(0)
            End Using
            Dim adapter As New SqlDataAdapter("SELECT        ID, ReportID, ContractID, DriverID, DriverName, chkMeet, chkDQ, chkNotSafe, ReviewBy, ReviewDate,ReviewByName,ReviewByTitle" & vbCrLf &
                "FROM            DriverAnnualReview" & vbCrLf & "WHERE ID=@ID", cn)
            adapter.SelectCommand.Parameters.Add("@ID", SqlDbType.BigInt).Value = newId
            ' Fill returns the number of rows added; exactly one row matches the new id.
            Assert.Equal(1, adapter.Fill(table))
        End Using
        Dim row = table.Rows(0)
        Assert.Equal(7L, row("ReportID"))
        Assert.True(CBool(row("chkMeet")))
        Assert.False(CBool(row("chkDQ")))
        Assert.Equal(New Date(2024, 3, 5, 14, 30, 0), row("ReviewDate"))
        Assert.Equal("Driver, Dale", row("DriverName"))
    End Sub

    ' The quiz result report: procedure dbo.TrainingQuizResults through an adapter with CommandType.StoredProcedure.
    <Fact>
    Public Sub StoredProcedureFillsReportTable()
        ' The new training row uses contract 1, driver 1 and topic 3, so the procedure can join it
        ' to seed rows for the customer and course names asserted below.
        Dim trainingId = CLng(Scalar("INSERT INTO Training (ContractID, DriverID, TopicID, TrainingStatus, TrainingQuizResult) VALUES (1, 1, 3, 'Complete', 'Pass'); SELECT SCOPE_IDENTITY()"))
        Dim table As New DataTable()
        Using cn As New SqlConnection(Main)
            ' The connection is never opened here. Fill opens a closed connection itself and
            ' closes it again afterwards.
            Dim cmd As New SqlCommand("dbo.TrainingQuizResults", cn) With {.CommandType = CommandType.StoredProcedure}
            ' A return-value parameter shaped like a designer-generated one; the rows come from
            ' the result set, not from this parameter.
            cmd.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, 10, 0, Nothing, DataRowVersion.Current, False, Nothing, "", "", ""))
            cmd.Parameters.Add(New SqlParameter("@TrainingID", SqlDbType.BigInt)).Value = trainingId
            Assert.Equal(1, New SqlDataAdapter(cmd).Fill(table))
        End Using
        Assert.Equal("Bayou Freight LLC", table.Rows(0)("CustomerName"))
        Assert.Equal("Drug & Alcohol Awareness", table.Rows(0)("CourseName"))
        ' Assert.Equal compares boxed values here, so TrainingID must come back as a 64-bit
        ' integer, not merely as an equal number.
        Assert.Equal(trainingId, table.Rows(0)("TrainingID"))
    End Sub

    ' DriverEntry_Training: the client logo as base64 through CROSS APPLY ... FOR XML PATH('').
    <Fact>
    Public Sub LogoComesBackAsBase64()
        ' A random number used as the contract key, so the lookup below can find only this test's
        ' row.
        Dim contractId = New Random().Next(100000, 900000)
        Dim logo(299) As Byte
        ' Varied byte values make the base64 text differ from that of a uniform buffer.
        For i = 0 To logo.Length - 1 : logo(i) = CByte((i * 7) Mod 256) : Next
        ' Scalar runs the insert; the byte array is bound as binary and the returned Nothing is
        ' ignored.
        Scalar("INSERT INTO ServiceContractDriverAppData (ServiceContractID, ClientLogo) VALUES (@c, @l)", "c", contractId, "l", logo)
        ' With the column alias '*' and PATH(''), FOR XML writes the varbinary value as bare
        ' base64 text. CROSS APPLY gives one such value per matching row.
        Dim CheckLogoQuery As String = "SELECT b64 FROM ServiceContractDriverAppData CROSS APPLY (SELECT ClientLogo AS '*' FOR XML PATH('')) T (b64) WHERE ServiceContractId = @contractId"
        Assert.Equal(Convert.ToBase64String(logo), Scalar(CheckLogoQuery, "contractId", contractId))
    End Sub

    ' A statement PostgreSQL refuses comes back as a SqlException; the connection stays usable.
    <Fact>
    Public Sub BadStatementRaisesSqlException()
        Using conn As New SqlConnection(Main)
            conn.Open()
            ' Call on a New expression runs ExecuteScalar on the fresh command inside the lambda.
            Dim ex = Assert.Throws(Of SqlException)(Sub() Call New SqlCommand("SELECT NoSuchColumn FROM Driver", conn).ExecuteScalar())
            ' The check uses the lower-case name, so the error text must carry the column name in
            ' that form.
            Assert.Contains("nosuchcolumn", ex.Message)
            ' The same connection must still run statements after the error. The expected count of
            ' 1 needs the seed to hold exactly one Company row.
            Assert.Equal(1, CInt(New SqlCommand("SELECT COUNT(*) FROM Company", conn).ExecuteScalar()))
        End Using
    End Sub

    ' ServiceContractEntry_VehicleMaintenanceRecords: CONVERT(VARCHAR(MAX)), ISNULL, CAST AS VARCHAR(50), STRING_AGG, GROUP BY,
    ' and ORDER BY ... DESC with the undated item last, as SQL Server sorts NULLs.
    <Fact>
    Public Sub MaintenanceRecordsAggregateAndSort()
        Dim contractId = New Random().Next(100000, 900000)
        Dim vehicleId = CLng(Scalar("INSERT INTO Vehicle (ContractID, Unit) VALUES (@c, 'T-7'); SELECT SCOPE_IDENTITY()", "c", contractId))
        Dim oil = CLng(Scalar("INSERT INTO MaintenanceSchedules (contractId, label) VALUES (@c, 'Oil'); SELECT SCOPE_IDENTITY()", "c", contractId))
        Dim tires = CLng(Scalar("INSERT INTO MaintenanceSchedules (contractId, label) VALUES (@c, 'Tires'); SELECT SCOPE_IDENTITY()", "c", contractId))
        ' One dated, costed item linked to the vehicle. The next line attaches both schedules to
        ' it as tasks.
        Dim dated = CLng(Scalar("INSERT INTO VehicleServiceItems (contractId, vehicleId, serviceDate, cost, description) VALUES (@c, @v, '3/1/2024', 125.50, 'Oil and tires'); SELECT SCOPE_IDENTITY()", "c", contractId, "v", vehicleId))
        Scalar("INSERT INTO VehicleServiceItemTasks (ServiceItemID, ServiceTaskID) VALUES (@i, @a); INSERT INTO VehicleServiceItemTasks (ServiceItemID, ServiceTaskID) VALUES (@i, @b)", "i", dated, "a", oil, "b", tires)
        ' The second item has no vehicle and no service date; it is tied to the contract only
        ' through vsi.contractId, which the OR in the WHERE clause admits.
        Scalar("INSERT INTO VehicleServiceItems (contractId, description) VALUES (@c, 'Yard check')", "c", contractId)
        Dim table As New DataTable()
        Using conn As New SqlConnection(Main)
            ' LEFT JOINs keep items that have no vehicle or no tasks. ISNULL turns the missing
            ' unit into '(All)', and turns STRING_AGG's NULL for an item without labels into ''.
            ' The GROUP BY repeats each selected expression exactly. SQL Server sorts NULL lowest,
            ' so DESC puts the undated item last.
            Dim cmd = New SqlCommand("
SELECT vsi.id, ISNULL(CONVERT(VARCHAR(MAX), v.Unit), '(All)') vehicleId,
                    vsi.serviceDate, vsi.nextServiceDate,   vsi.cost, vsi.miles,
                    vsi.enteredDate, vsi.enteredBy, vsi.editedDate, vsi.editedBy
					,CAST(vsi.description AS VARCHAR(50)) AS Description
					,ISNULL(STRING_AGG(MaintenanceSchedules.Label,','),'') AS Label
                FROM VehicleServiceItems vsi LEFT JOIN Vehicle v ON v.id=vsi.vehicleId
				LEFT JOIN VehicleServiceItemTasks ON vsi.ID=VehicleServiceItemTasks.ServiceItemID
				LEFT JOIN MaintenanceSchedules ON VehicleServiceItemTasks.ServiceTaskID=MaintenanceSchedules.ID
                WHERE v.ContractId=@contractId or vsi.contractId=@contractId
				GROUP BY 
				vsi.id, ISNULL(CONVERT(VARCHAR(MAX), v.Unit), '(All)'),
                    vsi.serviceDate, vsi.nextServiceDate,   vsi.cost, vsi.miles,
                    vsi.enteredDate, vsi.enteredBy, vsi.editedDate, vsi.editedBy
					,CAST(vsi.description AS VARCHAR(50)) 
                ORDER BY vsi.serviceDate DESC
", conn)
            cmd.Parameters.AddWithValue("@contractId", contractId)
            Call New SqlDataAdapter(cmd).Fill(table)
        End Using
        ' Two rows: the dated item first, then the undated one.
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal("T-7", table.Rows(0)("vehicleId"))
        Assert.Equal(125.5D, CDec(table.Rows(0)("cost")))
        ' Without WITHIN GROUP, STRING_AGG's order is not fixed, so the labels are sorted before
        ' comparing.
        Assert.Equal({"Oil", "Tires"}, CStr(table.Rows(0)("Label")).Split(","c).OrderBy(Function(x) x).ToArray())
        ' The undated item has no vehicle and no tasks, so it shows both fallbacks: '(All)' and an
        ' empty label.
        Assert.Equal("(All)", table.Rows(1)("vehicleId"))
        Assert.Equal("", table.Rows(1)("Label"))
        ' Checks the column's type, so a date sent back as text would fail even if it looked
        ' right.
        Assert.Equal(GetType(Date), table.Columns("serviceDate").DataType)
    End Sub

    ' CreateAutoIssues: open auto issues older than 30 days (DATEADD, GETDATE, LIKE without regard to case).
    <Fact>
    Public Sub OldSafetyScoreIssuesFound()
        ' @age shifts EnteredDate by a number of days. AUTO_Item is written in lower case while
        ' the search pattern below is capitalized, so the match depends on case-insensitive
        ' comparison.
        Dim sql = "INSERT INTO Issues (ContractID, Category, Status, EnteredBy, EnteredDate, AUTO_Item) VALUES (1, 'Safety Score', 'Open', 'AUTO SERVER', DATEADD(day, @age, GETDATE()), 'safety score: Unsafe Driving'); SELECT SCOPE_IDENTITY()"
        ' -40 makes an issue older than the 30-day cutoff; -10 makes one that is newer.
        Dim oldId = CLng(Scalar(sql, "age", -40))
        Dim newId = CLng(Scalar(sql, "age", -10))
        Dim found As New List(Of Long)
        Using conn As New SqlConnection(Main)
            conn.Open()
            ' Worked example: entered 40 days ago plus 30 days is 10 days ago, which is before
            ' now, so it matches. Entered 10 days ago plus 30 days is 20 days ahead, so it does
            ' not.
            Dim SqlText = "SELECT ID FROM Issues WHERE Status='Open' AND EnteredBy = 'AUTO SERVER' AND AUTO_Item LIKE 'Safety Score: %' AND (DATEADD(day,30,Issues.EnteredDate)<GETDATE())"
            Using dr = New SqlCommand(SqlText, conn).ExecuteReader()
                While dr.Read()
                    found.Add(dr.GetInt64(0))
                End While
            End Using
        End Using
        ' Contains rather than equality, because seed rows and earlier runs can leave other old
        ' open issues.
        Assert.Contains(oldId, found)
        Assert.DoesNotContain(newId, found)
    End Sub

    ' TrainingQuiz: the n-th question of a topic by ROW_NUMBER() OVER (PARTITION BY ... ORDER BY OrderBy, ID).
    <Fact>
    Public Sub QuizQuestionByRowNumber()
        ' A random topic id isolates this test's questions.
        Dim topic = New Random().Next(100000, 900000)
        ' Rows are inserted in ID order Second, First, Third. Array.IndexOf gives them OrderBy
        ' values 1, 0 and 2, so ID order and OrderBy disagree.
        For Each q In {"Second", "First", "Third"}
            Scalar("INSERT INTO TrainingQuestion (TrainingID, QuestionText, OrderBy) VALUES (@t, @q, @o)", "t", topic, "q", q, "o", Array.IndexOf({"First", "Second", "Third"}, q))
        Next
        ' ROW_NUMBER sorts by OrderBy first and uses ID only to break ties, numbering First 1,
        ' Second 2 and Third 3.
        Dim mySQL = "SELECT * FROM 
                                    (SELECT TrainingQuestion.QuestionText,TrainingQuestion.ID,ROW_NUMBER() OVER(PARTITION BY TrainingID ORDER BY OrderBy,ID) AS RowNo
                                    FROM TrainingQuestion WHERE TrainingQuestion.TrainingID=@TopicID) Q WHERE RowNo=@QuestionNo"
        ' Row 2 is "Second"; numbering by ID alone would have put it first.
        Assert.Equal("Second", Scalar(mySQL, "TopicID", topic, "QuestionNo", 2))
        ' Only three questions exist, so row 4 finds no row and Scalar returns Nothing.
        Assert.Null(Scalar(mySQL, "TopicID", topic, "QuestionNo", 4))
    End Sub
End Class
