' A combo box that suggests and appends list items while the user types and, when Strict is on,
' turns typed text into a list item on validation. _FindBestMatch picks that item, and ListItem
' supplies text and value pairs whose ToString gives the displayed and matched text.
Imports System.ComponentModel

Public Class HintedComboBox
	Inherits ComboBox

	<Category("Behavior")>
	<Description("Forces the value to the closest-matching option.")>
	Public Property Strict() As Boolean = True

	Public Sub New()
		DropDownStyle = ComboBoxStyle.DropDown
		AutoCompleteMode = AutoCompleteMode.SuggestAppend
		AutoCompleteSource = AutoCompleteSource.ListItems
	End Sub

	Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
		MyBase.OnValidating(e)
		If (Not Me.Strict) Then Return

		' With nothing selected, the typed text is matched to an item; if there is still no match,
		' the text is cleared and validation is cancelled, which keeps focus on the box.
		If (Me.SelectedItem Is Nothing AndAlso Not String.IsNullOrEmpty(Me.Text)) Then Me.SelectedItem = _FindBestMatch()

		If (Not String.IsNullOrEmpty(Me.Text) AndAlso Me.SelectedItem Is Nothing) Then
			Me.Text = ""
			e.Cancel = True
		End If
	End Sub

	Private Sub Me_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseClick
		DroppedDown = True
		Cursor = Cursors.Default
	End Sub

	Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		DroppedDown = False
	End Sub

	''' <summary>
	''' The match ignores case, and an exact match beats any prefix match. With items "Apple" and
	''' "Applesauce", "app" gives "Apple", the first prefix hit, while "applesauce" gives
	''' "Applesauce". With no match it returns Nothing.
	''' </summary>
	Private Function _FindBestMatch() As Object
		Dim bestMatch As Object = Nothing
		Dim compText = Text.ToLower()

		For Each item In Items
			Dim s = item.ToString().ToLower()

			If (s = compText) Then
				bestMatch = item
				Exit For
			ElseIf (s.IndexOf(compText) = 0) Then
				If (bestMatch Is Nothing) Then bestMatch = item
			End If
		Next

		Return bestMatch
	End Function

End Class

Public Class ListItem
	Property Text As String = ""
	Property Value As Integer = 0

	Public Sub New()

	End Sub

	Public Sub New(text As String, value As Integer)
		Me.Text = text
		Me.Value = value
	End Sub

	Public Overrides Function ToString() As String
		Return Text
	End Function
End Class
