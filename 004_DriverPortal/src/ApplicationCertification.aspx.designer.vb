Partial Public Class ApplicationCertification
End Class
