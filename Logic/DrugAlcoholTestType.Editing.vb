' Extends the test type with columns read on demand. _Detail loads the whole row once into a
' case-insensitive dictionary and answers later reads from it. Setters go through _SetDetail,
' which loads first so the edit stays in the cache. Save inserts a new row by name to get an id,
' writes the core properties and the cached details through Record.UpdateColumns, clears the cache
' and raises Creation or Update. Delete refuses while tests still use the type and raises Deletion
' afterwards.
Imports System.Data.SqlClient

''' <summary>
''' More of DrugAlcoholTestType: what the desktop type entry screen edits (description, the billed task type, who
''' entered/edited it), saving, deleting, the list of all types and the DataEventing events.
''' </summary>
Partial Public Class DrugAlcoholTestType

    ''' <summary>
    ''' The events are Shared, so one handler hears about every type. Only code in this assembly can
    ''' raise them, through the Friend subs, and Save and Delete raise them after their database
    ''' work is done.
    ''' </summary>
    Public Class DataEventing
        Public Shared Event Creation(id As Integer, name As String)
        Public Shared Event Deletion(id As Integer)
        Public Shared Event Update(id As Integer, name As String)

        Friend Shared Sub RaiseCreation(id As Integer, name As String)
            RaiseEvent Creation(id, name)
        End Sub
        Friend Shared Sub RaiseDeletion(id As Integer)
            RaiseEvent Deletion(id)
        End Sub
        Friend Shared Sub RaiseUpdate(id As Integer, name As String)
            RaiseEvent Update(id, name)
        End Sub
    End Class

    ''' <summary>
    ''' Nothing means the row has not been read yet; Save sets it back to Nothing so the next read
    ''' reloads.
    ''' </summary>
    Private _details As Dictionary(Of String, Object)

    Public Sub New()
    End Sub

    ''' <summary>The row's other columns, read on first use (an unsaved type has none).</summary>
    Private Function _Detail(column As String) As Object
        ' Loads at most once per cache. For id 0, or an id with no row, the dictionary stays empty
        ' and every getter receives Nothing.
        If _details Is Nothing Then
            _details = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            If id > 0 Then
                Using connection As New SqlConnection(Database.ConnectionString)
                    connection.Open()
                    Using command As New SqlCommand("SELECT * FROM DrugAlcoholTestType WHERE ID=@id", connection)
                        command.Parameters.AddWithValue("id", id)
                        Using reader = command.ExecuteReader()
                            If reader.Read() Then
                                For i = 0 To reader.FieldCount - 1
                                    _details(reader.GetName(i)) = reader.GetValue(i)
                                Next
                            End If
                        End Using
                    End Using
                End Using
            End If
        End If
        ' A column the row lacks yields Nothing, which the getters pass to Conversion.
        Dim value As Object = Nothing
        _details.TryGetValue(column, value)
        Return value
    End Function

    Private Sub _SetDetail(column As String, value As Object)
        ' Loading first creates the dictionary and fills it with the stored row. The new value
        ' then replaces the stored one, and a later first read cannot load over it.
        _Detail(column)
        _details(column) = value
    End Sub

    Public Property description As String
        Get
            Return Conversion.ToString(_Detail("Description"))
        End Get
        Set(value As String)
            _SetDetail("Description", value)
        End Set
    End Property

    Public Property contactTaskTypeId As Integer
        Get
            Return Conversion.ToInteger(_Detail("ContactTaskTypeID"))
        End Get
        Set(value As Integer)
            ' Saved as given, so 0 is written as 0, not as NULL.
            _SetDetail("ContactTaskTypeID", value)
        End Set
    End Property

    ''' <summary>
    ''' Set only by Save, on the first insert.
    ''' </summary>
    Public ReadOnly Property enteredBy As String
        Get
            Return Conversion.ToString(_Detail("EnteredBy"))
        End Get
    End Property

    Public ReadOnly Property enteredDate As Date
        Get
            Return Conversion.ToDate(_Detail("EnteredDate"))
        End Get
    End Property

    Public ReadOnly Property editedBy As String
        Get
            Return Conversion.ToString(_Detail("EditedBy"))
        End Get
    End Property

    Public ReadOnly Property editedDate As Date
        Get
            Return Conversion.ToDate(_Detail("EditedDate"))
        End Get
    End Property

    ''' <summary>id -> name of every type, by name.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return Record.ListQuery("SELECT ID, Name FROM DrugAlcoholTestType ORDER BY Name")
    End Function

    Public Sub Save(by As String)
        ' Taken before the insert changes id, so the audit values and the event still know the
        ' type was new.
        Dim isNew = id = 0
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            If isNew Then
                ' Only Name is inserted here to get the identity; every other column is written by
                ' UpdateColumns just below.
                Using command As New SqlCommand("INSERT INTO DrugAlcoholTestType (Name) VALUES (@name); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", connection)
                    command.Parameters.AddWithValue("name", If(name, ""))
                    id = CInt(Conversion.ToDouble(command.ExecuteScalar()))
                End Using
            End If
            ' EditedDate and EnteredDate come from this machine's clock through Date.Now.
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"Name", name}, {"IsDrugTest", isDrugTest}, {"IsTestDOT", isTestDOT}, {"i3Name", i3PackageCode},
                {"Description", description}, {"ContactTaskTypeID", contactTaskTypeId}, {"EditedBy", by}, {"EditedDate", Date.Now}}
            If isNew Then
                values("EnteredBy") = by
                values("EnteredDate") = Date.Now
            End If
            ' No transaction is passed, so the insert and this update are committed separately.
            Record.UpdateColumns("DrugAlcoholTestType", id, values, connection, Nothing)
        End Using
        _details = Nothing
        ' Raised after the connection is closed, so handlers that read the type see the saved
        ' values.
        If isNew Then DataEventing.RaiseCreation(id, name) Else DataEventing.RaiseUpdate(id, name)
    End Sub

    ''' <summary>Deletes the type; throws InvalidOperationException while tests of the type exist.</summary>
    Public Sub Delete()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Tests reference a type by TestTypeID, so the delete goes ahead only when this count
            ' is 0.
            Using command As New SqlCommand("SELECT COUNT(*) FROM DrugAlcoholTest WHERE TestTypeID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                Dim count = Conversion.ToInteger(command.ExecuteScalar())
                If count > 0 Then Throw New InvalidOperationException($"It is still used by {count} drug & alcohol test record(s).")
            End Using
            Using command As New SqlCommand("DELETE FROM DrugAlcoholTestType WHERE ID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End Using
        End Using
        ' Reached only when the DELETE ran without throwing.
        DataEventing.RaiseDeletion(id)
    End Sub
End Class
