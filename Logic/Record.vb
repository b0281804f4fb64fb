' Maps a data class's properties to the columns of one table and runs that row's SQL. Columns
' reads each table's column names and types once and caches them. _Mapped pairs eligible
' properties with those columns for Fill and SaveRecord. Reads convert values to property types in
' FromDb. Writes shape values to the column's type in ToColumn and then to NULL-aware values in
' ToDb, which needs Columns to have run for that table first. Subclasses reach columns and tables
' the mapping misses through FillExtra, SaveExtra and AfterSave.
Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>Marks a record property that is not a column, or names the column a property is stored in.</summary>
<AttributeUsage(AttributeTargets.Property)>
Public Class ColumnAttribute
    Inherits Attribute
    Public ReadOnly Property Name As String
    ''' <summary>
    ''' Without an argument the name stays Nothing and _Mapped skips the property, which keeps it
    ''' off the table; with one, that name is used as the column instead of the property name.
    ''' </summary>
    Public Sub New(Optional name As String = Nothing)
        Me.Name = name
    End Sub
End Class

''' <summary>
''' Base of the data classes: a row of one table keyed by ID. Each public read/write property whose name
''' (or ColumnAttribute name) is a column of the table is loaded from and saved to that column; columns
''' the table lacks are left alone. Dates use NullDate for NULL; enteredBy/enteredDate/editedBy/editedDate
''' are kept by Save.
''' </summary>
Public MustInherit Class Record
    ''' <summary>
    ''' Holds the column names per table, filled by Columns and never cleared here, so a column
    ''' added to a table later is not seen until the process restarts; its lock also guards
    ''' _columnTypes.
    ''' </summary>
    Private Shared ReadOnly _tableColumns As New Dictionary(Of String, HashSet(Of String))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Keyed "Table.Column", this holds the .NET type the data reader reports for each column;
    ''' ToColumn reads it to shape written values.
    ''' </summary>
    Private Shared ReadOnly _columnTypes As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)

    Protected MustOverride ReadOnly Property TableName As String

    ''' <summary>
    ''' 0 means the row is not in the table yet: SaveRecord then inserts and sets the identity the
    ''' database gave.
    ''' </summary>
    Public Property id As Integer
    Public Property enteredBy As String = ""
    Public Property enteredDate As Date = DateExtensions.NullDate
    Public Property editedBy As String = ""
    Public Property editedDate As Date = DateExtensions.NullDate

    ''' <summary>
    ''' On a cache hit, returns the cached set itself, which callers share and must not change.
    ''' Otherwise it reads the schema with a query that returns no rows and records each column's
    ''' name and type.
    ''' </summary>
    Friend Shared Function Columns(connection As SqlConnection, table As String, Optional transaction As SqlTransaction = Nothing) As HashSet(Of String)
        SyncLock _tableColumns
            Dim result As HashSet(Of String) = Nothing
            If _tableColumns.TryGetValue(table, result) Then Return result
        End SyncLock
        Dim found As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using command As New SqlCommand("SELECT TOP 0 * FROM " & table, connection, transaction)
            Using reader = command.ExecuteReader()
                For i = 0 To reader.FieldCount - 1
                    found.Add(reader.GetName(i))
                    SyncLock _tableColumns
                        _columnTypes(table & "." & reader.GetName(i)) = reader.GetFieldType(i)
                    End SyncLock
                Next
            End Using
        End Using
        SyncLock _tableColumns
            _tableColumns(table) = found
        End SyncLock
        Return found
    End Function

    ''' <summary>
    ''' Yields (column, property) for each public, readable, writable, non-indexed instance property
    ''' whose column is in the set. ID is always left out because callers handle the key apart.
    ''' Example: RegistrationDoc's Archvie yields ("Archive", Archvie) only when the table has
    ''' Archive.
    ''' </summary>
    Private Iterator Function _Mapped(columns As HashSet(Of String)) As IEnumerable(Of KeyValuePair(Of String, PropertyInfo))
        For Each prop In Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            If Not prop.CanRead OrElse Not prop.CanWrite OrElse prop.GetIndexParameters().Length > 0 Then Continue For
            Dim attribute = prop.GetCustomAttribute(Of ColumnAttribute)()
            Dim column = If(attribute IsNot Nothing, attribute.Name, prop.Name)
            If column Is Nothing OrElse String.Equals(column, "ID", StringComparison.OrdinalIgnoreCase) OrElse Not columns.Contains(column) Then Continue For
            Yield New KeyValuePair(Of String, PropertyInfo)(column, prop)
        Next
    End Function

    ''' <summary>Fills the properties from the row's reader values.</summary>
    Protected Friend Sub Fill(reader As IDataRecord)
        ' Collects the columns the reader actually returned, so a query that selects only some
        ' columns fills only those properties and leaves the rest as they were.
        Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For i = 0 To reader.FieldCount - 1
            names.Add(reader.GetName(i))
        Next
        ' The key is read apart because _Mapped never yields ID.
        If names.Contains("ID") Then id = Conversion.ToInteger(reader("ID"))
        For Each pair In _Mapped(names)
            pair.Value.SetValue(Me, FromDb(reader(pair.Key), pair.Value.PropertyType))
        Next
        ' Runs last, so a subclass can override what the mapping just set.
        FillExtra(reader)
    End Sub

    ''' <summary>Reads what the column mapping can't (a class overrides it for its special columns).</summary>
    Protected Overridable Sub FillExtra(reader As IDataRecord)
    End Sub

    ''' <summary>Adds column values the mapping can't give (column -> value; only columns the table has are written).</summary>
    Protected Overridable Sub SaveExtra(values As Dictionary(Of String, Object))
    End Sub

    ''' <summary>
    ''' Turns a database value into the property's type. Long goes through Double and CLng, so a
    ''' fractional value is rounded; Decimal also passes through Double. A Byte() property gets
    ''' Nothing unless the value is a byte array. Any other type gets Nothing for DBNull and the raw
    ''' value otherwise.
    ''' </summary>
    Friend Shared Function FromDb(value As Object, type As Type) As Object
        If type Is GetType(String) Then Return Conversion.ToString(value)
        If type Is GetType(Integer) Then Return Conversion.ToInteger(value)
        If type Is GetType(Long) Then Return CLng(Conversion.ToDouble(value))
        If type Is GetType(Double) Then Return Conversion.ToDouble(value)
        If type Is GetType(Decimal) Then Return CDec(Conversion.ToDouble(value))
        If type Is GetType(Boolean) Then Return Conversion.ToBoolean(value)
        If type Is GetType(Date) Then Return Conversion.ToDate(value)
        If type Is GetType(Integer?) Then Return Conversion.ToNullableInteger(value)
        If type Is GetType(Double?) Then Return Conversion.ToNullableDouble(value)
        If type Is GetType(Boolean?) Then Return Conversion.ToNullableBoolean(value)
        If type Is GetType(Date?) Then Return Conversion.ToNullableDate(value)
        If type Is GetType(Byte()) Then Return If(TypeOf value Is Byte(), value, Nothing)
        If value Is DBNull.Value Then Return Nothing
        Return value
    End Function

    ''' <summary>The value as the column's type wants it (Boolean -> 1/0 or "1"/"0", "" -> NULL for a number or date), then ToDb.</summary>
    Friend Shared Function ToColumn(table As String, column As String, value As Object) As Object
        Dim type As Type = Nothing
        SyncLock _tableColumns
            _columnTypes.TryGetValue(table & "." & column, type)
        End SyncLock
        ' The value goes straight to ToDb when the column type is unknown because Columns never
        ' ran for this table, when there is no value, or when it already has the column's exact
        ' type, such as an Integer into an int column.
        If type Is Nothing OrElse value Is Nothing OrElse value Is DBNull.Value OrElse value.GetType() Is type Then Return ToDb(value)
        If type Is GetType(String) Then
            ' A Boolean in a text column is written as "1" or "0". A Date stays a Date so that
            ' ToDb can still turn the null date into NULL.
            If TypeOf value Is Boolean Then Return If(CBool(value), "1", "0")
            If TypeOf value Is Date Then Return ToDb(value)
            Return value.ToString()
        End If
        If type Is GetType(Boolean) Then Return Conversion.ToBoolean(value)
        If type Is GetType(Date) Then Return ToDb(Conversion.ToNullableDate(value))
        ' For numeric columns the value is read as a number, and NULL is written when that gives
        ' none. Integer kinds are rounded with Math.Round, which takes halves to even: "12.6"
        ' becomes 13 and 2.5 becomes 2. Double, Decimal and Single keep the fraction.
        If type Is GetType(Integer) OrElse type Is GetType(Long) OrElse type Is GetType(Short) OrElse type Is GetType(Double) OrElse type Is GetType(Decimal) OrElse type Is GetType(Single) Then
            Dim number = Conversion.ToNullableDouble(value)
            If Not number.HasValue Then Return DBNull.Value
            Return Convert.ChangeType(If(type Is GetType(Double) OrElse type Is GetType(Decimal) OrElse type Is GetType(Single), number.Value, Math.Round(number.Value)), type)
        End If
        Return ToDb(value)
    End Function

    ''' <summary>
    ''' Maps Nothing to DBNull. Any Date from NullDate on, or before 1753-01-01 (the earliest SQL
    ''' Server datetime), also becomes DBNull, so an unset Date.MinValue is stored as NULL.
    ''' </summary>
    Friend Shared Function ToDb(value As Object) As Object
        If value Is Nothing Then Return DBNull.Value
        If TypeOf value Is Date AndAlso (CDate(value) >= DateExtensions.NullDate OrElse CDate(value) < New Date(1753, 1, 1)) Then Return DBNull.Value
        Return value
    End Function

    ''' <summary>Loads the row with the given id; a missing row leaves the defaults (id 0).</summary>
    Protected Sub Load(recordId As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Load(recordId, connection)
        End Using
    End Sub

    Protected Sub Load(recordId As Integer, connection As SqlConnection, Optional transaction As SqlTransaction = Nothing)
        Using command As New SqlCommand("SELECT * FROM " & TableName & " WHERE ID=@id", connection, transaction)
            command.Parameters.AddWithValue("id", recordId)
            Using reader = command.ExecuteReader()
                ' Only the first row is read; when there is no row, the object is untouched.
                If reader.Read() Then Fill(reader)
            End Using
        End Using
    End Sub

    ''' <summary>Inserts the row (id 0, sets id) or updates it. Returns True when it was inserted.</summary>
    Protected Function SaveRecord(by As String) As Boolean
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Return SaveRecord(by, connection)
        End Using
    End Function

    Protected Function SaveRecord(by As String, connection As SqlConnection, Optional transaction As SqlTransaction = Nothing) As Boolean
        ' Loading the column set here also records the column types that ToColumn needs below.
        Dim columns = Record.Columns(connection, TableName, transaction)
        Dim isNew = id = 0
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each pair In _Mapped(columns)
            values(pair.Key) = ToColumn(TableName, pair.Key, pair.Value.GetValue(Me))
        Next
        Dim extra As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        SaveExtra(extra)
        For Each pair In extra
            ' SaveExtra values replace mapped values for the same column; keys the table lacks are
            ' dropped silently.
            If columns.Contains(pair.Key) Then values(pair.Key) = ToColumn(TableName, pair.Key, pair.Value)
        Next
        ' On update the entered stamps are left out, so the original creator and creation time
        ' stay.
        If Not isNew Then values.Remove("enteredBy") : values.Remove("enteredDate")
        For Each stamp In If(isNew, {"enteredBy", "editedBy"}, {"editedBy"})
            ' The user stamps come from by, not from the properties; a Nothing by writes NULL.
            If columns.Contains(stamp) Then values(stamp) = If(CObj(by), DBNull.Value)
        Next
        Using command As New SqlCommand("", connection, transaction)
            Dim names = values.Keys.ToList()
            For i = 0 To names.Count - 1
                ' Every value gets a parameter numbered by its position in values.Keys, date
                ' stamps included, and the SQL finds those numbers through IndexOf after the dates
                ' are removed. Example: keys (notes, editedDate, status) give @p0 to @p2, and the
                ' UPDATE sets notes=@p0, status=@p2 and editedDate=GETDATE().
                command.Parameters.AddWithValue("p" & i, values(names(i)))
            Next
            Dim dates = If(isNew, {"enteredDate", "editedDate"}, {"editedDate"}).Where(Function(c) columns.Contains(c)).ToList()
            names.RemoveAll(Function(n) dates.Contains(n, StringComparer.OrdinalIgnoreCase))
            If isNew Then
                ' SCOPE_IDENTITY() returns the identity made by this INSERT in the same batch, so
                ' the new id comes back in the same round trip.
                command.CommandText = "INSERT INTO " & TableName & " (" & String.Join(", ", names.Select(Function(n) "[" & n & "]").Concat(dates.Select(Function(d) "[" & d & "]"))) & ") VALUES (" &
                    String.Join(", ", names.Select(Function(n) "@p" & values.Keys.ToList().IndexOf(n)).Concat(dates.Select(Function(d) "GETDATE()"))) & "); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)"
                id = CInt(Conversion.ToDouble(command.ExecuteScalar()))
            Else
                command.CommandText = "UPDATE " & TableName & " SET " & String.Join(", ", names.Select(Function(n) "[" & n & "]=@p" & values.Keys.ToList().IndexOf(n)).Concat(dates.Select(Function(d) "[" & d & "]=GETDATE()"))) & " WHERE ID=@id"
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End If
        End Using
        ' Runs on the same connection and transaction once id is known, so work tied to an insert
        ' can use the new id.
        AfterSave(connection, transaction)
        Return isNew
    End Function

    ''' <summary>Writes what belongs to the row in other tables (a class overrides it); runs after the row is saved.</summary>
    Protected Overridable Sub AfterSave(connection As SqlConnection, transaction As SqlTransaction)
    End Sub

    ''' <summary>Deletes the row.</summary>
    Protected Sub DeleteRecord(Optional connection As SqlConnection = Nothing, Optional transaction As SqlTransaction = Nothing)
        ' Without a connection, opens its own and repeats the call on it.
        If connection Is Nothing Then
            Using own As New SqlConnection(Database.ConnectionString)
                own.Open()
                DeleteRecord(own)
            End Using
            Return
        End If
        ' Deletes by the current id and leaves id unchanged, so a later SaveRecord on this object
        ' takes the update path.
        Using command As New SqlCommand("DELETE FROM " & TableName & " WHERE ID=@id", connection, transaction)
            command.Parameters.AddWithValue("id", id)
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>id -> text for a drop-down, from a query whose first two columns are the id and the text.</summary>
    Friend Shared Function ListQuery(sql As String, ParamArray parameters As SqlParameter()) As OrderedDictionary(Of Integer, String)
        Dim result As New OrderedDictionary(Of Integer, String)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        Dim key = Conversion.ToInteger(reader(0))
                        ' Rows are added in query order; a repeated id keeps the text of its first
                        ' row.
                        If Not result.ContainsKey(key) Then result.Add(key, Conversion.ToString(reader(1)))
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Throws InvalidOperationException when rows of the table still point at this record.</summary>
    Protected Sub EnsureUnused(table As String, column As String, what As String)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' A table without the column counts as unused.
            If Not Columns(connection, table).Contains(column) Then Return
            Using command As New SqlCommand("SELECT COUNT(*) FROM " & table & " WHERE " & column & "=@id", connection)
                command.Parameters.AddWithValue("id", id)
                Dim count = Conversion.ToInteger(command.ExecuteScalar())
                ' Example: 3 referring rows with what "prospect" give "It is still used by 3
                ' prospect record(s).".
                If count > 0 Then Throw New InvalidOperationException($"It is still used by {count} {what} record(s).")
            End Using
        End Using
    End Sub

    ''' <summary>The values of the first column of a query that takes @id.</summary>
    Public Shared Function LoadIds(sql As String, key As Long) As List(Of Integer)
        Dim result As New List(Of Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("id", key)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        result.Add(Conversion.ToInteger(reader(0)))
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Replaces the (keyColumn, valueColumn) pairs of a map table for one key.</summary>
    Public Shared Sub SaveIds(table As String, keyColumn As String, valueColumn As String, key As Long, ids As IEnumerable(Of Integer), connection As SqlConnection, transaction As SqlTransaction)
        ' Clears every pair for the key first, then inserts one row per distinct id; Nothing or an
        ' empty list just clears. Example: ids 3, 3, 5 leave two rows. Only a caller's transaction
        ' makes the delete and the inserts stand or fall together.
        Using command As New SqlCommand("DELETE FROM " & table & " WHERE " & keyColumn & "=@key", connection, transaction)
            command.Parameters.AddWithValue("key", key)
            command.ExecuteNonQuery()
        End Using
        For Each value In If(ids, Enumerable.Empty(Of Integer)()).Distinct()
            Using command As New SqlCommand("INSERT INTO " & table & " (" & keyColumn & ", " & valueColumn & ") VALUES (@key, @value)", connection, transaction)
                command.Parameters.AddWithValue("key", key)
                command.Parameters.AddWithValue("value", value)
                command.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>Updates the given columns of one row of a table (columns the table lacks are skipped).</summary>
    Friend Shared Sub UpdateColumns(table As String, key As Long, values As Dictionary(Of String, Object), connection As SqlConnection, transaction As SqlTransaction)
        Dim columns = Record.Columns(connection, table, transaction)
        Dim names = values.Keys.Where(Function(n) columns.Contains(n)).ToList()
        ' No statement runs when no key is a column of the table.
        If names.Count = 0 Then Return
        Using command As New SqlCommand("UPDATE " & table & " SET " & String.Join(", ", names.Select(Function(n, i) "[" & n & "]=@p" & i)) & " WHERE ID=@key", connection, transaction)
            For i = 0 To names.Count - 1
                command.Parameters.AddWithValue("p" & i, ToColumn(table, names(i), values(names(i))))
            Next
            command.Parameters.AddWithValue("key", key)
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
