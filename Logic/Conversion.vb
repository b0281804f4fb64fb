''' <summary>
''' Null-safe conversions of database and control values. DBNull, Nothing and "" (and values that
''' don't parse) give the type's empty value: 0, "", False, NullDate; the nullable forms give Nothing.
''' </summary>
Public Module Conversion

    Private Function _IsEmpty(value As Object) As Boolean
        ' Whitespace-only text counts as empty too, so "  " gives 0, False or NullDate, just as
        ' DBNull does.
        Return value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso String.IsNullOrWhiteSpace(CStr(value)))
    End Function

    Public Function ToInteger(Optional value As Object = Nothing) As Integer
        Dim result = ToNullableInteger(value)
        Return If(result.HasValue, result.Value, 0)
    End Function

    Public Function ToNullableInteger(value As Object) As Integer?
        If _IsEmpty(value) Then Return Nothing
        ' Booleans are handled before the numeric path, so True gives 1 and False gives 0.
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        Dim d = ToNullableDouble(value)
        If Not d.HasValue Then Return Nothing
        ' Math.Round rounds halves to the even neighbour: "2.5" gives 2 and "3.5" gives 4.
        Return CInt(Math.Round(d.Value))
    End Function

    Public Function ToString(value As Object) As String
        ' Unlike the other conversions, text comes back unchanged and untrimmed.
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
        Return value.ToString()
    End Function

    Public Function ToDate(value As Object) As Date
        Dim result = ToNullableDate(value)
        Return If(result.HasValue, result.Value, DateExtensions.NullDate)
    End Function

    Public Function ToNullableDate(value As Object) As Date?
        If _IsEmpty(value) Then Return Nothing
        If TypeOf value Is Date Then Return CDate(value)
        Dim parsed As Date
        ' Date.TryParse follows the current culture's date rules; text that doesn't parse gives
        ' Nothing.
        If Date.TryParse(value.ToString(), parsed) Then Return parsed
        Return Nothing
    End Function

    Public Function ToBoolean(value As Object) As Boolean
        Dim result = ToNullableBoolean(value)
        Return result.HasValue AndAlso result.Value
    End Function

    Public Function ToNullableBoolean(value As Object) As Boolean?
        If _IsEmpty(value) Then Return Nothing
        If TypeOf value Is Boolean Then Return CBool(value)
        Dim text = value.ToString().Trim()
        Dim parsed As Boolean
        If Boolean.TryParse(text, parsed) Then Return parsed
        ' Text other than "True" or "False" falls back to numbers: "0" gives False, "2" or "-1"
        ' gives True, and "yes" gives Nothing.
        Dim d = ToNullableDouble(text)
        If d.HasValue Then Return d.Value <> 0
        Return Nothing
    End Function

    Public Function ToDouble(value As Object) As Double
        Dim result = ToNullableDouble(value)
        Return If(result.HasValue, result.Value, 0)
    End Function

    Public Function ToNullableDouble(value As Object) As Double?
        If _IsEmpty(value) Then Return Nothing
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        ' Numeric values convert directly. Strings are parsed below, and a Date is sent to the
        ' same text parse instead of being converted.
        If TypeOf value Is IConvertible AndAlso Not TypeOf value Is String AndAlso Not TypeOf value Is Date Then
            Return Convert.ToDouble(value)
        End If
        Dim parsed As Double
        If Double.TryParse(value.ToString().Trim(), parsed) Then Return parsed
        Return Nothing
    End Function
End Module
