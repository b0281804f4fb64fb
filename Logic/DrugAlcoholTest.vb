' Loads, copies and saves one row of DrugAlcoholTest through the shared _Fields table. That table
' pairs each column name with a reader that turns a database value into a property and a writer
' that turns the property back into a database value. The id constructor feeds each column it gets
' through its reader. Clone, the change log in Update, and the INSERT and UPDATE builders all go
' through the writers, so one entry drives load, copy, comparison and save. Before writing,
' _Columns asks the database which columns the table has, and only those are bound. Save chooses
' Create or Update from id.
Imports System.Data.SqlClient

''' <summary>
''' One drug or alcohol test (table DrugAlcoholTest), as the web portal orders it and the obviVio result
''' updates fill it in. Columns the table lacks are left out of reads and writes.
''' </summary>
Public Class DrugAlcoholTest
    Public Property id As Integer
    Public Property contractID As Integer
    Public Property driverID As Integer
    Public Property driverName As String = ""
    Public Property ssn As String = ""
    Public Property dlNumber As String = ""
    Public Property dlState As String = ""
    Public Property testTypeID As Integer
    Public Property TestReasonID As Integer
    Public Property TestStatusID As Integer
    Public Property TestResultID As Integer
    ''' <summary>
    ''' Dates left at NullDate, or at Date.MinValue, are written as NULL by _DateOrNull.
    ''' </summary>
    Public Property testDate As Date = NullDate
    Public Property dueDate As Date = NullDate
    Public Property status As String = ""
    Public Property notes As String = ""
    Public Property billable As Boolean
    ''' <summary>
    ''' Nullable so that a NULL column comes back as no value rather than False; the writer sends
    ''' DBNull when it has no value, and testTypePrefix treats no value as False.
    ''' </summary>
    Public Property isDot As Boolean?
    Public Property dpq As Boolean
    Public Property testPositive As Boolean
    Public Property completed As Boolean
    Public Property completedDate As Date = NullDate
    Public Property completedDateBy As String = ""
    Public Property results As Boolean
    Public Property resultsDate As Date = NullDate
    Public Property resultsDateBy As String = ""
    Public Property ccf As Boolean
    Public Property ccfDate As Date = NullDate
    Public Property ccfDateBy As String = ""
    Public Property test1 As String = ""
    Public Property test2 As String = ""
    Public Property test3 As String = ""
    Public Property test4 As String = ""
    Public Property test5 As String = ""
    Public Property test6 As String = ""
    Public Property result1 As String = ""
    Public Property result2 As String = ""
    Public Property result3 As String = ""
    Public Property result4 As String = ""
    Public Property result5 As String = ""
    Public Property result6 As String = ""
    Public Property laboratory As String = ""
    ''' <summary>
    ''' Holds either DBNull or an Integer: the reader converts any non-null value to Integer, and
    ''' the writer sends DBNull for both Nothing and DBNull.
    ''' </summary>
    Public Property labId As Object = DBNull.Value
    Public Property mroId As Object = DBNull.Value
    Public Property collectionFacilityID As Integer
    Public Property specimenID As String = ""
    ''' <summary>
    ''' Holds the raw database value with no conversion in either direction; Nothing is written as
    ''' DBNull.
    ''' </summary>
    Public Property overageFee As Object = DBNull.Value
    Public Property overageFeeNote As Object = DBNull.Value
    Public Property administeredBy As String = ""
    ''' <summary>
    ''' Maps to column RevenueAssignmentID; 0 is written as NULL.
    ''' </summary>
    Public Property revenueAssignment As Integer
    ''' <summary>
    ''' An empty string is written as NULL rather than as an empty string.
    ''' </summary>
    Public Property obviVioId As String = ""
    Public Property obviVioingOrderStatus As String = ""
    Public Property TestTypeFromI3 As String = ""
    Public Property PackageCodeFromI3 As String = ""

    ''' <summary>Read with the test: the type's name and whether its collection is observed.</summary>
    Public Property testTypeName As String = ""
    ''' <summary>
    ''' Not a column: only the id constructor and Clone set it, to "DOT " when isDot is True and to
    ''' "" otherwise.
    ''' </summary>
    Public Property testTypePrefix As String = ""
    ''' <summary>
    ''' Not a column: True when the type name contains "Observed" in any letter case.
    ''' </summary>
    Public Property TestTypeObserved As Boolean

    ''' <summary>No overage fee is charged unless one is set on the test.</summary>
    Public ReadOnly Property defaultOverageFee As Object
        Get
            Return DBNull.Value
        End Get
    End Property

    ''' <summary>
    ''' Like defaultOverageFee this is always DBNull, which the OverageFeeNote writer sends as NULL.
    ''' </summary>
    Public ReadOnly Property defaultOverageFeeNote As Object
        Get
            Return DBNull.Value
        End Get
    End Property

    ''' <summary>
    ''' Leaves id at 0, so a later Save inserts the test instead of updating it.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>Loads a test; an unknown id throws IndexOutOfRangeException.</summary>
    Public Sub New(id As Integer)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' The LEFT JOIN keeps a test whose TestTypeID has no type row; TypeName is then NULL.
            Using cmd As New SqlCommand("SELECT t.*, tt.Name AS TypeName FROM DrugAlcoholTest t
                    LEFT JOIN DrugAlcoholTestType tt ON tt.ID=t.TestTypeID WHERE t.ID=@id", cn)
                cmd.Parameters.AddWithValue("id", id)
                Using r = cmd.ExecuteReader()
                    If Not r.Read() Then Throw New IndexOutOfRangeException("No drug test " & id)
                    ' Turns the row into a case-insensitive column name -> value map so the
                    ' _Fields keys match whatever casing the table uses. Columns missing from the
                    ' table are absent from the map, and their properties keep their defaults.
                    Dim row = Enumerable.Range(0, r.FieldCount).ToDictionary(Function(i) r.GetName(i), Function(i) r(i), StringComparer.OrdinalIgnoreCase)
                    For Each field In _Fields
                        If row.ContainsKey(field.Key) Then field.Value.Read(Me, row(field.Key))
                    Next
                    ' ID and TypeName are not in _Fields, so they are read here on their own.
                    Me.id = Conversion.ToInteger(row("ID"))
                    testTypeName = Conversion.ToString(row("TypeName"))
                    ' A NULL IsDOT counts as False, so isDot Nothing gives "".
                    testTypePrefix = If(isDot.GetValueOrDefault, "DOT ", "")
                    ' For example a type named "Urine observed" gives True, because the match
                    ' ignores case.
                    TestTypeObserved = testTypeName.IndexOf("Observed", StringComparison.OrdinalIgnoreCase) >= 0
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>Makes this test a copy of the other one.</summary>
    Public Sub Clone(other As DrugAlcoholTest)
        ' Each value goes through its writer and then its reader, so it takes the same conversions
        ' as a save followed by a load. A 0 id or a NullDate date goes over as DBNull and is read
        ' back by that field's reader.
        For Each field In _Fields
            field.Value.Read(Me, field.Value.Write(other))
        Next
        ' These are outside _Fields, so they are copied by hand.
        id = other.id
        testTypeName = other.testTypeName
        testTypePrefix = other.testTypePrefix
        TestTypeObserved = other.TestTypeObserved
    End Sub

    ''' <summary>
    ''' Opens its own connection and transaction. The commit runs only if the inner Save returns
    ''' without throwing; otherwise disposing the uncommitted transaction rolls it back.
    ''' </summary>
    Public Sub Save(editBy As String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using tx = cn.BeginTransaction()
                Save(editBy, cn, tx)
                tx.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>Creates the test when it is new, else updates it (logging the changed fields).</summary>
    Public Sub Save(editBy As String, connection As SqlConnection, transaction As SqlTransaction)
        ' id 0 means the row was never inserted. Create then sets id from the new identity, so a
        ' second Save on the same object updates the row.
        If id = 0 Then
            Create(editBy, connection, transaction)
        Else
            Update(editBy, connection, transaction, True)
        End If
    End Sub

    Public Sub Create(editBy As String, connection As SqlConnection, transaction As SqlTransaction)
        ' Read inside the caller's transaction, so the column list comes from the same connection
        ' the INSERT uses.
        Dim columns = _Columns(connection, transaction)
        Using cmd As New SqlCommand("", connection, transaction)
            ' Parameters are named after their columns, which lets values be built as "@" plus the
            ' name.
            Dim names = _AddValues(cmd, columns)
            Dim values = names.Select(Function(n) "@" & n).ToList()
            ' Audit columns are added only if the table has them; both "by" columns share @by on
            ' insert.
            For Each audit In {"EnteredBy", "EditedBy"}.Where(Function(c) columns.Contains(c))
                names.Add(audit)
                values.Add("@by")
            Next
            ' Audit dates come from the database server's clock through GETDATE(), not from this
            ' machine.
            For Each audit In {"EnteredDate", "EditedDate"}.Where(Function(c) columns.Contains(c))
                names.Add(audit)
                values.Add("GETDATE()")
            Next
            ' A Nothing editBy is stored as "".
            cmd.Parameters.AddWithValue("by", If(editBy, ""))
            ' For example, with columns ContractID and EditedBy this becomes "INSERT INTO
            ' DrugAlcoholTest (ContractID,EditedBy) VALUES (@ContractID,@by); SELECT
            ' CAST(SCOPE_IDENTITY() AS int)". SCOPE_IDENTITY returns the identity made by this
            ' INSERT.
            cmd.CommandText = "INSERT INTO DrugAlcoholTest (" & String.Join(",", names) & ") VALUES (" & String.Join(",", values) & "); SELECT CAST(SCOPE_IDENTITY() AS int)"
            id = Conversion.ToInteger(cmd.ExecuteScalar())
        End Using
    End Sub

    ''' <summary>Writes the test back; with logChanges each changed field is written to EditLog.</summary>
    Public Sub Update(editBy As String, connection As SqlConnection, transaction As SqlTransaction, logChanges As Boolean)
        ' The stored copy is loaded through a new connection, separate from the one passed in, and
        ' throws IndexOutOfRangeException if the row no longer exists.
        If logChanges Then
            Dim stored As New DrugAlcoholTest(id)
            Using logger As New EditLogger(stored, editBy)
                For Each field In _Fields
                    ' Both sides are compared in writer form, so an unset id on one side appears
                    ' as DBNull, just as it would be saved.
                    logger.LogIfChanged(field.Key, field.Value.Write(stored), field.Value.Write(Me))
                Next
            End Using
        End If
        ' Only EditedBy and EditedDate are touched among the audit columns; EnteredBy and
        ' EnteredDate keep their insert values.
        Dim columns = _Columns(connection, transaction)
        Using cmd As New SqlCommand("", connection, transaction)
            Dim names = _AddValues(cmd, columns)
            Dim sets = names.Select(Function(n) n & "=@" & n).ToList()
            If columns.Contains("EditedBy") Then sets.Add("EditedBy=@by")
            If columns.Contains("EditedDate") Then sets.Add("EditedDate=GETDATE()")
            cmd.Parameters.AddWithValue("by", If(editBy, ""))
            cmd.Parameters.AddWithValue("id", id)
            ' For example "UPDATE DrugAlcoholTest SET
            ' ContractID=@ContractID,EditedBy=@by,EditedDate=GETDATE() WHERE ID=@id". The
            ' affected-row count is not checked, so an id with no row changes nothing and raises
            ' no error.
            cmd.CommandText = "UPDATE DrugAlcoholTest SET " & String.Join(",", sets) & " WHERE ID=@id"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Binds each field whose column exists, in _Fields order, and returns the bound column names
    ''' so callers can build the column list and the SET list from them. A Nothing from a writer is
    ''' bound as DBNull.Value so the parameter is sent as NULL.
    ''' </summary>
    Private Function _AddValues(cmd As SqlCommand, columns As HashSet(Of String)) As List(Of String)
        Dim names As New List(Of String)
        For Each field In _Fields
            If Not columns.Contains(field.Key) Then Continue For
            cmd.Parameters.AddWithValue(field.Key, If(field.Value.Write(Me), DBNull.Value))
            names.Add(field.Key)
        Next
        Return names
    End Function

    ''' <summary>
    ''' TOP 0 returns no rows, but the reader still reports every column of the table; the set
    ''' ignores case like _Fields does.
    ''' </summary>
    Private Shared Function _Columns(connection As SqlConnection, transaction As SqlTransaction) As HashSet(Of String)
        Using cmd As New SqlCommand("SELECT TOP 0 * FROM DrugAlcoholTest", connection, transaction)
            Using r = cmd.ExecuteReader()
                Return New HashSet(Of String)(Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetName(i)), StringComparer.OrdinalIgnoreCase)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' One column's conversions: Read stores a database value into a test, and Write returns the
    ''' value to store for a test.
    ''' </summary>
    Private Class Field
        Public Read As Action(Of DrugAlcoholTest, Object)
        Public Write As Func(Of DrugAlcoholTest, Object)
    End Class

    ''' <summary>
    ''' Shortens the _Fields entries to one line each.
    ''' </summary>
    Private Shared Function _F(read As Action(Of DrugAlcoholTest, Object), write As Func(Of DrugAlcoholTest, Object)) As Field
        Return New Field With {.Read = read, .Write = write}
    End Function

    ''' <summary>
    ''' Both NullDate and anything later, and an unset Date.MinValue, become NULL; any other date is
    ''' written as given.
    ''' </summary>
    Private Shared Function _DateOrNull(value As Date) As Object
        Return If(value >= NullDate OrElse value = Date.MinValue, DBNull.Value, CObj(value))
    End Function

    ''' <summary>
    ''' Unset foreign ids are written as NULL, not as 0: testTypeID 0 gives NULL, and 5 gives 5.
    ''' </summary>
    Private Shared Function _OrNull(value As Integer) As Object
        Return If(value = 0, DBNull.Value, CObj(value))
    End Function

    ''' <summary>Column name -> how the field is read from and written to it.</summary>
    Private Shared ReadOnly _Fields As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase) From {
        {"ContractID", _F(Sub(t, v) t.contractID = Conversion.ToInteger(v), Function(t) t.contractID)},
        {"DriverID", _F(Sub(t, v) t.driverID = Conversion.ToInteger(v), Function(t) t.driverID)},
        {"DriverName", _F(Sub(t, v) t.driverName = Conversion.ToString(v), Function(t) t.driverName)},
        {"SSN", _F(Sub(t, v) t.ssn = Conversion.ToString(v), Function(t) t.ssn)},
        {"DLNumber", _F(Sub(t, v) t.dlNumber = Conversion.ToString(v), Function(t) t.dlNumber)},
        {"DLState", _F(Sub(t, v) t.dlState = Conversion.ToString(v), Function(t) t.dlState)},
        {"TestTypeID", _F(Sub(t, v) t.testTypeID = Conversion.ToInteger(v), Function(t) _OrNull(t.testTypeID))},
        {"TestReasonID", _F(Sub(t, v) t.TestReasonID = Conversion.ToInteger(v), Function(t) _OrNull(t.TestReasonID))},
        {"TestStatusID", _F(Sub(t, v) t.TestStatusID = Conversion.ToInteger(v), Function(t) _OrNull(t.TestStatusID))},
        {"TestResultID", _F(Sub(t, v) t.TestResultID = Conversion.ToInteger(v), Function(t) _OrNull(t.TestResultID))},
        {"TestDate", _F(Sub(t, v) t.testDate = Conversion.ToDate(v), Function(t) _DateOrNull(t.testDate))},
        {"DueDate", _F(Sub(t, v) t.dueDate = Conversion.ToDate(v), Function(t) _DateOrNull(t.dueDate))},
        {"Status", _F(Sub(t, v) t.status = Conversion.ToString(v), Function(t) t.status)},
        {"Notes", _F(Sub(t, v) t.notes = Conversion.ToString(v), Function(t) t.notes)},
        {"Billable", _F(Sub(t, v) t.billable = Conversion.ToBoolean(v), Function(t) t.billable)},
        {"IsDOT", _F(Sub(t, v) t.isDot = Conversion.ToNullableBoolean(v), Function(t) If(t.isDot.HasValue, CObj(t.isDot.Value), DBNull.Value))},
        {"DPQ", _F(Sub(t, v) t.dpq = Conversion.ToBoolean(v), Function(t) t.dpq)},
        {"TestPositive", _F(Sub(t, v) t.testPositive = Conversion.ToBoolean(v), Function(t) t.testPositive)},
        {"Completed", _F(Sub(t, v) t.completed = Conversion.ToBoolean(v), Function(t) t.completed)},
        {"CompletedDate", _F(Sub(t, v) t.completedDate = Conversion.ToDate(v), Function(t) _DateOrNull(t.completedDate))},
        {"CompletedDateBy", _F(Sub(t, v) t.completedDateBy = Conversion.ToString(v), Function(t) t.completedDateBy)},
        {"Results", _F(Sub(t, v) t.results = Conversion.ToBoolean(v), Function(t) t.results)},
        {"ResultsDate", _F(Sub(t, v) t.resultsDate = Conversion.ToDate(v), Function(t) _DateOrNull(t.resultsDate))},
        {"ResultsDateBy", _F(Sub(t, v) t.resultsDateBy = Conversion.ToString(v), Function(t) t.resultsDateBy)},
        {"CCF", _F(Sub(t, v) t.ccf = Conversion.ToBoolean(v), Function(t) t.ccf)},
        {"CCFDate", _F(Sub(t, v) t.ccfDate = Conversion.ToDate(v), Function(t) _DateOrNull(t.ccfDate))},
        {"CCFDateBy", _F(Sub(t, v) t.ccfDateBy = Conversion.ToString(v), Function(t) t.ccfDateBy)},
        {"Test1", _F(Sub(t, v) t.test1 = Conversion.ToString(v), Function(t) t.test1)},
        {"Test2", _F(Sub(t, v) t.test2 = Conversion.ToString(v), Function(t) t.test2)},
        {"Test3", _F(Sub(t, v) t.test3 = Conversion.ToString(v), Function(t) t.test3)},
        {"Test4", _F(Sub(t, v) t.test4 = Conversion.ToString(v), Function(t) t.test4)},
        {"Test5", _F(Sub(t, v) t.test5 = Conversion.ToString(v), Function(t) t.test5)},
        {"Test6", _F(Sub(t, v) t.test6 = Conversion.ToString(v), Function(t) t.test6)},
        {"Result1", _F(Sub(t, v) t.result1 = Conversion.ToString(v), Function(t) t.result1)},
        {"Result2", _F(Sub(t, v) t.result2 = Conversion.ToString(v), Function(t) t.result2)},
        {"Result3", _F(Sub(t, v) t.result3 = Conversion.ToString(v), Function(t) t.result3)},
        {"Result4", _F(Sub(t, v) t.result4 = Conversion.ToString(v), Function(t) t.result4)},
        {"Result5", _F(Sub(t, v) t.result5 = Conversion.ToString(v), Function(t) t.result5)},
        {"Result6", _F(Sub(t, v) t.result6 = Conversion.ToString(v), Function(t) t.result6)},
        {"Laboratory", _F(Sub(t, v) t.laboratory = Conversion.ToString(v), Function(t) t.laboratory)},
        {"LabID", _F(Sub(t, v) t.labId = If(TypeOf v Is DBNull, v, Conversion.ToInteger(v)), Function(t) If(t.labId Is Nothing OrElse TypeOf t.labId Is DBNull, DBNull.Value, CObj(Conversion.ToInteger(t.labId))))},
        {"MROID", _F(Sub(t, v) t.mroId = If(TypeOf v Is DBNull, v, Conversion.ToInteger(v)), Function(t) If(t.mroId Is Nothing OrElse TypeOf t.mroId Is DBNull, DBNull.Value, CObj(Conversion.ToInteger(t.mroId))))},
        {"CollectionFacilityID", _F(Sub(t, v) t.collectionFacilityID = Conversion.ToInteger(v), Function(t) _OrNull(t.collectionFacilityID))},
        {"SpecimenID", _F(Sub(t, v) t.specimenID = Conversion.ToString(v), Function(t) t.specimenID)},
        {"OverageFee", _F(Sub(t, v) t.overageFee = v, Function(t) If(t.overageFee, DBNull.Value))},
        {"OverageFeeNote", _F(Sub(t, v) t.overageFeeNote = v, Function(t) If(t.overageFeeNote, DBNull.Value))},
        {"AdministeredBy", _F(Sub(t, v) t.administeredBy = Conversion.ToString(v), Function(t) t.administeredBy)},
        {"RevenueAssignmentID", _F(Sub(t, v) t.revenueAssignment = Conversion.ToInteger(v), Function(t) _OrNull(t.revenueAssignment))},
        {"obviVioId", _F(Sub(t, v) t.obviVioId = Conversion.ToString(v), Function(t) If(String.IsNullOrEmpty(t.obviVioId), DBNull.Value, CObj(t.obviVioId)))},
        {"obviVioingOrderStatus", _F(Sub(t, v) t.obviVioingOrderStatus = Conversion.ToString(v), Function(t) t.obviVioingOrderStatus)},
        {"TestTypeFromI3", _F(Sub(t, v) t.TestTypeFromI3 = Conversion.ToString(v), Function(t) t.TestTypeFromI3)},
        {"PackageCodeFromI3", _F(Sub(t, v) t.PackageCodeFromI3 = Conversion.ToString(v), Function(t) t.PackageCodeFromI3)}
    }
End Class
