Imports System.Runtime.CompilerServices

''' <summary>
''' NullDate (9/9/9998) stands for "no date" in records and in the database; date pickers can't show
''' dates before 1753 or after 9998, so Clip maps a record date into the picker's range and Unclip maps
''' the picker's "not chosen" year back to NullDate.
''' </summary>
Public Module DateExtensions
    Public ReadOnly NullDate As Date = New Date(9998, 9, 9)
    Private ReadOnly _pickerMin As Date = New Date(1753, 1, 1)

    ''' <summary>Record date -> picker value: dates outside the picker's range become NullDate.</summary>
    <Extension>
    Public Function Clip(value As Date) As Date
        If value < _pickerMin OrElse value.Year >= 9998 Then Return NullDate
        Return value
    End Function

    <Extension>
    Public Function Clip(value As Date?) As Date
        Return If(value.HasValue, Clip(value.Value), NullDate)
    End Function

    ''' <summary>Picker value -> record date: any date in year 9998 or later means "not chosen" (NullDate).</summary>
    <Extension>
    Public Function Unclip(value As Date) As Date
        If value.Year >= 9998 OrElse value < _pickerMin Then Return NullDate
        Return value
    End Function

    ''' <summary>Formats the date; NullDate (or later) gives "".</summary>
    <Extension>
    Public Function Format(value As Date, formatString As String) As String
        If value >= NullDate OrElse value = Date.MinValue Then Return ""
        Return value.ToString(formatString)
    End Function

    ''' <summary>Anything else (a number, text, a late-bound value) is formatted by Visual Basic's own Format, so the
    ''' unqualified Format(...) calls of files that import Logic keep working.</summary>
    Public Function Format(Expression As Object, Optional Style As String = "") As String
        If TypeOf Expression Is Date Then Return Format(CDate(Expression), Style)
        Return Microsoft.VisualBasic.Strings.Format(Expression, Style)
    End Function

    ''' <summary>Start of the day, or with epoch True its last moment (for inclusive range ends).</summary>
    <Extension>
    Public Function RoundToDay(value As Date, Optional epoch As Boolean = False) As Date
        If epoch Then Return value.Date.AddDays(1).AddSeconds(-1)
        Return value.Date
    End Function

    ''' <summary>MM/dd/yyyy for a text box; "" for no date.</summary>
    <Extension>
    Public Function FormatForHtml(value As Date?) As String
        If Not value.HasValue Then Return ""
        Return Format(value.Value, "MM/dd/yyyy")
    End Function

    <Extension>
    Public Function FormatForHtml(value As Date) As String
        Return Format(value, "MM/dd/yyyy")
    End Function

    ''' <summary>yyyy-MM-dd for an HTML5 date input; "" for no date.</summary>
    <Extension>
    Public Function FormatForHtml5(value As Date) As String
        Return Format(value, "yyyy-MM-dd")
    End Function

    <Extension>
    Public Function FormatForHtml5(value As Date?) As String
        If Not value.HasValue Then Return ""
        Return FormatForHtml5(value.Value)
    End Function
End Module
