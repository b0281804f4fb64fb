Partial Public Class FMCSR
End Class
