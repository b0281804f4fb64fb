''' <summary>
''' Application step "Controlled Substances & Alcohol Testing Consent": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class AgreementControlledSubstanceTest
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
