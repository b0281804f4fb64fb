' An ErrorProvider that shows the system Information icon, resized once and shared by every
' instance, and pulls the icon closer to common input controls.
Imports Logic

Public Class Reminder
	Inherits ErrorProvider

	Private Shared _otherIcon As Icon

	Sub New()
		If (_otherIcon Is Nothing) Then _otherIcon = Drawing.SystemIcons.Information.Resized(Icon.Width, Icon.Height)

		Icon = _otherIcon
	End Sub

	Sub SetReminder(ctl As Control, text As String)
		SetError(ctl, text)
		If (TypeOf (ctl) Is CheckBox) Then
			SetIconPadding(ctl, -6)
		ElseIf (TypeOf (ctl) Is CheckedListBox) Then
			SetIconPadding(ctl, -4)
		ElseIf (TypeOf (ctl) Is ComboBox) Then
			SetIconPadding(ctl, -4)
		ElseIf (TypeOf (ctl) Is TextBox) Then
			SetIconPadding(ctl, -6)
		End If
	End Sub
End Class
