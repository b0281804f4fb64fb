Partial Public Class ComplianceCertificate
End Class
