' Loads, saves and deletes a client row through the Record base, and keeps the client's prices per
' task in CustomerPricing beside that row. New(id) reads the row and then the prices. Save writes
' the row first, so a new client has its id, then replaces the stored prices, and only then raises
' Creation or Update. Delete checks for service contracts before it removes the row. The
' DataEventing events are Shared, so one handler hears about every client, not about a single
' instance.
Imports System.Data.SqlClient

''' <summary>A client (Customer): its company data, the notification shown for it and its prices per task (CustomerPricing). Save and Delete raise the DataEventing events.</summary>
Public Class Customer
    Inherits Record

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

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "Customer"
        End Get
    End Property

    Public Property name As String = ""
    Public Property address1 As String = ""
    Public Property address2 As String = ""
    Public Property city As String = ""
    Public Property state As String = ""
    Public Property zip As String = ""
    Public Property phone1 As String = ""
    Public Property phone2 As String = ""
    Public Property fax As String = ""
    Public Property email As String = ""
    Public Property website As String = ""
    Public Property DOTNumber As String = ""
    Public Property notes As String = ""
    Public Property clientTypeID As Integer
    Public Property inActive As Boolean
    <Column("HASMAT")>
    Public Property hasmat As Boolean
    Public Property passengerCarrier As Boolean
    Public Property tanker As Boolean
    Public Property notification As String = ""
    Public Property notificationActive As Boolean
    ''' <summary>Task type id -> this client's price (CustomerPricing).</summary>
    <Column>
    Public Property prices As New Dictionary(Of Integer, Double)

    ''' <summary>
    ''' Each call starts from an empty map, so an unsaved client (id 0) has no prices. If the table
    ''' holds two rows for one task, the row read later wins.
    ''' </summary>
    Private Sub _LoadPrices()
        prices = New Dictionary(Of Integer, Double)
        If id = 0 Then Return
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT TaskID, Price FROM CustomerPricing WHERE CustomerID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        prices(Conversion.ToInteger(reader("TaskID"))) = Conversion.ToDouble(reader("Price"))
                    End While
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the whole stored set with the map: all of the client's rows are deleted, then one
    ''' row is inserted per entry, so an empty map clears every price. The id must already be set,
    ''' which SaveRecord does for a new client.
    ''' </summary>
    Private Sub _SavePrices()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("DELETE FROM CustomerPricing WHERE CustomerID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End Using
            For Each pair In prices
                Using command As New SqlCommand("INSERT INTO CustomerPricing (CustomerID, TaskID, Price) VALUES (@id, @taskId, @price)", connection)
                    command.Parameters.AddWithValue("id", id)
                    command.Parameters.AddWithValue("taskId", pair.Key)
                    command.Parameters.AddWithValue("price", pair.Value)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Prices are read after Load because _LoadPrices queries by the id that Load sets.
    ''' </summary>
    Public Sub New(id As Integer)
        Load(id)
        _LoadPrices()
    End Sub

    ''' <summary>id -> name, by name.</summary>
    Public Shared Function ListAll() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM Customer ORDER BY Name")
    End Function

    Public Sub Save(by As String)
        ' SaveRecord's result tells a new row from an update and picks the event that is raised
        ' once the prices are stored as well.
        Dim isNew = SaveRecord(by)
        _SavePrices()
        If isNew Then DataEventing.RaiseCreation(id, name) Else DataEventing.RaiseUpdate(id, name)
    End Sub

    ''' <summary>Deletes the row; throws InvalidOperationException while it is still in use.</summary>
    Public Sub Delete()
        ' The check runs before DeleteRecord, so a client that still has a contract keeps its row
        ' and no Deletion event is raised.
        EnsureUnused("ServiceContract", "CustomerID", "contract")
        DeleteRecord()
        DataEventing.RaiseDeletion(id)
    End Sub
End Class
