Partial Public Class AgreementDACH

    '''<summary>
    '''ynAgreement_DACH control.
    '''</summary>
    Protected WithEvents ynAgreement_DACH As Global.DriverPortal.YesNoPicker
End Class
