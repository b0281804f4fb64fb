Partial Public Class ConvictionRecord

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''dtDateRow control.
    '''</summary>
    Protected WithEvents dtDateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtStateRow control.
    '''</summary>
    Protected WithEvents txtStateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtChargeRow control.
    '''</summary>
    Protected WithEvents txtChargeRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtPenaltyRow control.
    '''</summary>
    Protected WithEvents txtPenaltyRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
