Partial Public Class DashboardMaster
    
    '''<summary>
    '''nav control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents nav As Global.Web.SideNav
    
    '''<summary>
    '''phContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents phContent As Global.System.Web.UI.WebControls.ContentPlaceHolder
End Class
