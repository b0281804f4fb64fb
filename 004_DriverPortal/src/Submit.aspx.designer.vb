Partial Public Class Submit

    '''<summary>
    '''litStatus control.
    '''</summary>
    Protected WithEvents litStatus As Global.System.Web.UI.WebControls.Literal
End Class
