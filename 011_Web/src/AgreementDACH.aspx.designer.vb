Partial Public Class AgreementDACH

    '''<summary>
    '''ynAgreement_DACH control.
    '''</summary>
    Protected WithEvents ynAgreement_DACH As Global.Web.YesNoPicker
End Class
