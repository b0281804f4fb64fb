' Tests the SuperVision SFTP classes against the local server: SyncFrom.GetUpdates sorting the
' files in /outgoing by kind and date, SyncClean deleting files by age, and ConnectionTest. Put,
' RemoveAll and Exists each open their own connection on port 2222. Put can backdate a file's
' last-write time, so a test decides what counts as new or old. Every test tags its file names
' with a fresh GUID and filters results by that tag, because the folder holds other tests' files
' too; RemoveAll deletes by the tag at the end.
Imports System.IO
Imports System.Text
Imports Renci.SshNet
Imports SuperVision
Imports Xunit

' Against the SFTP server on this machine (.ci/services.d/30-sftp.sh).
Public Class SftpTests
    ''' <summary>
    ''' Friend, so that RosterTests and SuperVisionAutoSyncTests reach the same server with the same
    ''' account.
    ''' </summary>
    Friend Const Host = "127.0.0.1", User = "supervision", Password = "supervision"

    Shared Sub New()
        SftpServerKey.Trust()
    End Sub

    ''' <summary>
    ''' The last-write time is set after the upload by reading the file's attributes, changing
    ''' LastWriteTime and writing them back, since the upload itself stamps the current time.
    ''' </summary>
    Friend Shared Sub Put(name As String, content As String, Optional lastWrite As Date? = Nothing)
        Using sftp As New SftpClient(Host, 2222, User, Password)
            sftp.Connect()
            sftp.UploadFile(New MemoryStream(Encoding.UTF8.GetBytes(content)), "/outgoing/" & name)
            If lastWrite.HasValue Then
                Dim attributes = sftp.GetAttributes("/outgoing/" & name)
                attributes.LastWriteTime = lastWrite.Value
                sftp.SetAttributes("/outgoing/" & name, attributes)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Deletes every file whose name contains the tag anywhere, so one call clears all the files of
    ''' a test.
    ''' </summary>
    Friend Shared Sub RemoveAll(tag As String)
        Using sftp As New SftpClient(Host, 2222, User, Password)
            sftp.Connect()
            For Each f In sftp.ListDirectory("/outgoing").Where(Function(x) x.Name.Contains(tag))
                sftp.DeleteFile(f.FullName)
            Next
        End Using
    End Sub

    Private Shared Function Exists(name As String) As Boolean
        Using sftp As New SftpClient(Host, 2222, User, Password)
            sftp.Connect()
            Return sftp.Exists("/outgoing/" & name)
        End Using
    End Function

    <Fact>
    Public Sub GetUpdatesSortsNewFilesByTypeAndKeepsBrokenOnesAsErrors()
        Dim tag = Guid.NewGuid().ToString("N")
        ' since is a minute back, so the files put now fall after it and the one backdated two
        ' days falls before it.
        Dim since = Now.AddMinutes(-1)
        Put($"77.mvr.{tag}.1.xml", MvrReportFileTests.Report())
        Put($"77.importrejects.{tag}.1.xml", ImportRejectsFileTests.Rejects())
        Put($"77.mvr.{tag}.2.xml", "<MVRReports><MVRReport>")
        Put($"77.summary.{tag}.1.xml", "<Summary/>")
        Put($"77.mvr.{tag}.old.xml", MvrReportFileTests.Report(), Now.AddDays(-2))

        Dim sync As New SyncFrom(Host, User, Password)
        sync.GetUpdates(since)

        ' Only the well-formed mvr file lands in MvrReports. The malformed one goes to ErrorFiles,
        ' the summary kind goes to Unprocessed, and the old one appears nowhere.
        Assert.Equal({$"77.mvr.{tag}.1.xml"}, sync.MvrReports.Select(Function(f) f.Name).Where(Function(n) n.Contains(tag)))
        Assert.Equal("D1234567", sync.MvrReports.Single(Function(f) f.Name.Contains(tag)).MvrReports.Single().LicenseNumber)
        Assert.Equal("F-88", sync.ImportRejects.Single(Function(f) f.Name.Contains(tag)).FileId)
        Dim broken = sync.ErrorFiles.Single(Function(f) f.File.Name.Contains(tag))
        Assert.Equal($"77.mvr.{tag}.2.xml", broken.File.Name)
        ' The broken file keeps the XmlException from reading it, rather than a FormatException.
        Assert.IsAssignableFrom(Of Xml.XmlException)(broken.Exception)
        Assert.Equal({$"77.summary.{tag}.1.xml"}, sync.Unprocessed.Select(Function(f) f.Name).Where(Function(n) n.Contains(tag)))
        ' LatestFileDate tracks the newest file taken, which is at least since.
        Assert.True(sync.LatestFileDate >= since)
        RemoveAll(tag)
    End Sub

    ' The listing takes .XML as .xml; the file is read like any other
    <Fact>
    Public Sub GetUpdatesReadsAFileNamedInCapitals()
        Dim tag = Guid.NewGuid().ToString("N")
        Put($"77.mvr.{tag}.1.XML", MvrReportFileTests.Report())

        Dim sync As New SyncFrom(Host, User, Password)
        sync.GetUpdates(Now.AddMinutes(-1))
        ' The files are removed before asserting, so a failed assertion leaves nothing behind in
        ' /outgoing.
        RemoveAll(tag)

        Assert.Equal({$"77.mvr.{tag}.1.XML"}, sync.MvrReports.Select(Function(f) f.Name).Where(Function(n) n.Contains(tag)))
    End Sub

    <Fact>
    Public Sub CleanDeletesOnlyFilesOlderThanTheCutoff()
        Dim tag = Guid.NewGuid().ToString("N")
        ' 40 days old against the 30-day cutoff below, so only this file should go.
        Put($"77.mvr.{tag}.old.xml", "<x/>", Now.AddDays(-40))
        Put($"77.mvr.{tag}.new.xml", "<x/>")

        Dim result = New SyncClean(Host, User, Password).Clean(Now.AddDays(-30))

        Assert.False(Exists($"77.mvr.{tag}.old.xml"))
        Assert.True(Exists($"77.mvr.{tag}.new.xml"))
        ' At least one, not exactly one, because other files in the shared folder are counted too.
        Assert.True(result.deleted >= 1 AndAlso result.skipped >= 1)
        RemoveAll(tag)
    End Sub

    <Fact>
    Public Sub ConnectionTestFailsWithAWrongPassword()
        Assert.True(New ConnectionTest(Host, User, Password).TestConnection())
        Assert.False(New ConnectionTest(Host, User, "wrong").TestConnection())
    End Sub

End Class
