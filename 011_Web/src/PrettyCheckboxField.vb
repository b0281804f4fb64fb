' A grid column that shows a boolean field as a green check icon when true, a gray circle when
' false, and nothing when DBNull. It adds a Literal to each data cell and fills it during data
' binding.
Imports System.Web.UI.WebControls

Public Class PrettyCheckboxField
	Inherits BoundField

	Protected Overrides Sub InitializeDataCell(cell As DataControlFieldCell, rowState As DataControlRowState)
		MyBase.InitializeDataCell(cell, rowState)

		Dim ltr As New Literal
		AddHandler ltr.DataBinding, AddressOf OnDataBindField
		cell.Controls.Add(ltr)
	End Sub

	Protected Overrides Sub OnDataBindField(sender As Object, e As EventArgs)
		' Other senders, such as controls the base BoundField binds, are ignored here.
		If TypeOf (sender) Is Literal Then
			Dim ltr As Literal = sender

			Dim val As Object = GetValue(sender.NamingContainer)

			If IsDBNull(val) Then
				ltr.Text = ""
			ElseIf val Then
				ltr.Text = "<i class='fas fa-check-circle' style='color: green' />"
			ElseIf Not val Then
				ltr.Text = "<i class='far fa-circle' style='color: gray' />"
			End If
		End If
	End Sub
End Class
