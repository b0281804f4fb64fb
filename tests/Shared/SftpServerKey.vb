''' <summary>Puts the host key fingerprint of the SFTP server on this machine (written by .ci/services.d/30-sftp.sh) into
''' SuperVision's SftpHostKeyFingerprint setting, as a program's config gives it (linked into the test projects that
''' reach the SFTP server through SuperVision).</summary>
Public Module SftpServerKey

    Public Sub Trust(Optional fingerprint As String = Nothing)
        Dim settings = CType(GetType(SuperVision.SyncFrom).Assembly.GetType("SuperVision.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.SettingsBase)
        settings("SftpHostKeyFingerprint") = If(fingerprint, IO.File.ReadAllText("/tmp/sftp-hostkey").Trim())
    End Sub

End Module
