' Turns the XML bytes of a downloaded report into typed fields. The constructor copies name,
' timestamp and content from an UnprocessedFile and then calls _Process. _Process loads Content
' into an XPathDocument and reads the root's attributes and its Client, Driver and License
' children. Each Pointers/Pointer element becomes one PointerData in Pointers. A missing node or a
' bad date throws out of the constructor, so no partly filled object reaches the caller.
Imports System.IO
Imports System.Xml
Public Class PointerFile

    Sub New(unprocessed As UnprocessedFile)
        Name = unprocessed.Name
        LastModified = unprocessed.LastModified
        Content = unprocessed.Content
        ' _Process must come after Content is set. Pointers already holds an empty list here,
        ' because property initializers run before the constructor body.
        _Process()
    End Sub

    Public Property Name As String
    Public Property LastModified As Date

    Public Property Content As Byte()

    Public Property AbstractDate As Date
    Public Property ReportID As String
    'Client info
    Public Property ClientID As String
    Public Property ClientName As String
    Public Property DivisionName As String
    Public Property DivisionTag As String
    'Driver info
    Public Property DriverReferenceNumber As String
    Public Property FirstName As String
    Public Property MiddleName As String
    Public Property LastName As String
    Public Property BirthDate As Date
    'License Info
    Public Property LicenseNumber As String
    Public Property LicenseState As String

    ''' <summary>
    ''' Returns the string value of the first node that path selects relative to nav. When nothing
    ''' matches, a required lookup throws FormatException naming the path, and an optional one
    ''' returns Nothing.
    ''' </summary>
    Private Function _GetValue(nav As XPath.XPathNavigator, path As String, Optional required As Boolean = True) As String
        Dim iter = nav.Select(path)
        If iter.MoveNext() Then
            Return iter.Current.Value
        Else
            If Not required Then Return Nothing
            Throw New FormatException(String.Format("Required XPath path missing: {0}", path))
        End If
    End Function
    Private Sub _Process()
        Dim doc As XPath.XPathDocument
        ' DTDs are parsed, but with no XmlResolver no external resource is fetched.
        Dim settings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Parse, .XmlResolver = Nothing}
        Using stream As New MemoryStream(Content)
            Using reader = XmlReader.Create(stream, settings)
                doc = New XPath.XPathDocument(reader)
            End Using
        End Using
        Dim nav = doc.CreateNavigator()
        Dim top = nav.SelectSingleNode("/*")
        ' Text is converted implicitly to Date here and for BirthDate and ActivityDate; text that
        ' cannot convert throws InvalidCastException.
        AbstractDate = _GetValue(top, "./@AbstractDate")
        ReportID = _GetValue(top, "./@ReportID")
        ClientID = _GetValue(top, "./Client/ClientID")
        ClientName = _GetValue(top, "./Client/ClientName")
        DivisionName = _GetValue(top, "./Client/DivisionName")
        DivisionTag = _GetValue(top, "./Client/DivisionTag")
        DriverReferenceNumber = _GetValue(top, "./Driver/DriverReferenceNumber")
        FirstName = _GetValue(top, "./Driver/FirstName")
        MiddleName = _GetValue(top, "./Driver/MiddleName")
        LastName = _GetValue(top, "./Driver/LastName")
        BirthDate = _GetValue(top, "./Driver/BirthDate")
        LicenseNumber = _GetValue(top, "./License/LicenseNumber")
        LicenseState = _GetValue(top, "./License/LicenseState")
        For Each pointer As XPath.XPathNavigator In top.Select("./Pointers/Pointer")
            Pointers.Add(New PointerData With {
                .ActivityDate = _GetValue(pointer, "./ActivityDate")
            })
        Next
    End Sub
    Public Structure PointerData
        Public Property ActivityDate As Date
    End Structure
    Public Property Pointers As New List(Of PointerData)
End Class
