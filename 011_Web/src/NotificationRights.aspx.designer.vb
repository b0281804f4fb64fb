Partial Public Class NotificationRights
End Class
