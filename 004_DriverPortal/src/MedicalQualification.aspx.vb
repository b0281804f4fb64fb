Imports System.Data

''' <summary>
''' Application step "Medical Qualification": the expiration of the medical examiner's certificate.
''' </summary>
Public Class MedicalQualification
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("MedicalExaminerExpiration", dtMedicalExaminerExpiration, SqlDbType.DateTime)
    End Sub
End Class
