' Pulls new XML report files from an SFTP input directory and sorts them by type. GetUpdates opens
' one connection, lists the qualifying files into Unprocessed, then downloads and parses each file
' of a known type. Each parsed file goes into ImportRejects, MvrReports or Pointers, or into
' ErrorFiles when its constructor throws. Files of other types stay in Unprocessed. LatestFileDate
' records the newest timestamp listed.
Imports Renci.SshNet
Imports Renci.SshNet.Sftp

Public Class SyncFrom
    Public Property ImportRejects As New List(Of ImportRejectsFile)
    Public Property MvrReports As New List(Of MvrReportFile)
    Public Property Pointers As New List(Of PointerFile)
    Public Property Unprocessed As New List(Of UnprocessedFile)
    Public Property ErrorFiles As New List(Of ErrorFile)
    Public Property LatestFileDate As Date = Date.MinValue

    Dim _host As String
    Dim _username As String
    Dim _password As String

    Public Sub New(Host As String, Username As String, Password As String)
        _host = Host
        _username = Username
        _password = Password
    End Sub

    Sub GetUpdates(StartDate As Date)
        Using sftp As New SftpClient(_host, My.Settings.SftpPort, _username, _password)
            ' The handler is attached before Connect so it receives the host key during the
            ' handshake.
            AddHandler sftp.HostKeyReceived, AddressOf SftpHostKey.Check
            sftp.Connect()
            _GetFiles(sftp, StartDate)
            _ProcessFiles(sftp)
        End Using
    End Sub

    Private Sub _GetFiles(sftp As SftpClient, StartDate As Date)
        For Each file In sftp.ListDirectory(My.Settings.InputDirectory)
            ' Only strictly newer files pass, so a file stamped exactly StartDate is skipped; the
            ' extension test ignores case.
            If file.LastWriteTime <= StartDate Then Continue For
            If Not file.Name.ToLower().EndsWith(".xml") Then Continue For
            ' LatestFileDate only rises, and only for files that passed both filters.
            If file.LastWriteTime > LatestFileDate Then LatestFileDate = file.LastWriteTime
            Unprocessed.Add(New UnprocessedFile(file, My.Settings.InputDirectory))
        Next
    End Sub

    Private Function _ProcessFile(sftp As SftpClient, file As UnprocessedFile) As Boolean
        ' Only these four types are downloaded. A parse failure is kept as an ErrorFile, and
        ' either way the True result removes the file from Unprocessed.
        If {"importrejects", "processingrejects", "mvr", "pointer"}.Contains(file.Type) Then
            file.Download(sftp)
            Try
                Select Case file.Type
                    Case "importrejects"
                        ImportRejects.Add(New ImportRejectsFile(file))
                    Case "mvr"
                        MvrReports.Add(New MvrReportFile(file))
                    Case "pointer"
                        Pointers.Add(New PointerFile(file))
                    Case "processingrejects"
                End Select
            Catch ex As Exception
                ErrorFiles.Add(New ErrorFile(file, ex))
            End Try
            Return True
        Else
            'Skip files we don't care about for now
            Return False
        End If
    End Function

    Private Sub _ProcessFiles(sftp As SftpClient)
        ' Walks backwards so that RemoveAt never shifts an index still to be visited.
        For i = Unprocessed.Count - 1 To 0 Step -1
            If _ProcessFile(sftp, Unprocessed(i)) Then Unprocessed.RemoveAt(i)
        Next
    End Sub
End Class

Public Class UnprocessedFile
    Public Property Directory As String
    Public Property Name As String
    Public Property LastModified As Date
    Public Property Size As Integer
    Public Property Content As Byte()
    ''' <summary>
    ''' Name is split on dots, and fewer than four parts gives Nothing. Exactly four parts gives a
    ''' type only for processingrejects, as in a.processingrejects.b.xml. Five or more parts give
    ''' the second part in lower case when the last is xml, so a.Pointer.b.c.xml yields pointer.
    ''' </summary>
    Public ReadOnly Property Type As String
        Get
            Dim parts = Name.Split(".")
            Select Case parts.Length
                Case 4
                    If parts.Last().ToLower() = "xml" And parts(1).ToLower() = "processingrejects" Then Return parts(1).ToLower() Else Return Nothing
                Case Is < 4
                    Return Nothing
                Case Else
                    If parts.Last().ToLower() <> "xml" Then Return Nothing
            End Select


            Return parts(1).ToLower()
        End Get
    End Property
    Sub New(file As SftpFile, Directory As String)
        Me.Directory = Directory
        Name = file.Name
        LastModified = file.LastWriteTime
        Size = file.Length
    End Sub
    Sub New(name As String, lastModified As Date, content As Byte())
        Me.Name = name
        Me.LastModified = lastModified
        Me.Size = content.Length
        Me.Content = content
    End Sub
    Sub Download(sftp As SftpClient)
        ' Trimming trailing slashes keeps a single separator: /in/ and x.xml give /in/x.xml.
        Dim filename = Directory.TrimEnd("/") & "/" & Name
        Using stream As New IO.MemoryStream()
            sftp.DownloadFile(filename, stream)
            Content = stream.ToArray()
        End Using
    End Sub
End Class
