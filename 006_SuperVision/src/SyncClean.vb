' Connects once to the SFTP input folder, deletes each regular file last written before the
' cut-off and returns how many files it deleted and how many it kept.
Imports Renci.SshNet

'Deletes SuperVision's files in the input folder that are older than a cut-off date.
Public Class SyncClean
    Dim _host As String
    Dim _username As String
    Dim _password As String

    Public Sub New(Host As String, Username As String, Password As String)
        _host = Host
        _username = Username
        _password = Password
    End Sub

    Function Clean(CutoffDate As Date) As (deleted As Integer, skipped As Integer)
        Dim deleted = 0, skipped = 0
        Using sftp As New SftpClient(_host, My.Settings.SftpPort, _username, _password)
            ' The handler is attached before Connect so the host key is checked during the
            ' handshake; an untrusted key stops the connection.
            AddHandler sftp.HostKeyReceived, AddressOf SftpHostKey.Check
            sftp.Connect()
            For Each file In sftp.ListDirectory(My.Settings.InputDirectory)
                If Not file.IsRegularFile Then Continue For
                ' The comparison is strict, so a file written exactly at the cut-off is kept and
                ' counted as skipped. Directories and links are counted in neither total.
                If file.LastWriteTime < CutoffDate Then
                    sftp.DeleteFile(file.FullName)
                    deleted += 1
                Else
                    skipped += 1
                End If
            Next
        End Using
        Return (deleted, skipped)
    End Function
End Class
