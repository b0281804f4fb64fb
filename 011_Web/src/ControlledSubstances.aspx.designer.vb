Partial Public Class ControlledSubstances
End Class
