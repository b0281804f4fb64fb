Imports System.Data

''' <summary>
''' Application step "Request for Check of Driving Record": the signed request, for the transfer.
''' </summary>
Public Class CheckDrivingRecord1
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("CheckDrivingRecordSignatureId", sigCheckDrivingRecordSignatureId, SqlDbType.BigInt)
    End Sub
End Class
