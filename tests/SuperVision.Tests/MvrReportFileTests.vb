' Tests how MvrReportFile reads an MVR document: one MVRReports root with an ExternalReference and
' one MVRReport holding client, driver, license, classes, incidents and alerts. Report lets a test
' vary three things: the whole LicenseNumber element, the CommercialIncident text and the
' BirthDate text. Parse wraps the bytes in an UnprocessedFile with an mvr-style name. SftpTests
' uploads the same document, and SuperVisionAutoSyncTests uploads it after rewriting the ClientID,
' the licence number and the Quoteback.
Imports System.Text
Imports SuperVision
Imports Xunit

Public Class MvrReportFileTests

    ''' <summary>
    ''' license is the whole element, not just its text, so passing "" removes LicenseNumber
    ''' entirely, which is how the required-element test is set up.
    ''' </summary>
    Friend Shared Function Report(Optional license As String = "<LicenseNumber>D1234567</LicenseNumber>", Optional commercial As String = "Y",
                                  Optional birthDate As String = "1980-03-04") As String
        Return "<?xml version=""1.0""?><!DOCTYPE MVRReports SYSTEM ""mvr.dtd""><MVRReports><ExternalReference>SV42</ExternalReference>" &
            "<MVRReport AbstractDate=""2024-05-01"" ReportID=""9001"" Quoteback=""17"" RequestedBy=""Monitoring Request"">" &
            "<Client><ClientID>77</ClientID><ClientName>Acme</ClientName></Client>" &
            $"<Driver><FirstName>Ann</FirstName><LastName>Lee</LastName><BirthDate>{birthDate}</BirthDate></Driver>" &
            $"<License>{license}<LicenseState>TX</LicenseState><ClientRiskPoints>6.5</ClientRiskPoints></License>" &
            "<LicenseComments><LicenseComment><Text>Corrective lenses</Text></LicenseComment></LicenseComments>" &
            "<Classes><Class><Code>A</Code><Status>VALID</Status><ExpirationDate>2027-01-31</ExpirationDate>" &
            "<Restrictions><Restriction><Text>B</Text></Restriction></Restrictions><Endorsements><Endorsement><Text>N</Text></Endorsement></Endorsements></Class></Classes>" &
            "<Incidents><Incident><Type>CONV</Type><ViolSusDate>2023-02-03</ViolSusDate><StatePoints>3</StatePoints>" &
            $"<CommercialIncident>{commercial}</CommercialIncident><AcknowledgedBy FirstName=""Bo"" LastName=""Ray""/>" &
            "<Attributes><Attribute><Type>ACD Code</Type><Text>S92</Text></Attribute></Attributes></Incident></Incidents>" &
            "<AdditionalAlerts><AdditionalAlert><Date>2023-06-07</Date><Description>Crash</Description></AdditionalAlert></AdditionalAlerts>" &
            "</MVRReport></MVRReports>"
    End Function

    Friend Shared Function Parse(xml As String) As MvrReportFile
        Return New MvrReportFile(New UnprocessedFile("1.mvr.2.3.xml", Now, Encoding.UTF8.GetBytes(xml)))
    End Function

    <Fact>
    Public Sub ReadsReportWithItsChildren()
        Dim r = Parse(Report()).MvrReports.Single()
        Assert.Equal("SV42", r.ExternalReference)
        Assert.Equal("17", r.Quoteback)
        ' ReportId, ClientRiskPoints and a class's ExpirationDate are nullable and are filled
        ' here, so .Value is read. ClientId is read from the Client element, not from the report's
        ' attributes.
        Assert.Equal(9001, r.ReportId.Value)
        Assert.Equal(77, r.ClientId)
        Assert.Equal(#3/4/1980#, r.BirthDate)
        Assert.Equal(6.5, r.ClientRiskPoints.Value)
        Assert.Equal({"Corrective lenses"}, r.LicenseComments)
        Assert.Equal({"B"}, r.Classes.Single().Restrictions)
        Assert.Equal(#1/31/2027#, r.Classes.Single().ExpirationDate.Value)
        Dim incident = r.Incidents.Single()
        ' The default CommercialIncident text "Y" reads as True.
        Assert.True(incident.CommercialIncident)
        Assert.Equal("Ray", incident.AcknowledgedByLastName)
        Assert.Equal("S92", incident.Attributes.Single(Function(a) a.Type = "ACD Code").Text)
        Assert.Equal("Crash", r.AdditionalAlerts.Single().Description)
    End Sub

    <Fact>
    Public Sub MissingRequiredElementIsAFormatError()
        Dim ex = Assert.Throws(Of FormatException)(Function() Parse(Report(license:="")))
        ' The error message names the missing element by its path relative to the MVRReport, here
        ' ./License/LicenseNumber.
        Assert.Contains("./License/LicenseNumber", ex.Message)
    End Sub

    <Fact>
    Public Sub UnreadableBirthDateBecomesTheNoDateValue()
        ' A BirthDate that cannot be read as a date does not fail the file; it becomes the no-date
        ' value, the same one RosterTests uses for an invalid DOB.
        Assert.Equal(#9/9/9998#, Parse(Report(birthDate:="unknown")).MvrReports.Single().BirthDate)
    End Sub

    ''' <summary>
    ''' The flag text maps this way: "Y" and "C" give True, "n" gives False, and "u" gives Nothing
    ''' (unknown).
    ''' </summary>
    <Theory>
    <InlineData("n", False)>
    <InlineData("C", True)>
    <InlineData("u", Nothing)>
    Public Sub CommercialIncidentFlags(text As String, expected As Boolean?)
        Assert.Equal(expected, Parse(Report(commercial:=text)).MvrReports.Single().Incidents.Single().CommercialIncident)
    End Sub

    <Fact>
    Public Sub UnknownCommercialIncidentFlagIsAFormatError()
        ' Any text outside the known flags fails the whole file with a FormatException rather than
        ' reading as unknown.
        Assert.Throws(Of FormatException)(Function() Parse(Report(commercial:="maybe")))
    End Sub

End Class
