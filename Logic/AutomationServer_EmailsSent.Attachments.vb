' Adds the second to fifth attachment slots to the queued e-mail and supplies their columns and
' parameters to the insert in AutomationServer_EmailsSent.Create. _moreAttachmentColumns lists the
' column names, which Create also turns into the parameter names, and _AddMoreAttachments adds one
' value for each.
Imports System.Data.SqlClient

''' <summary>The queued e-mail's second to fifth attachments (AttachmentName2..5, AttachmentData2..5, AttachmentLength2..5).</summary>
Partial Public Class AutomationServer_EmailsSent
    Public Property EmailAttachmentName2 As String
    Public Property EmailAttachmentData2 As Byte()
    Public Property EmailAttachmentLength2 As Long
    Public Property EmailAttachmentName3 As String
    Public Property EmailAttachmentData3 As Byte()
    Public Property EmailAttachmentLength3 As Long
    Public Property EmailAttachmentName4 As String
    Public Property EmailAttachmentData4 As Byte()
    Public Property EmailAttachmentLength4 As Long
    Public Property EmailAttachmentName5 As String
    Public Property EmailAttachmentData5 As Byte()
    Public Property EmailAttachmentLength5 As Long

    ''' <summary>
    ''' Starts with a comma so it can be appended right after AttachmentLength; Create prefixes each
    ''' name with @ by replacing ", " with ", @".
    ''' </summary>
    Private Const _moreAttachmentColumns = ", AttachmentName2, AttachmentData2, AttachmentLength2, AttachmentName3, AttachmentData3, AttachmentLength3" &
        ", AttachmentName4, AttachmentData4, AttachmentLength4, AttachmentName5, AttachmentData5, AttachmentLength5"

    ' parameters @AttachmentName2, @AttachmentData2, @AttachmentLength2 ... 5, as for the first attachment
    Private Sub _AddMoreAttachments(parameters As SqlParameterCollection)
        Dim attachments = {(EmailAttachmentName2, EmailAttachmentData2, EmailAttachmentLength2), (EmailAttachmentName3, EmailAttachmentData3, EmailAttachmentLength3),
                           (EmailAttachmentName4, EmailAttachmentData4, EmailAttachmentLength4), (EmailAttachmentName5, EmailAttachmentData5, EmailAttachmentLength5)}
        ' Slot i in 0..3 is attachment i+2, so i=1 yields AttachmentName3, AttachmentData3 and
        ' AttachmentLength3.
        For i = 0 To 3
            parameters.AddWithValue("AttachmentName" & (i + 2), If(CObj(attachments(i).Item1), DBNull.Value))
            parameters.Add("AttachmentData" & (i + 2), SqlDbType.VarBinary, -1).Value = If(CObj(attachments(i).Item2), DBNull.Value)
            ' A slot without data sends NULL as its length even when a length is set; a Nothing
            ' name or data also becomes NULL.
            parameters.AddWithValue("AttachmentLength" & (i + 2), If(attachments(i).Item2 Is Nothing, CObj(DBNull.Value), attachments(i).Item3))
        Next
    End Sub
End Class
