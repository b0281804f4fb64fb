' On load, gates the navigator on the current user's permissions, closing it or passing the same
' permission check down to the calendar tab contents, which also handles refreshes.
Imports System.ComponentModel

Public Class CalendarNavigator

    Sub RefreshData()
        Me.tabContents_Calendar.RefreshData()
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' Without this permission the form closes and the tab never receives the check.
        If Not permFunc.Invoke("Calendar Event Entry/Edit") Then
            Me.Close()
            Return
        End If

        Me.tabContents_Calendar.UpdatePerPermissions(permFunc)

    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Skips the permission check at design time.
        If Me.DesignMode Or LicenseManager.UsageMode = LicenseUsageMode.Designtime Then Return
        Try
            UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc())
        Catch ex As Exception
            Me.HandleException("Error opening navigator.", ex)
        End Try
    End Sub

End Class
