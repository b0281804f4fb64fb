Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' String helpers: SSN/DL numbers are kept encrypted (AES-256, key derived from Database.EncryptionKey,
''' random IV stored in front of the cipher text, Base64) and shown masked.
''' </summary>
Public Module StringExtensions
    Private ReadOnly _salt As Byte() = Encoding.ASCII.GetBytes("Logic.StringExtensions")

    Private Function _CreateCipher(key As String) As Aes
        Dim aes = System.Security.Cryptography.Aes.Create()
        Using derive As New Rfc2898DeriveBytes(If(key, ""), _salt, 1000)
            aes.Key = derive.GetBytes(32)
        End Using
        Return aes
    End Function

    ''' <summary>Encrypts the text with the key; Nothing/DBNull/"" give "".</summary>
    <Extension>
    Public Function passwordEncrypt(value As Object, key As String) As String
        Dim text = Conversion.ToString(value)
        If text = "" Then Return ""
        Using aes = _CreateCipher(key)
            aes.GenerateIV()
            Using output As New MemoryStream()
                output.Write(aes.IV, 0, aes.IV.Length)
                Using crypto As New CryptoStream(output, aes.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim plain = Encoding.UTF8.GetBytes(text)
                    crypto.Write(plain, 0, plain.Length)
                End Using
                Return Convert.ToBase64String(output.ToArray())
            End Using
        End Using
    End Function

    ''' <summary>Decrypts what passwordEncrypt made with the same key; Nothing/DBNull/"" give "".</summary>
    <Extension>
    Public Function passwordDecrypt(value As Object, key As String) As String
        Dim text = Conversion.ToString(value)
        If text = "" Then Return ""
        Dim data = Convert.FromBase64String(text)
        Using aes = _CreateCipher(key)
            Dim iv(aes.BlockSize \ 8 - 1) As Byte
            Array.Copy(data, iv, iv.Length)
            aes.IV = iv
            Using input As New MemoryStream(data, iv.Length, data.Length - iv.Length)
                Using crypto As New CryptoStream(input, aes.CreateDecryptor(), CryptoStreamMode.Read)
                    Using reader As New StreamReader(crypto, Encoding.UTF8)
                        Return reader.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>Shows only the last four digits of a social security number: XXX-XX-1234.</summary>
    <Extension>
    Public Function MaskSocial(value As Object) As String
        Dim digits = New String(Conversion.ToString(value).Where(Function(c) Char.IsDigit(c)).ToArray())
        If digits = "" Then Return ""
        Return "XXX-XX-" & If(digits.Length > 4, digits.Substring(digits.Length - 4), digits)
    End Function

    ''' <summary>The text as UTF-8 bytes.</summary>
    <Extension>
    Public Function ToBytes(value As String) As Byte()
        Return Encoding.UTF8.GetBytes(If(value, ""))
    End Function
End Module
