Imports System.Data

''' <summary>
''' Application step "Request for Check of Driving Record": the signed request.
''' </summary>
Public Class CheckDrivingRecord
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("CheckDrivingRecordSignatureId", sigCheckDrivingRecordSignatureId, SqlDbType.BigInt)
    End Sub
End Class
