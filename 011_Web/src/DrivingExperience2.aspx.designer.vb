Partial Public Class DrivingExperience2

    '''<summary>
    '''gvRows control.
    '''</summary>
    Protected WithEvents gvRows As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''txtYearsRow control.
    '''</summary>
    Protected WithEvents txtYearsRow As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''chkRequiredCDLRow control.
    '''</summary>
    Protected WithEvents chkRequiredCDLRow As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button
End Class
