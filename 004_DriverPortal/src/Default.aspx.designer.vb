Partial Public Class _Default

    '''<summary>
    '''rptApps control.
    '''</summary>
    Protected WithEvents rptApps As Global.System.Web.UI.WebControls.Repeater
End Class
