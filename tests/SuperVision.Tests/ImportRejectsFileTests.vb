' Tests that ImportRejectsFile reads an import-rejects document: the FileDate and FileID
' attributes of the root, and each ImportReject's driver, licence and error. Rejects builds the
' document and is also used by SftpTests to put a readable rejects file on the server.
Imports System.Text
Imports SuperVision
Imports Xunit

Public Class ImportRejectsFileTests

    ''' <summary>
    ''' fileDate carries its own leading space and attribute name, so passing "" yields a root with
    ''' only FileID and no FileDate at all.
    ''' </summary>
    Friend Shared Function Rejects(Optional fileDate As String = " FileDate=""2024-05-02""") As String
        Return $"<ImportRejects{fileDate} FileID=""F-88"">" &
            "<ImportReject><Driver><DriverReferenceNumber>D-1</DriverReferenceNumber><FirstName>Ann</FirstName><LastName>Lee</LastName>" &
            "<BirthDate>1980-03-04</BirthDate></Driver><License><LicenseNumber>X1</LicenseNumber><LicenseState>TX</LicenseState></License>" &
            "<Error><Code>E12</Code><Description>Invalid licence number</Description></Error></ImportReject>" &
            "<ImportReject><Driver><FirstName>Bo</FirstName><LastName>Ray</LastName><BirthDate>1975-01-02</BirthDate></Driver>" &
            "<License><LicenseNumber>X2</LicenseNumber><LicenseState>OK</LicenseState></License><Error><Code>E7</Code></Error></ImportReject>" &
            "</ImportRejects>"
    End Function

    Private Shared Function Parse(xml As String) As ImportRejectsFile
        Return New ImportRejectsFile(New UnprocessedFile("1.importrejects.2.3.xml", Now, Encoding.UTF8.GetBytes(xml)))
    End Function

    <Fact>
    Public Sub ReadsFileHeaderAndEachReject()
        Dim file = Parse(Rejects())
        Assert.Equal(#5/2/2024#, file.FileDate)
        Assert.Equal("F-88", file.FileId)
        Assert.Equal({"X1", "X2"}, file.Rejects.Select(Function(r) r.LicenseNumber))
        Assert.Equal("Invalid licence number", file.Rejects(0).ErrorDescription)
        Assert.Equal(#1/2/1975#, file.Rejects(1).BirthDate)
        ' The second reject has no DriverReferenceNumber element, and the property is Nothing
        ' rather than an empty string.
        Assert.Null(file.Rejects(1).DriverReferenceNumber)
    End Sub

    <Fact>
    Public Sub MissingFileDateIsAFormatError()
        ' Without the FileDate attribute the constructor throws a FormatException instead of
        ' leaving the date unset.
        Assert.Throws(Of FormatException)(Function() Parse(Rejects(fileDate:="")))
    End Sub

End Class
