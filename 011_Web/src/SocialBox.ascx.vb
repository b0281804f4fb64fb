' Lets a user enter a nine-digit social number while the page shows only its last four digits. The
' full value is protected with MachineKey, base64-encoded and kept in the hidden txtValue field.
' On read, an asterisk in txtDisplayed means the mask was left in place, so the hidden copy is
' unprotected and checked; otherwise the typed text is reformatted.
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Security

<System.Web.UI.ValidationProperty("Value")>
Public Class SocialBox
    Inherits System.Web.UI.UserControl

    Public Property Value As String
        Get
            If txtDisplayed.Text.Contains("*") Then
                Return _GetSanitizedSocial(_UnprotectValue(txtValue.Value))
            Else
                Return _GetFormattedSocial(txtDisplayed.Text)
            End If
        End Get
        Set(value As String)
            ' A protected copy of the full value goes to the hidden field and only the masked form is displayed.
            txtValue.Value = _ProtectValue(value)
            txtDisplayed.Text = _GetMaskedSocial(value)
        End Set
    End Property

    Private Function _GetFormattedSocial(src As String) As String
        ' Dashes or spaces are optional, so 123456789, 123 45 6789 and 123-45-6789 all become
        ' 123-45-6789; anything else gives an empty string.
        Dim rg As New Regex("^(\d{3})[- ]?(\d{2})[- ]?(\d{4})$")
        Dim rm As Match = rg.Match(src)
        If rm.Success Then
            Return rm.Groups(1).Value & "-" & rm.Groups(2).Value & "-" & rm.Groups(3).Value
        Else
            Return ""
        End If
    End Function

    Private Function _GetMaskedSocial(src As String) As String
        ' Only the dashed form is masked. Setting Value to 123456789 therefore displays an empty
        ' box, and a later read returns an empty string.
        Dim rg As New Regex("^\d{3}-\d{2}-(\d{4})$")
        Dim rm As Match = rg.Match(src)
        If rm.Success Then
            Return "***-**-" & rm.Groups(1).Value
        Else
            Return ""
        End If
    End Function

    Private Function _ProtectValue(src As String) As String
        Return Convert.ToBase64String(MachineKey.Protect(Encoding.UTF8.GetBytes(If(src, "")), "SocialBox"))
    End Function

    Private Function _UnprotectValue(src As String) As String
        Try
            ' The purpose string must match the one in _ProtectValue. A tampered or malformed
            ' hidden value throws and reads back as empty.
            Return Encoding.UTF8.GetString(MachineKey.Unprotect(Convert.FromBase64String(src), "SocialBox"))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function _GetSanitizedSocial(src As String) As String
        Dim rg As New Regex("^(\d{3})-(\d{2})-(\d{4})$")
        Dim rm As Match = rg.Match(src)
        If rm.Success Then
            Return rm.Groups(1).Value & "-" & rm.Groups(2).Value & "-" & rm.Groups(3).Value
        Else
            Return ""
        End If
    End Function

End Class
