' Test page that parses pasted response text with regular expressions and shows the extracted
' fields, HTML-encoded, on postback. _Parse fills the four properties, and Page_Load joins them
' into the result literal.
Imports System.Text.RegularExpressions
Imports System.Web

Public Class Test
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Page.IsPostBack Then
            Dim data As String = txtTest.Text
            Me._Parse(data)
            litResult.Text = HttpUtility.HtmlEncode("ErrorReason: " & ErrorReason & vbCrLf & _
                             "ProviderReferenceId: " & ProviderReferenceId & vbCrLf & _
                             "ClientReferenceId: " & ClientReferenceId & vbCrLf & _
                             "SchedulingUrl: " & SchedulingUrl)

        End If
    End Sub

    Public Property ErrorReason As String = Nothing
    Public Property ProviderReferenceId As String
    Public Property ClientReferenceId As String
    Public Property SchedulingUrl As String

    Sub _Parse(data As String)
        If data.Contains("<status>failure") Then
            '-- Get failure reason(s)
            ErrorReason = Regex.Match(data, "<reason>(.*?)</reason>").Groups(1).Value
            Return
        End If

        ' Group 2 is the run of digits after IdValue, with whitespace allowed before the tag. If
        ' there is no match, the result is an empty string.
        ProviderReferenceId = Regex.Match(data, "<ProviderReferenceId.*?>(\s*)<IdValue>(\d+)").Groups(2).Value
        ClientReferenceId = Regex.Match(data, "<ClientReferenceId.*?>(\s*)<IdValue>(\d+)").Groups(2).Value
        SchedulingUrl = HttpUtility.UrlDecode(Regex.Match(data, "<SchedulingUrl.*?>(.*?)<\/SchedulingUrl>").Groups(1).Value)
    End Sub


End Class
