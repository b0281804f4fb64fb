''' <summary>
''' Exposes the Text of an embedded TextBox as its own Text property, reading and writing it
''' directly.
''' </summary>
Public Class CopyableLabel
	Inherits System.Web.UI.UserControl

	Protected WithEvents lblText As System.Web.UI.WebControls.TextBox

	Public Property Text() As String
		Get
			Return lblText.Text
		End Get
		Set(ByVal Value As String)
			lblText.Text = Value
		End Set
	End Property
End Class
