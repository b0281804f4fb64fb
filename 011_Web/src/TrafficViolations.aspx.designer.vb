Partial Public Class TrafficViolations

    '''<summary>
    '''ynViolationsCertHasViolations control.
    '''</summary>
    Protected WithEvents ynViolationsCertHasViolations As Global.Web.YesNoPicker

    '''<summary>
    '''txtViolationsCertLicenseNumber control.
    '''</summary>
    Protected WithEvents txtViolationsCertLicenseNumber As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtViolationsCertLicenseState control.
    '''</summary>
    Protected WithEvents txtViolationsCertLicenseState As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''dtViolationDateRow control.
    '''</summary>
    Protected WithEvents dtViolationDateRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtOffenseRow control.
    '''</summary>
    Protected WithEvents txtOffenseRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtLocationRow control.
    '''</summary>
    Protected WithEvents txtLocationRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtVehicleTypeRow control.
    '''</summary>
    Protected WithEvents txtVehicleTypeRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
