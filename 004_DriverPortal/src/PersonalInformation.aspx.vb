Imports System.Data

''' <summary>
''' Application step "Personal Information": the applicant's name, social security number, birth date, phone and e-mail.
''' </summary>
Public Class PersonalInformation
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("applicantNameFirst", txtApplicantNameFirst)
        Field("applicantNameMiddle", txtApplicantNameMiddle)
        Field("applicantNameLast", txtApplicantNameLast)
        Field("applicantNameSuffix", txtApplicantNameSuffix)
        Field("applicantSocial", txtApplicantSocial)
        Field("applicantDob", dtApplicantDob, SqlDbType.DateTime)
        Field("applicantPhone", txtApplicantPhone)
        Field("applicantEmail", txtApplicantEmail)
    End Sub
End Class
