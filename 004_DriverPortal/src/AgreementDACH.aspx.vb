Imports System.Data

''' <summary>
''' Application step "Drug & Alcohol Clearinghouse Request Consent": the consent to the clearinghouse query.
''' </summary>
Public Class AgreementDACH
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("Agreement_DACH", ynAgreement_DACH, SqlDbType.Int)
    End Sub
End Class
