' Loads, saves and deletes a client-contact type through the Record base and announces each change
' through Shared DataEventing events, which a handler receives for every type. Save raises
' Creation or Update after the row is written. Delete first refuses a type that a client contact
' still uses.
Imports System.Data.SqlClient

''' <summary>A kind of client contact (lookup); the quick* flags offer it as a quick task. Save and Delete raise the DataEventing events.</summary>
Public Class CustomerContactType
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
            Return "CustomerContactType"
        End Get
    End Property

    Public Property name As String = ""
    Public Property description As String = ""
    Public Property mileageTaskTypeId As Integer
    Public Property quickEmailTask As Boolean
    Public Property quickPhoneTask As Boolean
    Public Property quickMvrTask As Boolean
    Public Property quickComplianceCheckTask As Boolean

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    ''' <summary>id -> name, by name.</summary>
    Public Shared Function List() As OrderedDictionary(Of Integer, String)
        Return ListQuery("SELECT ID, Name FROM CustomerContactType ORDER BY Name")
    End Function

    Public Sub Save(by As String)
        ' SaveRecord returning True means a new row was inserted, which selects Creation over
        ' Update.
        If SaveRecord(by) Then DataEventing.RaiseCreation(id, name) Else DataEventing.RaiseUpdate(id, name)
    End Sub

    ''' <summary>Deletes the row; throws InvalidOperationException while it is still in use.</summary>
    Public Sub Delete()
        ' A type still referenced by CustomerContact.ContactTypeID stops the delete here, before
        ' any row is removed or any event is raised.
        EnsureUnused("CustomerContact", "ContactTypeID", "client contact")
        DeleteRecord()
        DataEventing.RaiseDeletion(id)
    End Sub
End Class
