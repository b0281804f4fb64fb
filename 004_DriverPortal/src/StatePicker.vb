''' <summary>A drop-down of the US states (value = two-letter code), with an empty first item.</summary>
Public Class StatePicker
    Inherits DropDownList

    ''' <summary>
    ''' Fifty-one two-letter codes, the states plus DC, in order of the state names, so DC sits
    ''' between DE and FL; this one shared array serves every picker on every page.
    ''' </summary>
    Private Shared ReadOnly States As String() = {
        "AL", "AK", "AZ", "AR", "CA", "CO", "CT", "DE", "DC", "FL", "GA", "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA", "ME",
        "MD", "MA", "MI", "MN", "MS", "MO", "MT", "NE", "NV", "NH", "NJ", "NM", "NY", "NC", "ND", "OH", "OK", "OR", "PA", "RI",
        "SC", "SD", "TN", "TX", "UT", "VT", "VA", "WA", "WV", "WI", "WY"}

    Protected Overrides Sub OnInit(e As EventArgs)
        MyBase.OnInit(e)
        ' A list that already has items, for example from markup, is left as it is, so the codes
        ' are never added twice and a custom list is not overwritten.
        If Items.Count = 0 Then
            Items.Add(New ListItem("", ""))
            For Each s In States
                Items.Add(New ListItem(s, s))
            Next
        End If
    End Sub
End Class
