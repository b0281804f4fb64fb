''' <summary>
''' Application step "Important Disclosure Regarding Background Reports from the PSP Online Service": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class AgreementPSP
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
