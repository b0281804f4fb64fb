''' <summary>An event on the office calendar, from one day to another (table CalendarEvents).</summary>
Public Class CalendarEvent
    Inherits Record

    Protected Overrides ReadOnly Property TableName As String = "CalendarEvents"

    Public Property description As String = ""
    Public Property eventDateStart As Date = DateExtensions.NullDate
    Public Property eventDateEnd As Date = DateExtensions.NullDate

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Load(id)
    End Sub

    Public Sub Save()
        SaveRecord(Nothing)
    End Sub
End Class
