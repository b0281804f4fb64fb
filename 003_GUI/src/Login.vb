Imports Logic

''' <summary>
''' Sign-in at start (the MDI shows it when it loads): the employee's user name and password are checked by
''' Logic.User; on success the MDI's menus are set per the user's permissions and shown. Cancel closes the program.
''' </summary>
Public Class Login

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            If User.Login(txtUsername.Text, txtPassword.Text) Then
                MDI.mainMenu.Visible = True 'the designer hides the menu until someone has signed in
                MDI.UpdatePerPermissions(User.current.GeneratePermissionFunc())
                Me.Close()
            Else
                MessageBox.Show("The user name or password is not correct.", "Sign In", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPassword.Text = ""
                txtPassword.Focus()
            End If
        Catch ex As Exception
            Me.HandleException("An Error Occurred while Signing In", ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        MDI.Close()
    End Sub
End Class
