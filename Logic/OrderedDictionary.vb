''' <summary>A dictionary that keeps its entries in the order they were added (lists for combo boxes).</summary>
Public Class OrderedDictionary(Of TKey, TValue)
    Implements IEnumerable(Of KeyValuePair(Of TKey, TValue))

    ''' <summary>
    ''' Entries in insertion order. _index maps each key to its position, so lookups skip the list
    ''' scan while enumeration keeps the insertion order. There is no removal, so positions never
    ''' shift.
    ''' </summary>
    Private ReadOnly _items As New List(Of KeyValuePair(Of TKey, TValue))
    Private ReadOnly _index As New Dictionary(Of TKey, Integer)

    Public Sub Add(key As TKey, value As TValue)
        ' The index is added first, so a duplicate key throws from Dictionary.Add before the list
        ' changes, and the two stay in step.
        _index.Add(key, _items.Count)
        _items.Add(New KeyValuePair(Of TKey, TValue)(key, value))
    End Sub

    Default Public Property Item(key As TKey) As TValue
        Get
            ' A missing key throws KeyNotFoundException.
            Return _items(_index(key)).Value
        End Get
        Set(value As TValue)
            Dim position As Integer
            ' An existing key is replaced in place and keeps its position. A new key is appended
            ' at the end.
            If _index.TryGetValue(key, position) Then
                _items(position) = New KeyValuePair(Of TKey, TValue)(key, value)
            Else
                Add(key, value)
            End If
        End Set
    End Property

    Public Function ContainsKey(key As TKey) As Boolean
        Return _index.ContainsKey(key)
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return _items.Count
        End Get
    End Property

    ''' <summary>
    ''' Keys and Values are lazy views over the list, read at each enumeration.
    ''' </summary>
    Public ReadOnly Property Keys As IEnumerable(Of TKey)
        Get
            Return _items.Select(Function(pair) pair.Key)
        End Get
    End Property

    Public ReadOnly Property Values As IEnumerable(Of TValue)
        Get
            Return _items.Select(Function(pair) pair.Value)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of TKey, TValue)) Implements IEnumerable(Of KeyValuePair(Of TKey, TValue)).GetEnumerator
        Return _items.GetEnumerator()
    End Function

    Private Function _GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _items.GetEnumerator()
    End Function
End Class
