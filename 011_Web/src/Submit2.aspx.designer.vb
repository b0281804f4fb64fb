Partial Public Class Submit2

    '''<summary>
    '''litStatus control.
    '''</summary>
    Protected WithEvents litStatus As Global.System.Web.UI.WebControls.Literal
End Class
