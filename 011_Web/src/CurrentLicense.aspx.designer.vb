Partial Public Class CurrentLicense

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
    '''ynCurrentTWIC control.
    '''</summary>
    Protected WithEvents ynCurrentTWIC As Global.Web.YesNoPicker

    '''<summary>
    '''dtTWICExpire control.
    '''</summary>
    Protected WithEvents dtTWICExpire As Global.System.Web.UI.WebControls.TextBox
End Class
