Partial Public Class Instructions
End Class
