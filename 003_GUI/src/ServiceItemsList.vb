''' <summary>
''' The service items a contract or prospect takes: every service item as a checked list; each item keeps who last
''' changed its check and when. Items named in DisabledItems can't be changed here.
''' </summary>
Public Class ServiceItemsList
    Inherits UserControl

    ''' <summary>
    ''' EditedBy and EditedDate keep "" and NullDate until a user's click stamps them in
    ''' lstItems_ItemCheck.
    ''' </summary>
    Public Class ServiceItemData
        Public Property Id As Integer
        Public Property Checked As Boolean
        Public Property EditedBy As String = ""
        Public Property EditedDate As Date = Logic.DateExtensions.NullDate
    End Class

    Friend WithEvents lstItems As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
    ''' <summary>
    ''' Keyed by item id: the data last given to Items plus each item clicked since; items neither
    ''' given nor clicked have no entry.
    ''' </summary>
    Private _items As New Dictionary(Of Integer, ServiceItemData)
    Private _loading As Boolean

    Public Property DisabledItems As New List(Of String)

    Sub New()
        Me.Controls.Add(lstItems)
        For Each item In Logic.ContractServiceItem.ListNonCategories()
            lstItems.Items.Add(New ListItem(item.Value, item.Key))
        Next
    End Sub

    ''' <summary>Every listed item with its check; setting it checks the items given as checked.</summary>
    Public Property Items As List(Of ServiceItemData)
        Get
            ' Checked always comes from the list box rather than from the stored data; a stored
            ' object is reused and has Checked written onto it, and an item with no entry gets a
            ' fresh one with no editor.
            Dim result As New List(Of ServiceItemData)
            For i = 0 To lstItems.Items.Count - 1
                Dim id = CType(lstItems.Items(i), ListItem).Value
                Dim data As ServiceItemData = Nothing
                If Not _items.TryGetValue(id, data) Then data = New ServiceItemData With {.Id = id}
                data.Checked = lstItems.GetItemChecked(i)
                result.Add(data)
            Next
            Return result
        End Get
        Set(value As List(Of ServiceItemData))
            ' While _loading is set, the SetItemChecked calls below don't stamp an editor in
            ' lstItems_ItemCheck.
            _loading = True
            ' ToDictionary throws on a duplicate Id; ids that are not in the list stay in _items
            ' but are never shown or returned by the getter.
            _items = value.ToDictionary(Function(item) item.Id)
            For i = 0 To lstItems.Items.Count - 1
                Dim data As ServiceItemData = Nothing
                lstItems.SetItemChecked(i, _items.TryGetValue(CType(lstItems.Items(i), ListItem).Value, data) AndAlso data.Checked)
            Next
            _loading = False
        End Set
    End Property

    Private Sub lstItems_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles lstItems.ItemCheck
        If _loading Then Return
        Dim item = CType(lstItems.Items(e.Index), ListItem)
        If DisabledItems.Contains(item.Text) Then
            ' Giving NewValue the current value undoes the click, so a disabled item keeps its
            ' check.
            e.NewValue = e.CurrentValue
            Return
        End If
        Dim data As ServiceItemData = Nothing
        If Not _items.TryGetValue(item.Value, data) Then
            data = New ServiceItemData With {.Id = item.Value}
            _items(item.Value) = data
        End If
        ' ItemCheck fires before the check changes, so only the editor and time are recorded here;
        ' the Items getter reads the new check from the list later.
        data.EditedBy = If(Logic.User.current Is Nothing, "", Logic.User.current.username)
        data.EditedDate = Date.Now
    End Sub
End Class
