''' <summary>
''' Application step "Certificate of Compliance with Driver License Requirements": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class AgreementComplianceCertification
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
