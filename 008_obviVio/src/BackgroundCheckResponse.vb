' Parses a provider's XML-like response text with regular expressions, exposing either a failure
' reason or the reference IDs and a decoded scheduling URL.
Imports System.Text.RegularExpressions
Imports System.Web

Public Class BackgroundCheckResponse
    Property payload As String
    Property ErrorReason As String = Nothing
    Property ProviderReferenceId As String
    Property ClientReferenceId As String
    Property SchedulingUrl As String

    Sub New(data As String)
        payload = data
        _Parse(data)
    End Sub

    Private Sub _Parse(data As String)
        ' For failure responses only ErrorReason is filled, and the ID and URL properties stay
        ' Nothing.
        If data.Contains("<status>failure") Then
            ErrorReason = Regex.Match(data, "<reason>(.*?)</reason>").Groups(1).Value
        Else
            ' Group 2 captures just the digits of the IdValue that follows the tag, allowing
            ' whitespace between them.
            ProviderReferenceId = Regex.Match(data, "<ProviderReferenceId.*?>(\s*)<IdValue>(\d+)").Groups(2).Value
            ClientReferenceId = Regex.Match(data, "<ClientReferenceId.*?>(\s*)<IdValue>(\d+)").Groups(2).Value
            SchedulingUrl = HttpUtility.UrlDecode(Regex.Match(data, "<SchedulingUrl.*?>(.*?)<\/SchedulingUrl>").Groups(1).Value)
        End If
    End Sub
End Class
