Partial Public Class Accidents
End Class
