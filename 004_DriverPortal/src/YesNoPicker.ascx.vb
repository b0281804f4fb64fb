' User control that presents a two-item radio list as a nullable yes/no answer, with the list's
' selected index as the only stored state.
Imports System.Web.UI

''' <summary>
''' Validators attached to this control read Checked, so an unanswered picker gives them Nothing.
''' </summary>
<ValidationProperty("Checked")>
Public Class YesNoPicker
    Inherits System.Web.UI.UserControl

    Public Property Checked As Boolean?
        Get
            ' Index 0 means yes and 1 means no. Any other index, including -1 for no selection,
            ' gives Nothing.
            Select Case rbAnswer.SelectedIndex
                Case 0
                    Return True
                Case 1
                    Return False
                Case Else
                    Return Nothing
            End Select
        End Get
        Set(value As Boolean?)
            rbAnswer.SelectedIndex = If(value.HasValue, If(value.Value, 0, 1), -1)
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return rbAnswer.Enabled
        End Get
        Set(value As Boolean)
            rbAnswer.Enabled = value
        End Set
    End Property

    Public Property UndefinedValue As Boolean
        Get
            Dim raw As String = rbAnswer.Attributes("data-undefined")
            ' CStr stores the value as "True" or "False". A missing or empty attribute reads as
            ' False.
            Return Not String.IsNullOrEmpty(raw) AndAlso CBool(raw)
        End Get
        Set(value As Boolean)
            rbAnswer.Attributes("data-undefined") = CStr(value)
        End Set
    End Property

    Public Overrides ReadOnly Property ClientID As String
        Get
            Return rbAnswer.ClientID
        End Get
    End Property

End Class
