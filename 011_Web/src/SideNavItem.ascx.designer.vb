Option Strict On
Option Explicit On


Partial Public Class SideNavItem
End Class
