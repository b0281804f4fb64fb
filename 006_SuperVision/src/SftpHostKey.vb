Imports Renci.SshNet.Common

'The SFTP server is trusted only when the MD5 fingerprint of its host key (aa:bb:..., as ssh-keygen -l -E md5 shows it)
'is the one in the SftpHostKeyFingerprint setting.
Friend Module SftpHostKey
    Sub Check(sender As Object, e As HostKeyEventArgs)
        e.CanTrust = String.Equals(BitConverter.ToString(e.FingerPrint).Replace("-", ":"), My.Settings.SftpHostKeyFingerprint, StringComparison.OrdinalIgnoreCase)
    End Sub
End Module
