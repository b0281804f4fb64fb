Partial Public Class SafetyHistory1

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''txtCompanyRow control.
    '''</summary>
    Protected WithEvents txtCompanyRow As Global.System.Web.UI.WebControls.TextBox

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
    '''txtPhoneRow control.
    '''</summary>
    Protected WithEvents txtPhoneRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtFaxRow control.
    '''</summary>
    Protected WithEvents txtFaxRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtEmploymentStartRow control.
    '''</summary>
    Protected WithEvents dtEmploymentStartRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dtEmploymentEndRow control.
    '''</summary>
    Protected WithEvents dtEmploymentEndRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
