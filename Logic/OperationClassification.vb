' Maps the OperationClassification lookup table onto the Record base, which loads, saves and
' deletes by TableName. Save and Delete hand the work to that base and then announce the change
' through shared events. Listeners can therefore add, rename or drop the entry without reloading
' the list.
Imports System.Data.SqlClient

''' <summary>A carrier operation classification (lookup). Save and Delete raise the DataEventing events.</summary>
Public Class OperationClassification
    Inherits Record

    ''' <summary>
    ''' The events are Shared, so subscribers attach to the class and hear changes made through
    ''' every instance. The Raise methods are Friend, so only this assembly can raise them.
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
    ''' Record uses this name for its queries.
    ''' </summary>
    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "OperationClassification"
        End Get
    End Property

    Public Property name As String = ""

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>id -> name, by name.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM OperationClassification ORDER BY Name")
    End Function

    Public Sub Save(by As String)
        ' A True result from SaveRecord is treated as a new row and raises Creation; otherwise
        ' Update is raised.
        If SaveRecord(by) Then DataEventing.RaiseCreation(id, name) Else DataEventing.RaiseUpdate(id, name)
    End Sub

    ''' <summary>Deletes the row; throws InvalidOperationException while it is still in use.</summary>
    Public Sub Delete()
        DeleteRecord()
        ' Raised only after DeleteRecord returns, so a delete that throws announces nothing.
        DataEventing.RaiseDeletion(id)
    End Sub
End Class
