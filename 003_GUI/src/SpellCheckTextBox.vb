' A Panel that hosts either a plain WinForms TextBox or a SpellCheckTextBoxXaml, chosen once in
' the constructor, and forwards MaxLength, MultiLine and Text to whichever was created.
' XamlEnabled records that choice, and each typed property casts hosted according to it, so the
' flag and the hosted type must stay in step. The hosted control's TextChanged is re-raised
' through a shadowing TextChanged event, so callers subscribe to the panel itself.
Imports System.ComponentModel
Imports Logic
Public Class SpellCheckTextBox
    Inherits Panel

    Public Shadows Event TextChanged As EventHandler

#Region "Properties"
    Public Overloads Property MaxLength() As Integer
        Get
            If XamlEnabled Then Return CType(hosted, SpellCheckTextBoxXaml).MaxLength
            Return CType(hosted, TextBox).MaxLength
        End Get
        Set(value As Integer)
            If XamlEnabled Then
                CType(hosted, SpellCheckTextBoxXaml).MaxLength = value
            Else
                CType(hosted, TextBox).MaxLength = value
            End If
        End Set
    End Property

    Public Overloads Property MultiLine() As Boolean
        Get
            If XamlEnabled Then Return CType(hosted, SpellCheckTextBoxXaml).MultiLine
            Return CType(hosted, TextBox).Multiline
        End Get
        Set(value As Boolean)
            If XamlEnabled Then
                CType(hosted, SpellCheckTextBoxXaml).MultiLine = value
            Else
                CType(hosted, TextBox).Multiline = value
            End If
        End Set
    End Property

    Public Overloads Overrides Property Text() As String
        Get
            Return hosted.Text
        End Get
        Set(value As String)
            hosted.Text = value
        End Set
    End Property

    Public ReadOnly Property XamlEnabled As Boolean

    Private WithEvents hosted As Control
#End Region

    Public Sub New()

        ' The plain TextBox is chosen when the check returns True, and also when there is no
        ' current user or the check yields Nothing, because both cases fall back to True.
        If If(User.current?.HasPermission("Disable Xaml Controls", True), True) Then
            hosted = New TextBox
            XamlEnabled = False
            AddHandler CType(hosted, TextBox).TextChanged, AddressOf hosted_TextChanged
        Else
            hosted = New SpellCheckTextBoxXaml
            XamlEnabled = True
            AddHandler CType(hosted, SpellCheckTextBoxXaml).TextChanged, AddressOf hosted_TextChanged
        End If

        hosted.Top = 0
        hosted.Left = 0
        ' The hosted control is sized to the panel once here; anchoring all four sides then makes
        ' it follow later resizes of the panel.
        hosted.Width = Me.Width
        hosted.Height = Me.Height
        hosted.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right

        Me.Controls.Add(hosted)
    End Sub

    Private Sub hosted_TextChanged(sender As Object, e As EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

End Class
