''' <summary>
''' Keeps two combo boxes on the same selected index, so picking an item in either selects the same
''' position in the other. Each handler detaches the other box's handler around the assignment, so
''' the mirrored change does not echo back.
''' </summary>
Public Class ComboBoxTie
	Public Property a As ComboBox
	Public Property b As ComboBox

	Private Sub a_SelectedIndexChanged(sender As Object, e As EventArgs)
		With b
			RemoveHandler .SelectedIndexChanged, AddressOf b_SelectedIndexChanged
			.SelectedIndex = a.SelectedIndex
			AddHandler .SelectedIndexChanged, AddressOf b_SelectedIndexChanged
		End With
	End Sub

	Private Sub b_SelectedIndexChanged(sender As Object, e As EventArgs)
		With a
			RemoveHandler .SelectedIndexChanged, AddressOf a_SelectedIndexChanged
			.SelectedIndex = b.SelectedIndex
			AddHandler .SelectedIndexChanged, AddressOf a_SelectedIndexChanged
		End With
	End Sub

	Public Sub New(a As ComboBox, b As ComboBox)
		Me.a = a
		Me.b = b
		AddHandler a.SelectedIndexChanged, AddressOf a_SelectedIndexChanged
		AddHandler b.SelectedIndexChanged, AddressOf b_SelectedIndexChanged
	End Sub
End Class
