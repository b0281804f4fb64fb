''' <summary>
''' Drop-down of the US states (two-letter codes), with an empty first item for no choice.
''' </summary>
Public Class StatePicker
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' 51 codes, DC among them, shown in this order after the empty item.
    ''' </summary>
    Private Shared ReadOnly States As String() = {
        "AL", "AK", "AZ", "AR", "CA", "CO", "CT", "DE", "DC", "FL", "GA", "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA",
        "ME", "MD", "MA", "MI", "MN", "MS", "MO", "MT", "NE", "NV", "NH", "NJ", "NM", "NY", "NC", "ND", "OH", "OK", "OR",
        "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VT", "VA", "WA", "WV", "WI", "WY"}

    Public Property SelectedValue As String
        Get
            Return ddlState.SelectedValue
        End Get
        Set(value As String)
            ' If a value is set before Init has filled the list, the list is built first so the
            ' lookup has items to search.
            If ddlState.Items.Count = 0 Then Rebind()
            ' Nothing becomes empty, and the value is trimmed and upper-cased, so " tx" selects
            ' TX. A value that is not in the list leaves nothing selected, and the empty first
            ' item then shows.
            Dim item = ddlState.Items.FindByValue(If(value, "").Trim.ToUpper)
            ddlState.ClearSelection()
            If item IsNot Nothing Then item.Selected = True
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return ddlState.Enabled
        End Get
        Set(value As Boolean)
            ddlState.Enabled = value
        End Set
    End Property

    ''' <summary>Fills the list again, keeping the current choice.</summary>
    Public Sub Rebind()
        Dim current = ddlState.SelectedValue
        ddlState.Items.Clear()
        ddlState.Items.Add(New ListItem("", ""))
        For Each state In States
            ddlState.Items.Add(New ListItem(state, state))
        Next
        ' If the old choice is no longer in the list, nothing is selected and the empty item
        ' shows.
        Dim item = ddlState.Items.FindByValue(current)
        If item IsNot Nothing Then item.Selected = True
    End Sub

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Rebind runs only when the list is empty, so the items are not added twice after the
        ' setter has already built them.
        If ddlState.Items.Count = 0 Then Rebind()
    End Sub

End Class
