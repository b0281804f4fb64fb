Option Strict On
Option Explicit On


Partial Public Class SafetyScores

    '''<summary>
    '''gvScores control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents gvScores As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''dsScores control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dsScores As Global.System.Web.UI.WebControls.SqlDataSource

    '''<summary>
    '''Master property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Public Shadows ReadOnly Property Master() As Global.Web.ClientMaster
        Get
            Return CType(MyBase.Master, Global.Web.ClientMaster)
        End Get
    End Property
End Class
