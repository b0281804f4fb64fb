Imports System.Data.SqlClient

''' <summary>A service item that contracts can include (ContractServiceItems); items with a category are the services, the others are categories. Save and Delete raise the DataEventing events.</summary>
Public Class ContractServiceItem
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
            Return "ContractServiceItems"
        End Get
    End Property

    Public Property name As String = ""
    <Column("InternalCode")>
    Public Property code As String = ""
    Public Property description As String = ""
    Public Property categoryId As Integer
    Public Property customerContactTypeId As Integer
    Public Property frequencyInDays As Integer
    Public Property BillableMileageItem As Boolean
    Public Property orderBy As Integer?
    Public Property HideOnReport As Boolean

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>id -> name, by name.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM ContractServiceItems ORDER BY Name")
    End Function

    ''' <summary>id -> name of the service items that belong to a category (not the categories themselves).</summary>
    Public Shared Function ListNonCategories() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM ContractServiceItems WHERE ISNULL(CategoryId,0)<>0 ORDER BY Name")
    End Function

    Public Sub Save(by As String)
        If SaveRecord(by) Then DataEventing.RaiseCreation(id, name) Else DataEventing.RaiseUpdate(id, name)
    End Sub

    ''' <summary>Deletes the row; throws InvalidOperationException while it is still in use.</summary>
    Public Sub Delete()
        EnsureUnused("ServiceContract", "ContractServiceItemID", "contract")
        DeleteRecord()
        DataEventing.RaiseDeletion(id)
    End Sub
End Class
