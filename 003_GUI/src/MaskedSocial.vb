' Shows a social security number either masked to its last four digits or, while chkVisible is
' checked, editable through txtSocial. _OldSocial holds the committed value and _Social tracks the
' box while editing. Setting Text stores both and returns to view mode. FullSocial decides whether
' editing starts from the stored number or from an empty box.
Imports System.ComponentModel

Public Class MaskedSocial

	<Category("Behavior")>
	<Description()>
	Public Property FullSocial() As Boolean
		Set(ByVal value As Boolean)
			_FullSocial = value
			_SetViewMode()
		End Set
		Get
			Return _FullSocial
		End Get
	End Property
	Private _FullSocial As Boolean = True

	<Category("Appearance")>
	<Description()>
	Public Overrides Property Text() As String
		Set(ByVal value As String)
			_Social = value
			_OldSocial = value
			_SetViewMode()
		End Set
		Get
			Return _Social
		End Get
	End Property
	Private _OldSocial As String = ""
	Private _Social As String = ""

	Public Property EditMode() As Boolean
		Get
			Return chkVisible.Checked
		End Get
		Set(ByVal value As Boolean)
			chkVisible.Checked = value
		End Set
	End Property

	Private Sub chkVisible_CheckedChanged(sender As Object, e As EventArgs) Handles chkVisible.CheckedChanged
		If chkVisible.Checked Then
			_SetEditMode()
		Else
			_SetViewMode()
		End If
	End Sub

	Private Sub txtSocial_TextChanged(sender As Object, e As EventArgs) Handles txtSocial.TextChanged
		_Social = txtSocial.Text
	End Sub

	Private Sub _SetEditMode()
		' Setting Checked here raises CheckedChanged only when the box was unchecked, and that
		' nested call runs this method once more.
		_OldSocial = _Social
		chkVisible.Checked = True

		chkVisible.Image = If(_FullSocial, My.Resources.show, My.Resources.cancel)

		txtSocial.Mask = "000-00-0000"
		txtSocial.ReadOnly = False

		If (_FullSocial) Then
			chkVisible.Image = My.Resources.show
			' Setting txtSocial.Text raises TextChanged, which copies the new text into _Social.
			txtSocial.Text = _OldSocial
		Else
			chkVisible.Image = My.Resources.cancel
			txtSocial.Text = ""
		End If

		txtSocial.Focus()
	End Sub

	Private Sub _SetViewMode()
		If (_FullSocial) Then
			_OldSocial = _Social
			chkVisible.Image = My.Resources.hide
		Else
			chkVisible.Image = My.Resources.edit
		End If

		' When the box was checked, this raises CheckedChanged, which calls this method again; the
		' nested call finds Checked already False and stops.
		chkVisible.Checked = False

		txtSocial.Mask = "***-**-0000"
		txtSocial.ReadOnly = True
		' The left padding keeps the tail four characters long. A stored "123-45-6789" shows
		' "***-**-6789", and an empty value shows four spaces after the stars.
		txtSocial.Text = "***-**-" & Strings.Right("    " & _OldSocial, 4)

		' Writing the masked text above put "***-**-..." into _Social through TextChanged, so the
		' committed value is restored here.
		_Social = _OldSocial
	End Sub
End Class
