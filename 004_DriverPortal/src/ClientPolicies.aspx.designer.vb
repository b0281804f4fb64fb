Partial Public Class ClientPolicies

    '''<summary>
    '''ynAgreement_clientpolicies control.
    '''</summary>
    Protected WithEvents ynAgreement_clientpolicies As Global.DriverPortal.YesNoPicker
End Class
