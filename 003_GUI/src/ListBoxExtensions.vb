''' <summary>
''' Selects and reads ListItem entries in a ListBox by integer id, with 0 from SelectedId meaning
''' nothing selected.
''' </summary>
Friend Module ListBoxExtensions
    <Runtime.CompilerServices.Extension>
    Public Sub SelectId(ByVal lst As ListBox, ByVal id As Integer)
        lst.SelectedIndex = -1
        For Each item In lst.Items
            If CType(item, ListItem).Value = id Then
                lst.SelectedItem = item
                Exit Sub
            End If
        Next
        ' Unlike the ComboBox SelectId, only a positive missing id gets a placeholder; for 0 or
        ' less the selection simply stays cleared.
        If id > 0 And lst.SelectedIndex = -1 Then
            Dim indx As Integer = If(lst.Items.Count = 0 OrElse Not lst.Items(0).Value = 0, 0, 1)
            Dim item As String = "(error - not found)"
            lst.Items.Insert(indx, New ListItem(item, id))
            lst.SelectedIndex = indx
        End If
    End Sub
    <Runtime.CompilerServices.Extension>
    Public Function SelectedId(ByVal lst As ListBox) As Integer
        Dim li As ListItem = lst.SelectedItem
        If li Is Nothing Then Return 0
        Return li.Value
    End Function
End Module
