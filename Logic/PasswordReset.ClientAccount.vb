''' <summary>More of PasswordReset: a reset code for a client portal account.</summary>
Partial Public Class PasswordReset

    Public Sub New(account As ClientAccount)
        accountType = "client"
        accountId = account.id
    End Sub
End Class
