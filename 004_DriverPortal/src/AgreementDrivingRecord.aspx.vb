Imports System.Data

''' <summary>
''' Application step "Request for Check of Driving Record": the agreement to a check of the driving record.
''' </summary>
Public Class AgreementDrivingRecord
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("Agreement_DrivingRecord", ynAgreement_DrivingRecord, SqlDbType.Int)
    End Sub
End Class
