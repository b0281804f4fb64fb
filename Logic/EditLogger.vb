' Writes one EditLog row for each field change of a single item. The editor, the item name and the
' id are fixed when the logger is built, and each row takes its time from the server's GETDATE().
' The first logged change opens a connection that later calls reuse until Dispose closes it, so a
' logger belongs in a Using block. LogIfChanged compares both values through the same text
' conversion that the row stores.
Imports System.Data.SqlClient

''' <summary>Writes field changes of one item to EditLog (EditDate, EditBy, Item, ItemID, FieldName, OldValue, NewValue).</summary>
Public Class EditLogger
    Implements IDisposable

    Private ReadOnly _editBy As String
    Private ReadOnly _item As String
    Private ReadOnly _itemId As Long
    Private _connection As SqlConnection

    Public Sub New(editBy As String, item As String, itemId As Long)
        _editBy = editBy
        _item = item
        _itemId = itemId
    End Sub

    ''' <summary>Logs the change of one field.</summary>
    Public Sub LogChange(fieldName As String, oldValue As Object, newValue As Object)
        ' The connection is opened lazily, so a logger that records no change never touches the
        ' database.
        If _connection Is Nothing Then
            _connection = New SqlConnection(Database.ConnectionString)
            _connection.Open()
        End If
        Using command As New SqlCommand("INSERT INTO EditLog (EditDate, EditBy, Item, ItemID, FieldName, OldValue, NewValue) VALUES (GETDATE(), @EditBy, @Item, @ItemID, @FieldName, @OldValue, @NewValue)", _connection)
            command.Parameters.AddWithValue("EditBy", If(_editBy, ""))
            command.Parameters.AddWithValue("Item", If(_item, ""))
            command.Parameters.AddWithValue("ItemID", _itemId)
            command.Parameters.AddWithValue("FieldName", If(fieldName, ""))
            command.Parameters.AddWithValue("OldValue", _Text(oldValue))
            command.Parameters.AddWithValue("NewValue", _Text(newValue))
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Logs the field only when its value changed.</summary>
    Public Sub LogIfChanged(fieldName As String, oldValue As Object, newValue As Object)
        If _Text(oldValue) <> _Text(newValue) Then LogChange(fieldName, oldValue, newValue)
    End Sub

    Private Shared Function _Text(value As Object) As String
        ' Dates are compared and stored as days only, so a change in time of day alone is neither
        ' detected nor logged.
        If TypeOf value Is Date Then Return DateExtensions.Format(CDate(value), "MM/dd/yyyy")
        Return Conversion.ToString(value)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _connection?.Dispose()
        _connection = Nothing
    End Sub
End Class
