' A Repeater whose header and footer are built-in templates: the header opens a section element,
' and the footer adds an Add button and closes the section. Clicking the button raises AddClick.
' TargetCount is stored in a HiddenField object held by the header template and survives postbacks
' by being saved next to the base view state.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class FormList
	Inherits Repeater

	Public Event AddClick(sender As Object, e As EventArgs)

	Public Property AddText As String
		Get
			Return tmpFooter.btnAdd.Text
		End Get
		Set(value As String)
			tmpFooter.btnAdd.Text = value
		End Set
	End Property

	Public Property TargetCount As Integer
		Get
			' The hidden field holds a string, which converts implicitly to and from Integer.
			Return tmpHeader.hidCount.Value
		End Get
		Set(value As Integer)
			tmpHeader.hidCount.Value = value
		End Set
	End Property

	Private tmpHeader As New FormListHeaderTemplate
	Private tmpFooter As New FormListFooterTemplate

	''' <summary>
	''' Templates are created per instance and the click handler is attached once, so the same
	''' button placed by the footer template raises AddClick.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Me.HeaderTemplate = tmpHeader
		Me.FooterTemplate = tmpFooter
		AddHandler tmpFooter.btnAdd.Click, AddressOf btnAdd_Click
	End Sub

	Private Class FormListHeaderTemplate
		Implements ITemplate

		Public hidCount As New HiddenField

		Public Sub New()
			' TargetCount starts at 1 until view state or a caller changes it.
			hidCount.Value = 1
		End Sub

		Public Sub InstantiateIn(ByVal container As Control) Implements ITemplate.InstantiateIn
			Dim pHolder As New PlaceHolder
			pHolder.Controls.Add(New LiteralControl("<section class='FormList'>"))
			container.Controls.Add(pHolder)
		End Sub
	End Class

	Private Class FormListFooterTemplate
		Implements ITemplate

		Public btnAdd As New Button

		Public Sub New()
			btnAdd.CausesValidation = False
			btnAdd.ID = "btnAdd"
		End Sub

		Public Sub InstantiateIn(ByVal container As Control) Implements ITemplate.InstantiateIn
			Dim pHolder As New PlaceHolder
			pHolder.Controls.Add(btnAdd)
			pHolder.Controls.Add(New LiteralControl("</section>"))
			container.Controls.Add(pHolder)
		End Sub
	End Class

	Protected Overrides Sub LoadViewState(savedState As Object)
		tmpFooter.btnAdd.CausesValidation = False

		' savedState must be the array built by SaveViewState: slot 0 holds the base state and
		' slot 1 holds the count.
		Dim oState() As Object = savedState
		MyBase.LoadViewState(oState(0))

		tmpHeader.hidCount.Value = oState(1)
	End Sub

	Protected Overrides Function SaveViewState() As Object
		' VB array bounds are inclusive, so this array has three slots and slot 2 stays Nothing.
		Dim oState(2) As Object
		oState(0) = MyBase.SaveViewState

		oState(1) = tmpHeader.hidCount.Value

		Return oState
	End Function

	Private Sub btnAdd_Click(sender As Object, e As EventArgs)
		RaiseEvent AddClick(sender, e)
	End Sub
End Class
