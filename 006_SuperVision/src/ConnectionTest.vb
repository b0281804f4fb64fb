Imports Renci.SshNet

'Checks that the SuperVision SFTP server accepts the credentials and the input folder can be listed.
Public Class ConnectionTest
    Dim _host As String
    Dim _username As String
    Dim _password As String

    Public Sub New(Host As String, Username As String, Password As String)
        _host = Host
        _username = Username
        _password = Password
    End Sub

    Function TestConnection() As Boolean
        Try
            Using sftp As New SftpClient(_host, My.Settings.SftpPort, _username, _password)
                AddHandler sftp.HostKeyReceived, AddressOf SftpHostKey.Check
                sftp.Connect()
                sftp.ListDirectory(My.Settings.InputDirectory)
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
