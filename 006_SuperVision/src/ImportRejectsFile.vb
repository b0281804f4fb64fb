' Parses a SuperVision ImportRejects XML file into its file date, its file ID and one RejectData
' for each ImportReject element. The constructor copies the name, time and bytes from the
' UnprocessedFile and parses straight away, so a caller either gets a fully read object or an
' exception. Every value is read through _GetValue, which takes the first match of a path relative
' to a node.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath

Public Class ImportRejectsFile

    'constructor from an UnprocessedFile
    Public Sub New(unprocessed As UnprocessedFile)
        Me.Name = unprocessed.Name
        Me.LastModified = unprocessed.LastModified
        Me.Content = unprocessed.Content
        ' Content must already be set here, because _Process reads it. Bad XML, a missing required
        ' node or a date CDate cannot read all throw out of the constructor.
        _Process()
    End Sub

    'name and metadata for the rejects file
    Public Property Name As String
    Public Property LastModified As Date
    Public Property Content As Byte()

    'the payload: /ImportRejects[@FileDate, @FileID]/ImportReject/{Driver, License, Error}
    Public Property FileDate As Date
    Public Property FileId As String
    Public Property Rejects As New List(Of RejectData)

    Public Structure RejectData
        Public Property DriverReferenceNumber As String
        Public Property FirstName As String
        Public Property MiddleName As String
        Public Property LastName As String
        Public Property BirthDate As Date
        Public Property LicenseNumber As String
        Public Property LicenseState As String
        Public Property ErrorCode As String
        Public Property ErrorDescription As String
    End Structure

    Private Function _GetValue(nav As XPathNavigator, path As String, Optional required As Boolean = True) As String
        Dim iter = nav.Select(path)
        If iter.MoveNext() Then
            Return iter.Current.Value
        Else
            ' Only a missing path gives Nothing; an element that is present but empty gives an
            ' empty string.
            If Not required Then Return Nothing
            Throw New FormatException(String.Format("Required XPath path missing: {0}", path))
        End If
    End Function

    Private Sub _Process()
        Dim doc As XPathDocument
        Using stream As New MemoryStream(Content)
            ' While the bytes are read, DTDs are skipped and no external resource is resolved.
            Using reader = XmlReader.Create(stream, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                doc = New XPathDocument(reader)
            End Using
        End Using
        Dim top = doc.CreateNavigator().SelectSingleNode("/ImportRejects")
        ' A root element with any other name fails here, with the same message format that
        ' _GetValue uses.
        If top Is Nothing Then Throw New FormatException("Required XPath path missing: /ImportRejects")
        ' CDate throws InvalidCastException on text it cannot read as a date, so bad FileDate and
        ' BirthDate values fail with a different exception type than missing nodes.
        FileDate = CDate(_GetValue(top, "./@FileDate"))
        FileId = _GetValue(top, "./@FileID")
        ' A root with no ImportReject children leaves Rejects empty. For example, a reject lacking
        ' MiddleName gets Nothing there, while one lacking LastName throws FormatException naming
        ' ./Driver/LastName.
        For Each reject As XPathNavigator In top.Select("./ImportReject")
            Rejects.Add(New RejectData With {
                .DriverReferenceNumber = _GetValue(reject, "./Driver/DriverReferenceNumber", False),
                .FirstName = _GetValue(reject, "./Driver/FirstName"),
                .MiddleName = _GetValue(reject, "./Driver/MiddleName", False),
                .LastName = _GetValue(reject, "./Driver/LastName"),
                .BirthDate = CDate(_GetValue(reject, "./Driver/BirthDate")),
                .LicenseNumber = _GetValue(reject, "./License/LicenseNumber"),
                .LicenseState = _GetValue(reject, "./License/LicenseState"),
                .ErrorCode = _GetValue(reject, "./Error/Code"),
                .ErrorDescription = _GetValue(reject, "./Error/Description", False)
            })
        Next
    End Sub
End Class
