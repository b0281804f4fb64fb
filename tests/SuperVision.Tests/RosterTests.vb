Imports System.Text
Imports Xunit

Public Class RosterTests

    <Fact>
    Public Sub WriteQuotesValuesAndTrimsSsnAndZip()
        Dim entry As New SuperVision.RosterEntry With {
            .ClientId = "77", .State = "TX", .LicenseNumber = "D123", .FirstName = "Ann", .MiddleName = "",
            .LastName = "O""Neil", .DOB = #3/4/1980#, .CDLDriver = True, .LastMVRDate = #9/9/9998#,
            .SSN = "123-45-6789", .PostalCode = "75001-1234", .WorkStartDate = Nothing}
        Dim sb As New StringBuilder()
        entry.Write(sb)
        Dim q = Function(v As String) """" & v & """"
        Dim expected = String.Join(",", {q("77"), q("TX"), q("D123"), q("Ann"), "", q("O""""Neil"), q("03/04/1980"), "", "", "",
                                         q("yes"), "", q("123456789"), q("75001"), "", ""})
        Assert.Equal(expected, sb.ToString().TrimEnd())
    End Sub

End Class
