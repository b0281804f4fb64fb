Imports System.Data

''' <summary>
''' Application step "Criminal Background Check Release": the two consents of the background check release.
''' </summary>
Public Class AgreementCBC
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("Agreement_CBC1", ynAgreement_CBC1, SqlDbType.Int)
        Field("Agreement_CBC2", ynAgreement_CBC2, SqlDbType.Int)
    End Sub
End Class
