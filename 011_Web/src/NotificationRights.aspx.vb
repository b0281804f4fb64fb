''' <summary>
''' Application step "Notification of Rights Regarding Safety Performance History Investigations": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class NotificationRights
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
