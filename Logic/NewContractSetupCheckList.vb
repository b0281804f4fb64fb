' Loads all checklist rows of one contract into memory keyed by TitleID, lets callers read and
' edit steps there, and writes back only the steps edited since the last save. UpdateItem changes
' the item and also marks its TitleID as changed. SaveChanges walks those marked TitleIDs,
' replaces each row in the table, and then clears the marks. Nothing reaches the database unless
' UpdateItem ran before SaveChanges, and GetItem should be guarded by HasItem.
Imports System.Data.SqlClient

''' <summary>
''' The new-contract setup checklist of a contract: one row per step (NewContractSetupCheckList: ContractID, TitleID,
''' Complete, Comments, StaffID, NA, CompletedBy, CompletedDate). UpdateItem records an edit, SaveChanges writes the edited steps.
''' </summary>
Public Class NewContractSetupCheckList

    ''' <summary>
    ''' Until a step is completed, completedDate holds DateExtensions.NullDate, and comments and
    ''' completedBy hold empty strings rather than Nothing.
    ''' </summary>
    Public Class ChecklistItem
        Public Property titleId As Integer
        Public Property complete As Boolean
        Public Property comments As String = ""
        Public Property staffID As Long
        Public Property NA As Boolean
        Public Property completedBy As String = ""
        Public Property completedDate As Date = DateExtensions.NullDate
    End Class

    ''' <summary>
    ''' One entry per TitleID. If the table holds two rows for the same TitleID, the row read last
    ''' wins.
    ''' </summary>
    Private ReadOnly _items As New Dictionary(Of Integer, ChecklistItem)
    ''' <summary>
    ''' TitleIDs edited since the last SaveChanges. It is a set, so a step edited several times is
    ''' still written once.
    ''' </summary>
    Private ReadOnly _changed As New HashSet(Of Integer)

    Public Sub New(contractId As Integer)
        ' A non-positive id leaves the list empty without touching the database. UpdateItem and
        ' SaveChanges still work on such a list.
        If contractId <= 0 Then Return
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Using command As New SqlCommand("SELECT * FROM NewContractSetupCheckList WHERE ContractID=@id", connection)
                command.Parameters.AddWithValue("id", contractId)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        Dim item As New ChecklistItem With {
                            .titleId = Conversion.ToInteger(reader("TitleID")),
                            .complete = Conversion.ToBoolean(reader("Complete")),
                            .comments = Conversion.ToString(reader("Comments")),
                            .staffID = CLng(Conversion.ToDouble(reader("StaffID"))),
                            .NA = Conversion.ToBoolean(reader("NA")),
                            .completedBy = Conversion.ToString(reader("CompletedBy")),
                            .completedDate = Conversion.ToDate(reader("CompletedDate"))}
                        ' The indexer is used rather than Add, so a repeated TitleID overwrites
                        ' the earlier row instead of throwing.
                        _items(item.titleId) = item
                    End While
                End Using
            End Using
        End Using
    End Sub

    Public Function HasItem(titleId As Integer) As Boolean
        Return _items.ContainsKey(titleId)
    End Function

    Public Function GetItem(titleId As Integer) As ChecklistItem
        ' Throws KeyNotFoundException for a step that was neither loaded nor updated.
        Return _items(titleId)
    End Function

    ''' <summary>Records the step's state; a step that becomes complete is stamped with the current user and time.</summary>
    Public Sub UpdateItem(titleId As Integer, complete As Boolean, comments As String, staffID As Long, NA As Boolean)
        Dim item As ChecklistItem = Nothing
        ' A step missing from the database is created here, so SaveChanges will insert it as a new
        ' row.
        If Not _items.TryGetValue(titleId, item) Then
            item = New ChecklistItem With {.titleId = titleId}
            _items(titleId) = item
        End If
        ' Stamps only on the change from incomplete to complete. Saving an already complete step
        ' again keeps its original completer and date. Passing complete = False clears both.
        If complete AndAlso Not item.complete Then
            ' With no signed-in user, the completer is an empty string.
            item.completedBy = If(User.current?.username, "")
            item.completedDate = Date.Now
        ElseIf Not complete Then
            item.completedBy = ""
            item.completedDate = DateExtensions.NullDate
        End If
        item.complete = complete
        item.comments = If(comments, "")
        item.staffID = staffID
        item.NA = NA
        _changed.Add(titleId)
    End Sub

    ''' <summary>Writes the steps changed by UpdateItem.</summary>
    Public Sub SaveChanges(contractId As Integer)
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            For Each titleId In _changed
                Dim item = _items(titleId)
                ' Delete followed by insert replaces the row whether or not it existed before.
                Using command As New SqlCommand("DELETE FROM NewContractSetupCheckList WHERE ContractID=@id AND TitleID=@title; " &
                    "INSERT INTO NewContractSetupCheckList (ContractID, TitleID, Complete, Comments, StaffID, NA, CompletedBy, CompletedDate) VALUES (@id, @title, @complete, @comments, @staff, @na, @by, @date)", connection)
                    command.Parameters.AddWithValue("id", contractId)
                    command.Parameters.AddWithValue("title", titleId)
                    command.Parameters.AddWithValue("complete", item.complete)
                    command.Parameters.AddWithValue("comments", item.comments)
                    command.Parameters.AddWithValue("staff", item.staffID)
                    command.Parameters.AddWithValue("na", item.NA)
                    command.Parameters.AddWithValue("by", item.completedBy)
                    command.Parameters.AddWithValue("date", Record.ToDb(item.completedDate))
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
        ' Reached only after every marked step was written.
        _changed.Clear()
    End Sub
End Class
