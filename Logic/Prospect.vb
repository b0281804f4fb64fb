' Maps the Prospect table onto the Record base and adds the list of wanted service items, which
' lives in a separate table. The id constructor loads the record through the base and, when a row
' was found, loads its service items too. Save writes the record and then replaces all of its
' service-item rows inside one transaction, so both commit or neither does.
Imports System.Data.SqlClient

''' <summary>
''' A sales prospect (Prospect) with the terms offered to it on the new-client tab and the service items it
''' wants (ProspectServiceMap: ProspectID, ServiceItemID, Checked, EditedBy, EditedDate).
''' </summary>
Public Class Prospect
    Inherits Record

    ''' <summary>
    ''' An empty EditedBy marks an item that has not been stamped yet. Save then stamps it with the
    ''' saver's name and the current time.
    ''' </summary>
    Public Class ServiceItemData
        Public Property id As Integer
        Public Property Checked As Boolean
        Public Property EditedBy As String = ""
        Public Property EditedDate As Date = DateExtensions.NullDate
    End Class

    Protected Overrides ReadOnly Property TableName As String
        Get
            Return "Prospect"
        End Get
    End Property

    Public Property name As String = ""
    Public Property soldByID As Integer
    Public Property sourceID As Integer
    Public Property PartnerAgreementID As Integer
    Public Property reference As String = ""
    Public Property billPeriodID As Integer
    Public Property bmsFee As Double
    Public Property hourlyRate As Double
    Public Property paidAmountAtSigning As Double
    Public Property billingStartDate As Date = DateExtensions.NullDate
    Public Property MinTermExpire As Date = DateExtensions.NullDate
    Public Property creditCardAuth As String = ""
    Public Property mileageBillFrom As String = ""
    Public Property splitMileageWith As String = ""
    Public Property projectedMilesPerVisit As Double
    Public Property billingPOC As String = ""
    Public Property derName As String = ""
    Public Property derEmail As String = ""
    Public Property derTitle As String = ""
    Public Property derPhone As String = ""
    <Column>
    Public Property serviceItems As New List(Of ServiceItemData)

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
        ' An id still at 0 after Load means no record was found, so the service items are not
        ' queried.
        If Me.id = 0 Then Return
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT ServiceItemID, Checked, EditedBy, EditedDate FROM ProspectServiceMap WHERE ProspectID=@id", connection)
                command.Parameters.AddWithValue("id", id)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        serviceItems.Add(New ServiceItemData With {.id = Conversion.ToInteger(reader(0)), .Checked = Conversion.ToBoolean(reader(1)),
                                         .EditedBy = Conversion.ToString(reader(2)), .EditedDate = Conversion.ToDate(reader(3))})
                    End While
                End Using
            End Using
        End Using
    End Sub

    Public Sub Save(by As String)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                ' Runs on the same connection and transaction as the map rewrite. The inserts
                ' below use id after this call, so for a new prospect they rely on it being set
                ' here.
                SaveRecord(by, connection, transaction)
                ' Deletes every row before re-inserting the list, so an item removed from
                ' serviceItems disappears from the table.
                Using command As New SqlCommand("DELETE FROM ProspectServiceMap WHERE ProspectID=@id", connection, transaction)
                    command.Parameters.AddWithValue("id", id)
                    command.ExecuteNonQuery()
                End Using
                For Each item In serviceItems
                    Using command As New SqlCommand("INSERT INTO ProspectServiceMap (ProspectID, ServiceItemID, Checked, EditedBy, EditedDate) VALUES (@id, @item, @checked, @by, @date)", connection, transaction)
                        command.Parameters.AddWithValue("id", id)
                        command.Parameters.AddWithValue("item", item.id)
                        command.Parameters.AddWithValue("checked", item.Checked)
                        ' For example, an item with an empty EditedBy saved by "ann" is stored
                        ' with "ann" and the current time. An item already stamped keeps its own
                        ' name and date.
                        command.Parameters.AddWithValue("by", If(String.IsNullOrEmpty(item.EditedBy), If(by, ""), item.EditedBy))
                        command.Parameters.AddWithValue("date", ToDb(If(String.IsNullOrEmpty(item.EditedBy), Date.Now, item.EditedDate)))
                        command.ExecuteNonQuery()
                    End Using
                Next
                ' If any step throws before this line, disposing the uncommitted transaction rolls
                ' it back.
                transaction.Commit()
            End Using
        End Using
    End Sub
End Class
