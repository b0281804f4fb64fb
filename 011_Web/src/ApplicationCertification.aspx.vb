''' <summary>
''' Application step "Application Certification": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class ApplicationCertification
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
