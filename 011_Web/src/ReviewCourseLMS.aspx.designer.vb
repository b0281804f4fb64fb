Option Strict On
Option Explicit On


Partial Public Class ReviewCourseLMS

    '''<summary>
    '''lblTopicName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblTopicName As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblTopicDesc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblTopicDesc As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''ifVideo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ifVideo As Global.System.Web.UI.HtmlControls.HtmlGenericControl
End Class
