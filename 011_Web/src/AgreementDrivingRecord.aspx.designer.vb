Partial Public Class AgreementDrivingRecord

    '''<summary>
    '''ynAgreement_DrivingRecord control.
    '''</summary>
    Protected WithEvents ynAgreement_DrivingRecord As Global.Web.YesNoPicker
End Class
