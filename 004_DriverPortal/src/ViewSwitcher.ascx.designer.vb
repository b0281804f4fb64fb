Option Strict On
Option Explicit On


Partial Public Class ViewSwitcher

End Class
