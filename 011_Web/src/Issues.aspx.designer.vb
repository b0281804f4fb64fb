Option Strict On
Option Explicit On


Partial Public Class Issues
    
    '''<summary>
    '''gvIssues control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents gvIssues As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''dsIssues control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dsIssues As Global.System.Web.UI.WebControls.SqlDataSource
End Class
