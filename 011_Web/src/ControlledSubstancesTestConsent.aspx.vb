''' <summary>
''' Application step "Controlled Substances & Alcohol Testing Consent Form and Application Certification": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class ControlledSubstancesTestConsent
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
