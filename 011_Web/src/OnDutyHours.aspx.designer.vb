Partial Public Class OnDutyHours
End Class
