Partial Public Class DriverTraining
End Class
