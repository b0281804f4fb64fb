Partial Public Class EmploymentHistoryAdd

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''txtCompanyNameRow control.
    '''</summary>
    Protected WithEvents txtCompanyNameRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtAddressRow control.
    '''</summary>
    Protected WithEvents txtAddressRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtCityRow control.
    '''</summary>
    Protected WithEvents txtCityRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtStateRow control.
    '''</summary>
    Protected WithEvents txtStateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtZipRow control.
    '''</summary>
    Protected WithEvents txtZipRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtContactNameRow control.
    '''</summary>
    Protected WithEvents txtContactNameRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtPhoneRow control.
    '''</summary>
    Protected WithEvents txtPhoneRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtPositionHeldRow control.
    '''</summary>
    Protected WithEvents txtPositionHeldRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtEmployedFromRow control.
    '''</summary>
    Protected WithEvents dtEmployedFromRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtEmployedToRow control.
    '''</summary>
    Protected WithEvents dtEmployedToRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtReasonForLeavingRow control.
    '''</summary>
    Protected WithEvents txtReasonForLeavingRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
