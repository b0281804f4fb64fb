Partial Public Class CheckDrivingRecord

    '''<summary>
    '''sigCheckDrivingRecordSignatureId control.
    '''</summary>
    Protected WithEvents sigCheckDrivingRecordSignatureId As Global.Web.Signature
End Class
