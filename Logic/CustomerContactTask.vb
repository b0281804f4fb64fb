''' <summary>One task done during a client contact (a CustomerContactTask row as the task grid shows it).</summary>
Public Class CustomerContactTask
    Public Property TaskID As Integer
    Public Property Complete As Boolean
    Public Property Qty As Double = 1
    Public Property Category As String = ""
    Public Property ItemDesc As String = ""
    Public Property ItemId As Integer
    Public Property Notes As String = ""
    Public Property InvoiceId As Integer
    Public Property Price As Double?
    Public Property MVRState As String = ""
    Public Property MVRStateType As String = ""
End Class
