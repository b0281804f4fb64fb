Partial Public Class Disclosure
End Class
