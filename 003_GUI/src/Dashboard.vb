Imports Logic

''' <summary>
''' The MDI's start page behind the child windows (shown instead of the company logo when the user holds the
''' "Dashboard" permission): who is signed in, to which company.
''' </summary>
Public Class Dashboard
    Inherits UserControl

    Private ReadOnly _mdi As Form
    Private ReadOnly lblWelcome As New Label With {.AutoSize = True, .Location = New Point(12, 12), .Font = New Font("Microsoft Sans Serif", 14.0!)}

    Public Sub New(mdi As Form)
        _mdi = mdi
        BackColor = SystemColors.Window
        Controls.Add(lblWelcome)
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        lblWelcome.Text = "Welcome, " & User.current.firstName & " " & User.current.lastName & " - " & CompanySettings.LoadCached().name
    End Sub
End Class
