' Owns a contract's ContractServiceMap rows and the service-items tab's ServiceContract columns.
' LoadItems reads the rows on its own connection. SaveItems replaces them in the caller's
' transaction by deleting all of the contract's rows and then inserting the given items in order.
' Both handle a ContractServiceMap without EditedBy and EditedDate: LoadItems then returns empty
' editor fields, and SaveItems inserts only the id and the checked flag. ServiceContract.Save and
' Delete reuse SaveItems, and _SaveServiceItems pairs it with an UpdateColumns call for the tab's
' other fields.
Imports System.Data.SqlClient

''' <summary>
''' The service-items tab's part of a contract: its service items (ContractServiceMap: ServiceItemID, Checked,
''' EditedBy, EditedDate), overnight needs, SuperVision client id and Google Analytics tag.
''' </summary>
Public Class ServiceContractServiceItems

    ''' <summary>
    ''' Same shape as ServiceContract.ServiceItemData, which is copied into and out of this type.
    ''' </summary>
    Public Class ServiceItemData
        Public Property id As Integer
        Public Property Checked As Boolean
        Public Property EditedBy As String = ""
        Public Property EditedDate As String = ""
    End Class

    ''' <summary>
    ''' Public backing field of serviceItems; _SaveServiceItems reads the field directly.
    ''' </summary>
    Public _serviceItems As New List(Of ServiceItemData)
    Public Property overnightNeeded As String = ""
    Public Property overnightBillable As String = ""
    Public Property SuperVisionClientId As String = ""
    Public Property GoogleAnalyticsTag As String = ""

    Public Property serviceItems As List(Of ServiceItemData)
        Get
            Return _serviceItems
        End Get
        Set(value As List(Of ServiceItemData))
            _serviceItems = value
        End Set
    End Property

    ''' <summary>Writes the items and the tab's contract columns for the contract.</summary>
    Public Sub _SaveServiceItems(contractId As Long, by As String, connection As SqlConnection, transaction As SqlTransaction)
        ' Items are written first and the columns second, both in the caller's transaction, so a
        ' rollback undoes both.
        SaveItems(contractId, by, _serviceItems, connection, transaction)
        ' A blank SuperVision client id is stored as Nothing and any other value is trimmed; the
        ' other three values are written as given.
        Record.UpdateColumns("ServiceContract", contractId, New Dictionary(Of String, Object) From {
            {"overnightNeeded", overnightNeeded}, {"overnightBillable", overnightBillable},
            {"SuperVisionClientId", If(String.IsNullOrWhiteSpace(SuperVisionClientId), Nothing, SuperVisionClientId.Trim)},
            {"GoogleAnalyticsTag", GoogleAnalyticsTag}}, connection, transaction)
    End Sub

    ''' <summary>
    ''' Opens its own connection, so it cannot take part in a caller's transaction.
    ''' </summary>
    Friend Shared Function LoadItems(contractId As Long) As List(Of ServiceItemData)
        Dim result As New List(Of ServiceItemData)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            ' ORDER BY ID returns the rows in a fixed order, by the map row's own ID.
            Using command As New SqlCommand("SELECT * FROM ContractServiceMap WHERE ServiceContractID=@id ORDER BY ID", connection)
                command.Parameters.AddWithValue("id", contractId)
                Using reader = command.ExecuteReader()
                    ' The result's column names are read once, so a table without EditedBy or
                    ' EditedDate still loads; the lookup ignores case.
                    Dim names = Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader.GetName(i)).ToList()
                    Dim has = Function(name As String) names.Contains(name, StringComparer.OrdinalIgnoreCase)
                    While reader.Read()
                        ' Example: a row from a table with EditedDate gets the date formatted by
                        ' Conversion.ToString; without those columns, both editor fields are "".
                        result.Add(New ServiceItemData With {
                            .id = Conversion.ToInteger(reader("ServiceItemID")),
                            .Checked = Conversion.ToBoolean(reader("Checked")),
                            .EditedBy = If(has("EditedBy"), Conversion.ToString(reader("EditedBy")), ""),
                            .EditedDate = If(has("EditedDate"), Conversion.ToString(Conversion.ToDate(reader("EditedDate"))), "")})
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Replaces the contract's items; an item without an editor is stamped with by and now.</summary>
    Friend Shared Sub SaveItems(contractId As Long, by As String, items As IEnumerable(Of ServiceItemData), connection As SqlConnection, transaction As SqlTransaction)
        ' The column list, read inside the transaction, decides whether the editor columns are
        ' written.
        Dim columns = Record.Columns(connection, "ContractServiceMap", transaction)
        ' Delete-then-insert removes items that are missing from the list and turns duplicate list
        ' entries into duplicate rows.
        Using command As New SqlCommand("DELETE FROM ContractServiceMap WHERE ServiceContractID=@id", connection, transaction)
            command.Parameters.AddWithValue("id", contractId)
            command.ExecuteNonQuery()
        End Using
        ' Both columns must exist; if only one exists, neither is written.
        Dim stamped = columns.Contains("EditedBy") AndAlso columns.Contains("EditedDate")
        For Each item In items
            ' Only the column list is built by concatenation; every value goes in as a parameter.
            Using command As New SqlCommand("INSERT INTO ContractServiceMap (ServiceContractID, ServiceItemID, Checked" & If(stamped, ", EditedBy, EditedDate", "") & ") VALUES (@id, @item, @checked" & If(stamped, ", @by, @date", "") & ")", connection, transaction)
                command.Parameters.AddWithValue("id", contractId)
                command.Parameters.AddWithValue("item", item.id)
                command.Parameters.AddWithValue("checked", item.Checked)
                If stamped Then
                    ' An item with no EditedBy counts as newly edited and gets by (or "" when by
                    ' is Nothing) plus the current time. An item with an editor keeps that editor
                    ' and its EditedDate text, parsed by Conversion.ToDate, even when by is a
                    ' different name.
                    Dim fresh = String.IsNullOrEmpty(item.EditedBy)
                    command.Parameters.AddWithValue("by", If(fresh, If(by, ""), item.EditedBy))
                    command.Parameters.AddWithValue("date", Record.ToDb(If(fresh, Date.Now, Conversion.ToDate(item.EditedDate))))
                End If
                command.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Class
