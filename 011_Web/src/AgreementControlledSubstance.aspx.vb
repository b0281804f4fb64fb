''' <summary>
''' Application step "Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class AgreementControlledSubstance
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
