Partial Public Class DACHConsent

    '''<summary>
    '''sigDachConsentSignatureId control.
    '''</summary>
    Protected WithEvents sigDachConsentSignatureId As Global.Web.Signature
End Class
