''' <summary>
''' Application step "Driver Statement of On-Duty Hours": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class OnDutyHours
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
