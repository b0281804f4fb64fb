''' <summary>
''' Treats a ComboBox of ListItem entries as a picker of integer ids, where 0 from SelectedId means
''' nothing selected. SelectId is the hub: RemoveId, ReplaceItems and UpdateItem each capture the
''' current id first, change the items, then call it to restore or reset the choice. When an id is
''' missing, SelectId can insert a placeholder item carrying that id, so the selected id survives
''' even if the real entry is gone.
''' </summary>
Friend Module ComboBoxExtensions
    <Runtime.CompilerServices.Extension>
    Public Sub AddItem(ByVal ddl As ComboBox, ByVal id As Integer, ByVal title As String)
        Dim lcTitle = title.ToLower
        Dim i As Integer = 0
        Do While i < ddl.Items.Count
            Dim li As ListItem = ddl.Items(i)
            If lcTitle < li.Text.ToLower Then Exit Do
            i += 1
        Loop
        ddl.Items.Insert(i, New ListItem(title, id))
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Function ContainsId(ByVal ddl As ComboBox, ByVal id As Integer) As Boolean
        For Each item As ListItem In ddl.Items
            If item.Value = id Then Return True
        Next
        Return False
    End Function
    <Runtime.CompilerServices.Extension>
    Public Sub RemoveId(ByVal ddl As ComboBox, ByVal id As Integer)
        Dim currentId As Integer = SelectedId(ddl)
        For Each li In ddl.Items
            If CType(li, ListItem).Value = id Then
                ddl.Items.Remove(li)
                Exit For
            End If
        Next
        ' Removing the selected item clears the selection, so it falls back to id 0: a value-0
        ' item if one exists, otherwise a blank item is inserted.
        If currentId = id Then SelectId(ddl, 0)
    End Sub
    ''' <summary>Replace items while preserving selection</summary>
    <Runtime.CompilerServices.Extension>
    Public Sub ReplaceItems(ByVal ddl As ComboBox, ByVal items As Logic.OrderedDictionary(Of Integer, String))
        Dim currentId As Integer = SelectedId(ddl)
        ddl.Items.Clear()
        ' Items follow the dictionary's enumeration order and are not re-sorted the way AddItem
        ' sorts them.
        ddl.Items.AddRange((From item In items Select New ListItem(item.Value, item.Key)).ToArray)
        SelectId(ddl, currentId, True)
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Sub SelectId(ByVal ddl As ComboBox, ByVal id As Integer, Optional ByVal allowOther As Boolean = True)
        ddl.SelectedIndex = -1
        For Each item In ddl.Items
            If CType(item, ListItem).Value = id Then
                ddl.SelectedItem = item
                Exit Sub
            End If
        Next
        If ddl.SelectedIndex = -1 Then
            If allowOther Then
                ' The placeholder goes at index 0, or at 1 when the first item has value 0 so that
                ' entry stays first. OrElse keeps an empty list from being indexed.
                Dim indx As Integer = If(ddl.Items.Count = 0 OrElse Not ddl.Items(0).Value = 0, 0, 1)
                Dim item As String = If(id = 0, "", "(error - not found)")
                ddl.Items.Insert(indx, New ListItem(item, id))
                ddl.SelectedIndex = indx
            Else
                ' With allowOther False a missing id resets to 0; the second call passes True, so
                ' the recursion ends there.
                SelectId(ddl, 0, True)
            End If
        End If
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Function SelectedId(ByVal ddl As ComboBox) As Integer
        Dim li As ListItem = ddl.SelectedItem
        If li Is Nothing Then Return 0
        Return li.Value
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function UpdateItem(ByVal ddl As ComboBox, ByVal id As Integer, ByVal title As String) As Boolean
        Dim currentId As Integer = SelectedId(ddl)
        For Each li As ListItem In ddl.Items
            If li.Value = id Then
                ddl.Items.Remove(li)
                AddItem(ddl, id, title)
                ' Removing the item cleared the selection only if it was the selected one, so only
                ' then is it reselected after re-sorting.
                If id = currentId Then SelectId(ddl, currentId, True)
                Return True
            End If
        Next
        Return False
    End Function
End Module
