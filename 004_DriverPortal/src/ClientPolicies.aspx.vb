Imports System.Data

''' <summary>
''' Application step "Client Policies": the agreement to the client's policies.
''' </summary>
Public Class ClientPolicies
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("agreement_clientpolicies", ynAgreement_clientpolicies, SqlDbType.Int)
    End Sub
End Class
