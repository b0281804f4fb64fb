' Checks the Logic.Conversion helpers that turn raw database values into typed results. The theory
' feeds DBNull, Nothing and an empty string through every converter and expects zero, empty text,
' NullDate, False or Nothing. The facts cover parsable text, other numeric widths and text that
' fails to parse.
Imports Xunit

Public Class ConversionTests

    ''' <summary>
    ''' Each row is one argument array for the theory, so the three empty forms run as three
    ''' separate cases.
    ''' </summary>
    Public Shared ReadOnly Property EmptyValues As IEnumerable(Of Object())
        Get
            Return {New Object() {DBNull.Value}, New Object() {Nothing}, New Object() {""}}
        End Get
    End Property

    <Theory>
    <MemberData(NameOf(EmptyValues))>
    Public Sub EmptyDatabaseValuesGiveEmptyResults(value As Object)
        Assert.Equal(0, Logic.Conversion.ToInteger(value))
        Assert.Equal("", Logic.Conversion.ToString(value))
        Assert.Equal(Logic.DateExtensions.NullDate, Logic.Conversion.ToDate(value))
        Assert.False(Logic.Conversion.ToBoolean(value))
        Assert.Equal(0.0, Logic.Conversion.ToDouble(value))
        Assert.Null(Logic.Conversion.ToNullableDate(value))
        Assert.Null(Logic.Conversion.ToNullableInteger(value))
        Assert.Null(Logic.Conversion.ToNullableBoolean(value))
        Assert.Null(Logic.Conversion.ToNullableDouble(value))
    End Sub

    <Fact>
    Public Sub TextAndBitValuesConvert()
        Assert.Equal(42, Logic.Conversion.ToInteger("42"))
        Assert.Equal(7, Logic.Conversion.ToInteger(7L))
        Assert.True(Logic.Conversion.ToBoolean("True"))
        Assert.True(Logic.Conversion.ToBoolean(1))
        Assert.False(Logic.Conversion.ToBoolean("0"))
        ' A VB date literal is always month/day/year, so this expects 4 March 2020 from the ISO
        ' text.
        Assert.Equal(#3/4/2020#, Logic.Conversion.ToDate("2020-03-04"))
        Assert.Equal(2.5, Logic.Conversion.ToDouble("2.5"))
    End Sub

    <Fact>
    Public Sub UnparsableTextGivesEmptyResults()
        Assert.Equal(0, Logic.Conversion.ToInteger("abc"))
        Assert.Equal(Logic.DateExtensions.NullDate, Logic.Conversion.ToDate("not a date"))
        Assert.Null(Logic.Conversion.ToNullableBoolean("maybe"))
    End Sub
End Class
