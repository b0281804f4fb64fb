Partial Public Class AddressInfo

    '''<summary>
    '''txtApplicantAddress control.
    '''</summary>
    Protected WithEvents txtApplicantAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantCity control.
    '''</summary>
    Protected WithEvents txtApplicantCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantState control.
    '''</summary>
    Protected WithEvents txtApplicantState As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantZip control.
    '''</summary>
    Protected WithEvents txtApplicantZip As Global.System.Web.UI.WebControls.TextBox
End Class
