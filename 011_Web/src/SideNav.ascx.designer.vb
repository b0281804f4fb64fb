Option Strict On
Option Explicit On

Partial Public Class SideNav

    '''<summary>
    '''list control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents list As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''litFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents litFooter As Global.System.Web.UI.WebControls.Literal
End Class
