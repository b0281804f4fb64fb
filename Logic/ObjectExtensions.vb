Imports System.Reflection
Imports System.Runtime.CompilerServices

Public Module ObjectExtensions
    ''' <summary>
    ''' Whether two records hold the same values: every public readable property compared, lists item by item
    ''' (used to see whether a record was changed by someone else since it was loaded).
    ''' </summary>
    <Extension>
    Public Function IsEqualTo(value As Object, other As Object) As Boolean
        If value Is Nothing OrElse other Is Nothing Then Return value Is other
        If value.GetType() IsNot other.GetType() Then Return False
        For Each prop In value.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            If Not prop.CanRead OrElse prop.GetIndexParameters().Length > 0 Then Continue For
            If Not _ValuesEqual(prop.GetValue(value), prop.GetValue(other)) Then Return False
        Next
        Return True
    End Function

    Private Function _ValuesEqual(a As Object, b As Object) As Boolean
        If a Is Nothing OrElse b Is Nothing Then Return a Is b
        If TypeOf a Is IEnumerable AndAlso Not TypeOf a Is String AndAlso TypeOf b Is IEnumerable Then
            Return CType(a, IEnumerable).Cast(Of Object)().SequenceEqual(CType(b, IEnumerable).Cast(Of Object)())
        End If
        Return a.Equals(b)
    End Function
End Module
