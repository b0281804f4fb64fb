Partial Public Class Submit1

    '''<summary>
    '''lblCompany1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCompany1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblCompany2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCompany2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Master property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Public Shadows ReadOnly Property Master() As Web.Transfer
        Get
            Return CType(MyBase.Master, Web.Transfer)
        End Get
    End Property
End Class
