''' <summary>
''' Application step "Instructions": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class Instructions
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
