Option Strict On
Option Explicit On


Partial Public Class CreateAccount1
End Class
