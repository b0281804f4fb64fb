Imports System.Data

''' <summary>
''' Application step "Drug & Alcohol Clearinghouse Request Consent": the signed consent.
''' </summary>
Public Class DACHConsent
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("DachConsentSignatureId", sigDachConsentSignatureId, SqlDbType.BigInt)
    End Sub
End Class
