Partial Public Class EducationInfo
End Class
