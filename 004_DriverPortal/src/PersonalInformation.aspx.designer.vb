Partial Public Class PersonalInformation

    '''<summary>
    '''txtApplicantNameFirst control.
    '''</summary>
    Protected WithEvents txtApplicantNameFirst As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantNameMiddle control.
    '''</summary>
    Protected WithEvents txtApplicantNameMiddle As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantNameLast control.
    '''</summary>
    Protected WithEvents txtApplicantNameLast As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantNameSuffix control.
    '''</summary>
    Protected WithEvents txtApplicantNameSuffix As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantSocial control.
    '''</summary>
    Protected WithEvents txtApplicantSocial As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtApplicantDob control.
    '''</summary>
    Protected WithEvents dtApplicantDob As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantPhone control.
    '''</summary>
    Protected WithEvents txtApplicantPhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtApplicantEmail control.
    '''</summary>
    Protected WithEvents txtApplicantEmail As Global.System.Web.UI.WebControls.TextBox
End Class
