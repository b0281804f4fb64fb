''' <summary>
''' Application step "Address Info": the applicant's current address.
''' </summary>
Public Class AddressInfo
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("applicantAddress", txtApplicantAddress)
        Field("applicantCity", txtApplicantCity)
        Field("applicantState", txtApplicantState)
        Field("applicantZip", txtApplicantZip)
    End Sub
End Class
