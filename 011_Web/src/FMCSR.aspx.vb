''' <summary>
''' Application step "FMCSR": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class FMCSR
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
