' A TextBox that accepts only numeric input. Typed characters pass through _CanAddCharacter, and
' pasted text passes through _CanAddCharacters whether it comes from Ctrl+V or from WM_PASTE.
' Setting Text routes numeric strings through Value, which reformats them with zero padding.
Imports System.ComponentModel

Public Class NumericTextbox
	Inherits TextBox

	<Category("Behavior")>
	<Description("Allow decimals in input.")>
	Public Property allowDecimals As Boolean = False

	<Category("Behavior")>
	<Description("Padded Min Length.")>
	Public Property paddedLength As Integer = 0

	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
	Public Property Value() As Double
		Get
			Return Logic.Conversion.ToDouble(Text)
		End Get
		Set(ByVal value As Double)
			If (Double.IsNaN(value)) Then
				MyBase.Text = ""
			Else
				MyBase.Text = _GetFormatted(value)
			End If
		End Set
	End Property

	Public Overrides Property Text() As String
		Get
			Return MyBase.Text
		End Get
		Set(ByVal value As String)
			' A numeric string is converted and reformatted, so "007" with no padding becomes "7".
			' Any other string empties the box.
			If (IsNumeric(value)) Then
				Me.Value = value
			Else
				MyBase.Text = ""
			End If
		End Set
	End Property

	Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
		' Marking a rejected character as handled keeps it out of the text.
		If (_CanAddCharacter(e.KeyChar)) Then MyBase.OnKeyPress(e) Else e.Handled = True
	End Sub

	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		If (keyData = (Keys.Control Or Keys.V)) AndAlso (Clipboard.ContainsText()) AndAlso (Not _CanAddCharacters(Clipboard.GetText())) Then
			Return True
		End If
		Return MyBase.ProcessCmdKey(msg, keyData)
	End Function

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' &H302 is WM_PASTE, which also covers pasting from the context menu.
		If (m.Msg = &H302) AndAlso (Clipboard.ContainsText()) AndAlso (Not _CanAddCharacters(Clipboard.GetText())) Then Exit Sub
		MyBase.WndProc(m)
	End Sub

	Private Function _CanAddCharacter(ByVal c As Char) As Boolean
		' Allowed are digits, control keys such as backspace, one "." when decimals are on, and
		' "-" only at the start and only if there is no "-" yet or the selection covers it. With
		' "-5" and the caret at 0, "-" is refused unless "-" is selected.
		Return (Char.IsNumber(c) OrElse Char.IsControl(c) OrElse (allowDecimals AndAlso c = "."c AndAlso Not Text.Contains(".")) OrElse (c = "-"c AndAlso Me.SelectionStart = 0 AndAlso (Not Text.Contains("-") OrElse Me.SelectedText.Contains("-"))))
	End Function

	''' <summary>
	''' Pasted text must be numeric, and it may not bring a "." if decimals are off or if a "."
	''' would remain outside the selection. With "1.5", pasting "2.3" over "5" is refused, and over
	''' ".5" it is allowed.
	''' </summary>
	Private Function _CanAddCharacters(ByVal s As String) As Boolean
		If (Not IsNumeric(s)) Then Return False

		Dim selectedDecimal As Boolean = s.Contains(".")

		Dim excisedDecimal As Boolean = Text.Contains(".") And (Not Me.SelectedText.Contains("."))

		If ((selectedDecimal And (excisedDecimal Or (Not allowDecimals)))) Then Return False

		Return True
	End Function

	Private Function _GetFormatted(ByVal value As Double)
		' paddedLength 3 turns 7 into "007"; longer values are left unchanged.
		Return value.ToString().PadLeft(paddedLength, "0"c)
	End Function
End Class
