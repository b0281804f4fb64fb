Partial Public Class CheckDrivingRecord1

    '''<summary>
    '''sigCheckDrivingRecordSignatureId control.
    '''</summary>
    Protected WithEvents sigCheckDrivingRecordSignatureId As Global.Web.Signature
End Class
