''' <summary>
''' Client page whose Master property returns its master typed as ClientMaster.
''' </summary>
Public Class CreateAccount1
    Inherits System.Web.UI.Page

    Public ReadOnly Property Master() As ClientMaster
        Get
            Return DirectCast(MyBase.Master, ClientMaster)
        End Get
    End Property
End Class
