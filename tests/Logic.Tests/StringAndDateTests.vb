' Covers the string and date extension helpers from Logic. These are key-based encryption of text,
' masking of social numbers and the Clip/Unclip mapping of no-date values. They also include day
' rounding and formatting of NullDate or a missing Date? as empty text.
Imports Logic
Imports Xunit

Public Class StringAndDateTests

    <Fact>
    Public Sub EncryptedTextDecryptsWithTheSameKeyOnly()
        Dim secret = "123-45-6789"
        Dim first = secret.passwordEncrypt("key one")
        Dim second = secret.passwordEncrypt("key one")
        Assert.NotEqual(secret, first)
        ' Two encryptions of the same text under the same key are expected to differ, yet both
        ' still decrypt; a different key is expected to throw rather than return other text.
        Assert.NotEqual(first, second)
        Assert.Equal(secret, StringExtensions.passwordDecrypt(first, "key one"))
        Assert.Equal(secret, StringExtensions.passwordDecrypt(second, "key one"))
        Assert.ThrowsAny(Of Security.Cryptography.CryptographicException)(Function() StringExtensions.passwordDecrypt(first, "key two"))
    End Sub

    <Fact>
    Public Sub EmptyOrNullTextEncryptsAndDecryptsToEmpty()
        Assert.Equal("", StringExtensions.passwordEncrypt(DBNull.Value, "k"))
        Assert.Equal("", StringExtensions.passwordDecrypt(DBNull.Value, "k"))
    End Sub

    <Fact>
    Public Sub MaskSocialShowsOnlyLastFourDigits()
        Assert.Equal("XXX-XX-6789", StringExtensions.MaskSocial("123-45-6789"))
        Assert.Equal("", StringExtensions.MaskSocial(DBNull.Value))
    End Sub

    <Fact>
    Public Sub ClipAndUnclipMapNoDateBetweenRecordAndPicker()
        Assert.Equal(NullDate, Date.MinValue.Clip())
        ' Both the minimum date and 31 Dec 9998 are expected to map to NullDate, while an ordinary
        ' date passes through either way unchanged.
        Assert.Equal(NullDate, #12/31/9998#.Unclip())
        Assert.Equal(#5/6/2021#, #5/6/2021#.Clip())
        Assert.Equal(#5/6/2021#, #5/6/2021#.Unclip())
    End Sub

    <Fact>
    Public Sub RoundToDayGivesStartOrLastSecondOfTheDay()
        Dim value = #5/6/2021 3:04:05 PM#
        Assert.Equal(#5/6/2021#, value.RoundToDay(False))
        Assert.Equal(#5/6/2021 11:59:59 PM#, value.RoundToDay(True))
    End Sub

    <Fact>
    Public Sub FormattingNoDateGivesEmptyText()
        Assert.Equal("", NullDate.Format("MM/dd/yyyy"))
        Assert.Equal("", CType(Nothing, Date?).FormatForHtml())
        Assert.Equal("2021-05-06", #5/6/2021#.FormatForHtml5())
        Assert.Equal("05/06/2021", CType(#5/6/2021#, Date?).FormatForHtml())
    End Sub
End Class
