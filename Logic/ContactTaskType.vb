' Keeps a billable task type and its prices. The row itself goes through the Record base, with
' FillExtra and SaveExtra converting BillableAmount between NULL and NaN; the per-state prices
' live in CustomerContactTaskPricingByState, are loaded by both constructors and are rewritten
' after each save. Two shared queries give a customer's rate and the QuickBooks item name without
' loading a record, and each save or delete fires a DataEventing event.
Imports System.Data.SqlClient

''' <summary>A billable task done for clients (ContactTaskType): default price, QuickBooks item and prices by state. Save and Delete raise the DataEventing events.</summary>
Public Class ContactTaskType
    Inherits Record

    Public Class DataEventing
        Public Shared Event Creation(id As Integer, name As String)
        Public Shared Event Deletion(id As Integer)
        Public Shared Event Update(id As Integer, name As String)

        ''' <summary>
        ''' Friend, so only this assembly can fire these shared events.
        ''' </summary>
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
            Return "ContactTaskType"
        End Get
    End Property

    Public Property name As String = ""
    Public Property description As String = ""
    ''' <summary>The default price; NaN when there is none.</summary>
    <Column>
    Public Property billableAmount As Double = Double.NaN
    Public Property qbItemName As String = ""
    Public Property driverPreQual As Boolean
    ''' <summary>State -> price for this task (NaN when the state has none); rows of CustomerContactTaskPricingByState without an MVR type.</summary>
    <Column>
    Public Property statePrices As New Dictionary(Of String, Double)

    Protected Overrides Sub FillExtra(reader As IDataRecord)
        ' A NULL BillableAmount becomes NaN, the class's mark for no default price; SaveExtra
        ' reverses it.
        Dim amount = Conversion.ToNullableDouble(reader("BillableAmount"))
        billableAmount = If(amount.HasValue, amount.Value, Double.NaN)
    End Sub

    Protected Overrides Sub SaveExtra(values As Dictionary(Of String, Object))
        ' NaN is stored as Nothing rather than as a double, so no NaN value reaches the column.
        values("BillableAmount") = If(Double.IsNaN(billableAmount), Nothing, CObj(billableAmount))
    End Sub

    Private Sub _LoadStatePrices()
        Dim prices As New Dictionary(Of String, Double)
        ' Every state of Logic.State.List starts at NaN, so each has a key even with no row; a
        ' state found in the table but missing from that list is still added by the loop below.
        For Each state In Logic.State.List()
            prices(state) = Double.NaN
        Next
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Only rows whose stateType is NULL or empty belong here; rows with a type are left
            ' out.
            Using command As New SqlCommand("SELECT State, Price FROM CustomerContactTaskPricingByState WHERE TaskID=@id AND ISNULL(stateType,'')=''", connection)
                command.Parameters.AddWithValue("id", id)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        Dim price = Conversion.ToNullableDouble(reader("Price"))
                        ' A NULL price also becomes NaN, so a missing row and a NULL row look the
                        ' same to callers.
                        prices(Conversion.ToString(reader("State"))) = If(price.HasValue, price.Value, Double.NaN)
                    End While
                End Using
            End Using
        End Using
        statePrices = prices
    End Sub

    Private Sub _SaveStatePrices()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' Clears this task's untyped rows before inserting the current set; rows with a
            ' stateType are untouched.
            Using command As New SqlCommand("DELETE FROM CustomerContactTaskPricingByState WHERE TaskID=@id AND ISNULL(stateType,'')=''", connection)
                command.Parameters.AddWithValue("id", id)
                command.ExecuteNonQuery()
            End Using
            ' NaN entries are not inserted, so setting a state to NaN removes its price on save.
            For Each pair In statePrices.Where(Function(p) Not Double.IsNaN(p.Value))
                Using command As New SqlCommand("INSERT INTO CustomerContactTaskPricingByState (TaskID, State, Price) VALUES (@id, @state, @price)", connection)
                    command.Parameters.AddWithValue("id", id)
                    command.Parameters.AddWithValue("state", pair.Key)
                    command.Parameters.AddWithValue("price", pair.Value)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>The customer's price for the task (CustomerPricing), else the task's default price (0 when none).</summary>
    Public Shared Function GetRate(taskTypeId As Integer, customerId As Integer) As Double
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' ISNULL takes the first CustomerPricing price when such a row exists with a non-NULL
            ' Price, else the task's BillableAmount. Example: no customer row and a BillableAmount
            ' of 45 give 45.
            Using command As New SqlCommand("SELECT ISNULL((SELECT TOP 1 Price FROM CustomerPricing WHERE TaskID=@taskId AND CustomerID=@customerId), (SELECT BillableAmount FROM ContactTaskType WHERE ID=@taskId))", connection)
                command.Parameters.AddWithValue("taskId", taskTypeId)
                command.Parameters.AddWithValue("customerId", customerId)
                Return Conversion.ToDouble(command.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>The task's QuickBooks item name, 'NA' when it has none.</summary>
    Public Shared Function GetQBItemName(taskTypeId As Integer) As String
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT ISNULL(QBItemName,'NA') FROM ContactTaskType WHERE ID=@taskId", connection)
                command.Parameters.AddWithValue("taskId", taskTypeId)
                Dim name = Conversion.ToString(command.ExecuteScalar())
                ' ISNULL covers a NULL column; this line also turns an empty name into NA.
                Return If(name = "", "NA", name)
            End Using
        End Using
    End Function

    Public Sub New()
        _LoadStatePrices()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
        _LoadStatePrices()
    End Sub

    ''' <summary>id -> name, by name.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM ContactTaskType ORDER BY Name")
    End Function

    Public Sub Save(by As String)
        ' SaveRecord runs first so the prices are written under the id as it stands after the
        ' save; the events fire only once both writes succeed.
        Dim isNew = SaveRecord(by)
        _SaveStatePrices()
        If isNew Then DataEventing.RaiseCreation(id, name) Else DataEventing.RaiseUpdate(id, name)
    End Sub

    ''' <summary>Deletes the row; throws InvalidOperationException while it is still in use.</summary>
    Public Sub Delete()
        ' Refuses while any ServiceContract row holds this id in ContactTaskTypeID; in that case
        ' nothing is deleted and no event fires.
        EnsureUnused("ServiceContract", "ContactTaskTypeID", "contract")
        DeleteRecord()
        DataEventing.RaiseDeletion(id)
    End Sub
End Class
