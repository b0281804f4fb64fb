''' <summary>
''' Keeps a CheckedListBox of ListItem entries in case-insensitive title order and maps integer ids
''' to and from check marks. AddItem finds the sorted insert position and returns it. UpdateItem
''' uses that returned position to re-check a renamed item at its new place. SelectedIds and
''' SelectIds read and write the checked set by id.
''' </summary>
Friend Module CheckedListBoxExtensions
    <Runtime.CompilerServices.Extension>
    Public Function AddItem(ByVal this As CheckedListBox, ByVal id As Integer, ByVal title As String) As Integer
        Dim lcTitle = title.ToLower
        Dim i As Integer = 0
        Do While i < this.Items.Count
            Dim li As ListItem = this.Items(i)
            ' Stops at the first item whose lowercased text sorts after the new title, so equal
            ' titles go after existing ones. For example, "banana" among "apple" and "Cherry"
            ' lands at index 1. The order holds only if the list was already sorted.
            If lcTitle < li.Text.ToLower Then Exit Do
            i += 1
        Loop
        this.Items.Insert(i, New ListItem(title, id))
        Return i
    End Function
    <Runtime.CompilerServices.Extension>
    Public Sub RemoveId(ByVal this As CheckedListBox, ByVal id As Integer)
        For Each li In this.Items
            If CType(li, ListItem).Value = id Then
                this.Items.Remove(li)
                ' Leaving the loop right after Remove avoids enumerating a collection that has
                ' just changed.
                Exit For
            End If
        Next
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Function SelectedIds(ByVal this As CheckedListBox) As List(Of Integer)
        Return (From item As ListItem In this.CheckedItems Select item.Value).ToList
    End Function
    <Runtime.CompilerServices.Extension>
    Public Sub SelectIds(ByVal this As CheckedListBox, ByVal ids As IEnumerable(Of Integer))
        For i As Integer = 0 To this.Items.Count - 1
            ' Each item is unchecked first and then checked if any id in ids matches, so items
            ' whose id is absent from ids end up unchecked.
            this.SetItemChecked(i, False)
            For Each id As Integer In ids
                If CType(this.Items(i), ListItem).Value = id Then
                    this.SetItemChecked(i, True)
                End If
            Next
        Next
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub UpdateItem(ByVal this As CheckedListBox, ByVal id As Integer, ByVal title As String)
        Dim i As Integer = 0
        For Each li As ListItem In this.Items
            If li.Value = id Then
                ' The check state is read by position before Remove and re-applied at the index
                ' AddItem returns, since the item moves when it is re-sorted.
                Dim IsChecked = this.GetItemChecked(i)
                this.Items.Remove(li)
                Dim j As Integer = AddItem(this, id, title)
                this.SetItemChecked(j, IsChecked)
                Exit Sub
            End If
            i += 1
        Next
    End Sub
End Module
