Partial Public Class Unemployment

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''dtStartDateRow control.
    '''</summary>
    Protected WithEvents dtStartDateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtEndDateRow control.
    '''</summary>
    Protected WithEvents dtEndDateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtCommentsRow control.
    '''</summary>
    Protected WithEvents txtCommentsRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
