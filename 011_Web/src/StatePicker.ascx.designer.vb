Option Strict On
Option Explicit On


Partial Public Class StatePicker

    Protected WithEvents ddlState As Global.System.Web.UI.WebControls.DropDownList
End Class
