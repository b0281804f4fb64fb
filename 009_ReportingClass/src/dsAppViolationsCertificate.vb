Partial Class dsAppViolationsCertificate
    Partial Public Class AppNoViolationsCertificateDataTableDataTable
    End Class

End Class
