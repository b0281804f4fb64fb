Partial Public Class AgreementCBC

    '''<summary>
    '''ynAgreement_CBC1 control.
    '''</summary>
    Protected WithEvents ynAgreement_CBC1 As Global.DriverPortal.YesNoPicker

    '''<summary>
    '''ynAgreement_CBC2 control.
    '''</summary>
    Protected WithEvents ynAgreement_CBC2 As Global.DriverPortal.YesNoPicker
End Class
