''' <summary>
''' Application step "Driver Training": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class DriverTraining
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
