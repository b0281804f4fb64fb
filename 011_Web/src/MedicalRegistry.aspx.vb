Imports System.Data

''' <summary>
''' Application step "Current Medical Certificate": the expiration of the medical examiner's certificate.
''' </summary>
Public Class MedicalRegistry
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
        Field("MedicalExaminerExpiration", dtMedicalExaminerExpiration, SqlDbType.DateTime)
    End Sub
End Class
