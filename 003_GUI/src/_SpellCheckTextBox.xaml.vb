' Code-behind for a WPF control that exposes its inner text box's MaxLength, MultiLine and Text as
' plain properties and re-raises that box's TextChanged as a basic EventHandler event.
Imports System.Windows
Imports System.Windows.Controls
Public Class _SpellCheckTextBox

    Public Property MaxLength As Integer
        Get
            Return txt.MaxLength
        End Get
        Set(value As Integer)
            txt.MaxLength = value
        End Set
    End Property

    Public Property MultiLine As Boolean
        Get
            ' MultiLine keeps no state of its own and is read back from the wrapping mode, so any
            ' mode other than NoWrap counts as multi-line.
            Return txt.TextWrapping <> TextWrapping.NoWrap
        End Get
        Set(value As Boolean)
            txt.TextWrapping = If(value, TextWrapping.Wrap, TextWrapping.NoWrap)
            txt.VerticalScrollBarVisibility = If(value, ScrollBarVisibility.Visible, ScrollBarVisibility.Hidden)
            txt.AcceptsReturn = value
        End Set
    End Property

    Public Property Text As String
        Get
            Return txt.Text
        End Get
        Set(value As String)
            txt.Text = value
        End Set
    End Property

    Public Event TextChanged As EventHandler

#Region "Internal Control Events"

    Private Sub txt_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txt.TextChanged
        RaiseEvent TextChanged(sender, e)
    End Sub

#End Region

End Class
