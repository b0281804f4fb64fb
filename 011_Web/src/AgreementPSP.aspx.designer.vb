Partial Public Class AgreementPSP
End Class
