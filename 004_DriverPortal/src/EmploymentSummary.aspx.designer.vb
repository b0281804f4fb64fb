Option Strict On
Option Explicit On


Partial Public Class EmploymentSummary

    '''<summary>
    '''DocList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DocList As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''ynAgree control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ynAgree As Global.DriverPortal.YesNoPicker

    '''<summary>
    '''Master property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Public Shadows ReadOnly Property Master() As Global.DriverPortal.Application
        Get
            Return CType(MyBase.Master, Global.DriverPortal.Application)
        End Get
    End Property
End Class
