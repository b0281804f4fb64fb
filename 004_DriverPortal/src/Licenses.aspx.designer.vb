Partial Public Class Licenses

    '''<summary>
    '''txtLicense1Number control.
    '''</summary>
    Protected WithEvents txtLicense1Number As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtLicense1State control.
    '''</summary>
    Protected WithEvents txtLicense1State As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtLicense1Class control.
    '''</summary>
    Protected WithEvents txtLicense1Class As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtLicense1Expiration control.
    '''</summary>
    Protected WithEvents dtLicense1Expiration As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtLicense1Endorsements control.
    '''</summary>
    Protected WithEvents txtLicense1Endorsements As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtLicense1Restrictions control.
    '''</summary>
    Protected WithEvents txtLicense1Restrictions As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''txtNumberRow control.
    '''</summary>
    Protected WithEvents txtNumberRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtStateRow control.
    '''</summary>
    Protected WithEvents txtStateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
