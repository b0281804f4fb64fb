Partial Public Class ApplicationCertification2
End Class
