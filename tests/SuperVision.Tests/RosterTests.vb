' Tests the SuperVision roster in three ways: how a RosterEntry writes itself as a CSV line, how
' RosterSyncTo.PushUpdates drops invalid entries and uploads the rest to /incoming on the SFTP
' server, and how it refuses a server whose host key differs from the configured fingerprint. The
' host-key test swaps in a wrong fingerprint and restores the real one in Finally, so the other
' tests in the run still connect. Each push uses a fresh account name, so its file can be found by
' prefix and deleted.
Imports System.Text
Imports Xunit

Public Class RosterTests

    ''' <summary>
    ''' The shared constructor runs once, before the class is first used, so every test starts with
    ''' the server's real fingerprint in the settings.
    ''' </summary>
    Shared Sub New()
        SftpServerKey.Trust()
    End Sub

    <Fact>
    Public Sub WriteQuotesValuesAndTrimsSsnAndZip()
        Dim entry As New SuperVision.RosterEntry With {
            .ClientId = "77", .State = "TX", .LicenseNumber = "D123", .FirstName = "Ann", .MiddleName = "",
            .LastName = "O""Neil", .DOB = #3/4/1980#, .CDLDriver = True, .LastMVRDate = #9/9/9998#,
            .SSN = "123-45-6789", .PostalCode = "75001-1234", .WorkStartDate = Nothing}
        Dim sb As New StringBuilder()
        entry.Write(sb)
        Dim q = Function(v As String) """" & v & """"
        ' Expected line: non-empty text is quoted, with an inner quote doubled, and empty text is
        ' left as a bare empty field. DOB is written as MM/dd/yyyy, CDLDriver True becomes "yes",
        ' and the no-date LastMVRDate and the Nothing WorkStartDate write no value. SSN loses its
        ' dashes, and the postal code is cut to its first five digits.
        Dim expected = String.Join(",", {q("77"), q("TX"), q("D123"), q("Ann"), "", q("O""""Neil"), q("03/04/1980"), "", "", "",
                                         q("yes"), "", q("123456789"), q("75001"), "", ""})
        ' TrimEnd drops whatever line ending Write appends, so only the fields are compared.
        Assert.Equal(expected, sb.ToString().TrimEnd())
    End Sub

    <Fact>
    Public Sub PushUpdatesUploadsTheRosterAndSkipsBadDates()
        Dim account = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sync As New SuperVision.RosterSyncTo(account, SftpTests.Host, SftpTests.User, SftpTests.Password)
        Dim ok As New SuperVision.RosterEntry With {.ClientId = "77", .State = "TX", .LicenseNumber = "OK1", .DOB = #3/4/1980#, .LastMVRDate = Today.AddDays(-10)}
        ' The no-date DOB and a LastMVRDate five days ahead are both rejected; only the OK1 entry
        ' should reach the file.
        Dim noDob As New SuperVision.RosterEntry With {.ClientId = "77", .State = "TX", .LicenseNumber = "BAD1", .DOB = #9/9/9998#}
        Dim futureMvr As New SuperVision.RosterEntry With {.ClientId = "77", .State = "TX", .LicenseNumber = "BAD2", .DOB = #3/4/1980#, .LastMVRDate = Today.AddDays(5)}
        sync.RosterEntries.AddRange({ok, noDob, futureMvr})

        sync.PushUpdates()

        ' SkippedEntries keep the order in which the entries were added, each with its reason.
        Assert.Equal({"DOB is invalid", "Last MVR date is in the future"}, sync.SkippedEntries.Select(Function(e) e.ErrorMessage))
        Using sftp As New Renci.SshNet.SftpClient(SftpTests.Host, 2222, SftpTests.User, SftpTests.Password)
            sftp.Connect()
            Dim file = sftp.ListDirectory("/incoming").Single(Function(f) f.Name.StartsWith(account & "."))
            Dim lines = sftp.ReadAllLines(file.FullName)
            Assert.StartsWith("Clientid ,State,Lic#", lines(0))
            ' Two lines means the header plus the single valid entry; the skipped ones write
            ' nothing.
            Assert.Equal(2, lines.Length)
            Assert.Contains("""OK1""", lines(1))
            sftp.DeleteFile(file.FullName)
        End Using
    End Sub

    ' A server showing another host key than the configured one gets neither the sign-in nor the roster
    <Fact>
    Public Sub PushUpdatesRefusesAServerWithAnotherHostKey()
        Dim account = "R" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sync As New SuperVision.RosterSyncTo(account, SftpTests.Host, SftpTests.User, SftpTests.Password)
        sync.RosterEntries.Add(New SuperVision.RosterEntry With {.ClientId = "77", .State = "TX", .LicenseNumber = "OK1", .DOB = #3/4/1980#})
        ' A fingerprint that does not match the server's key, so the connection must be refused.
        SftpServerKey.Trust("00:11:22:33:44:55:66:77:88:99:aa:bb:cc:dd:ee:ff")
        Try
            ' PushUpdates throws on the host-key check, before signing in or uploading; the
            ' listing below confirms that no file with this account's prefix arrived.
            Assert.Throws(Of Renci.SshNet.Common.SshConnectionException)(Sub() sync.PushUpdates())
        Finally
            SftpServerKey.Trust()
        End Try
        Using sftp As New Renci.SshNet.SftpClient(SftpTests.Host, 2222, SftpTests.User, SftpTests.Password)
            sftp.Connect()
            Assert.DoesNotContain(sftp.ListDirectory("/incoming"), Function(f) f.Name.StartsWith(account & "."))
        End Using
    End Sub

End Class
