' Holds the same text in a masked box and a plain box, and chkMasked decides which one is visible
' and which one Text reads. Setting Text fills both boxes and turns masking on only when the value
' fits the mask. Checkbox toggles and changes in either box are raised again as this control's own
' TextChanged.
Imports System.ComponentModel

Public Class OptionallyMaskedTextBox

	<Category("Behavior")>
	<Description()>
	Public Property Mask() As String
		Get
			Return txtMasked.Mask
		End Get
		Set(ByVal value As String)
			txtMasked.Mask = value
		End Set
	End Property

	<Category("Appearance")>
	<Description("Whether masking is enabled")>
	Public Property Masked() As Boolean
		Get
			Return chkMasked.Checked
		End Get
		Set(ByVal value As Boolean)
			chkMasked.Checked = value
		End Set
	End Property

	<Category("Behavior")>
	<Description()>
	Public Property [ReadOnly]() As Boolean
		Set(ByVal value As Boolean)
			txtMasked.ReadOnly = value
			txtUnmasked.ReadOnly = value
			' Locking the checkbox stops a read-only control from switching modes.
			chkMasked.Enabled = Not value
		End Set
		Get
			Return txtMasked.ReadOnly
		End Get
	End Property

	<Category("Appearance")>
	<Description()>
	Public Overrides Property Text() As String
		Set(ByVal value As String)
			txtMasked.Text = value
			txtUnmasked.Text = value
			' Assigning Masked raises CheckedChanged only if the value changes, and that updates
			' which box is visible.
			Masked = _IsValid()
		End Set
		Get
			Return If(Masked, txtMasked.Text, txtUnmasked.Text)
		End Get
	End Property

	Public ReadOnly Property HasContent() As Boolean
		Get
			' When masked, every required mask position must be filled; when unmasked, any
			' character counts.
			Return If(Masked, txtMasked.MaskCompleted, (txtUnmasked.Text.Length > 0))
		End Get
	End Property

	' Add a TextChanged equivalent to allow validation by including controls
	Public Event TextChanged As EventHandler

	Private Sub chkMasked_CheckedChanged(sender As Object, e As EventArgs) Handles chkMasked.CheckedChanged
		Dim val = chkMasked.Checked

		txtMasked.Visible = val
		txtUnmasked.Visible = Not val

		' Toggling changes which box Text reads, so listeners are told the text changed.
		RaiseEvent TextChanged(Me, e)
	End Sub

	Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txtMasked.TextChanged, txtUnmasked.TextChanged
		RaiseEvent TextChanged(Me, e)
	End Sub

	Private Function _IsValid() As Boolean
		' Well formed strings either match the masked text directly, or match it with prompts & literals stripped out.
		If (txtMasked.Text = txtUnmasked.Text) Then Return True

		' Both branches restore the original format. With mask "000-00-0000" and value
		' "123456789", the masked text "123-45-6789" differs, but with literals stripped it reads
		' "123456789", so the value counts as valid.
		Dim previousFormat = txtMasked.TextMaskFormat

		txtMasked.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals

		If (txtMasked.Text = txtUnmasked.Text) Then
			txtMasked.TextMaskFormat = previousFormat
			Return True
		Else
			txtMasked.TextMaskFormat = previousFormat
			Return False
		End If
	End Function

End Class
