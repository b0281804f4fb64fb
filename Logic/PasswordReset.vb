' Creates one-time reset codes. A constructor records which account the code is for. Create then
' makes the random code, sets its expiry and inserts the row. code and expires hold nothing until
' Create has run.
Imports System.Security.Cryptography

''' <summary>
''' A one-time password reset code for an account (table web_PasswordReset), valid for 24 hours from Create.
''' </summary>
Public Class PasswordReset
    Public Property code As String
    Public Property accountType As String
    Public Property accountId As Integer
    Public Property expires As Date

    Public Sub New(account As DriverAccount)
        accountType = "driver"
        accountId = account.id
    End Sub

    Public Sub Create()
        ' Allocates 24 bytes. Since 24 divides by 3, the Base64 text is exactly 32 characters
        ' long, with no "=" padding.
        Dim bytes(23) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        ' Replacing "+" and "/" leaves only characters that can sit in a URL unescaped.
        code = Convert.ToBase64String(bytes).Replace("+", "-").Replace("/", "_")
        ' The expiry uses local time from Date.Now.
        expires = Date.Now.AddHours(24)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("INSERT INTO web_PasswordReset (code, accountType, accountId, expires) VALUES (@code, @type, @id, @expires)", cn)
                cmd.Parameters.AddWithValue("code", code)
                cmd.Parameters.AddWithValue("type", accountType)
                cmd.Parameters.AddWithValue("id", accountId)
                cmd.Parameters.AddWithValue("expires", expires)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
