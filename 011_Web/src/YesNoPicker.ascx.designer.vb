Option Strict On
Option Explicit On


Partial Public Class YesNoPicker

    '''<summary>
    '''rbAnswer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rbAnswer As Global.System.Web.UI.WebControls.RadioButtonList
End Class
