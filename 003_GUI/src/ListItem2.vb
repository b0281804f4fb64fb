''' <summary>A combo box entry whose ID is kept as text (ListItem keeps an Integer Value).</summary>
Public Class ListItem2
	Property Text As String = ""
	Property ID As String = ""

	Public Sub New(text As String, id As String)
		Me.Text = text
		Me.ID = id
	End Sub

	Public Overrides Function ToString() As String
		Return Text
	End Function
End Class
