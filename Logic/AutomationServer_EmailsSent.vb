' Queues one e-mail by inserting a row with EmailSent 0 into AutomationServer_EmailsSent, then
' stores the new identity in id. Create first settles the sender. When none is given, it reads the
' CompanyEmails row named by EmailFromId, or else the company's automation server e-mail user. It
' then binds the first attachment itself and the second to fifth through _AddMoreAttachments in
' the other part of the partial class.
Imports System.Data.SqlClient

''' <summary>
''' One outgoing e-mail in the automation server's queue (AutomationServer_EmailsSent); Create queues it
''' and the automation server sends it. With EmailFromId set and no EmailFrom, the sender is that CompanyEmails row.
''' </summary>
Public Class AutomationServer_EmailsSent
    Public Property id As Long
    Public Property EmailTo As String = ""
    Public Property EmailSubject As String = ""
    Public Property EmailBody As String = ""
    Public Property EmailFrom As String = ""
    Public Property EmailFromName As String = ""
    Public Property EmailFromId As Integer
    Public Property KeepSubject As Boolean
    Public Property isHTML As Boolean
    Public Property EmailAttachmentName As String
    Public Property EmailAttachmentData As Byte()
    Public Property EmailAttachmentLength As Long

    ''' <summary>
    ''' Opens its own connection, for callers that have no transaction to join.
    ''' </summary>
    Public Sub Create()
        Using connection As New SqlConnection(Database.ConnectionString)
            connection.Open()
            Create(connection)
        End Using
    End Sub

    Public Sub Create(connection As SqlConnection, Optional transaction As SqlTransaction = Nothing)
        ' A non-empty EmailFrom from the caller is kept as it is; EmailFromId is looked up only
        ' when EmailFrom is null or empty.
        If String.IsNullOrEmpty(EmailFrom) AndAlso EmailFromId <> 0 Then
            Using command As New SqlCommand("SELECT [User], Address FROM CompanyEmails WHERE id=@id", connection, transaction)
                command.Parameters.AddWithValue("id", EmailFromId)
                Using reader = command.ExecuteReader()
                    ' An EmailFromId with no CompanyEmails row leaves EmailFrom empty, and the
                    ' insert then stores an empty string.
                    If reader.Read() Then
                        EmailFrom = Conversion.ToString(reader("User"))
                        ' A caller's EmailFromName is kept; only an empty one is filled from the
                        ' row's Address.
                        If String.IsNullOrEmpty(EmailFromName) Then EmailFromName = Conversion.ToString(reader("Address"))
                    End If
                End Using
            End Using
        ElseIf String.IsNullOrEmpty(EmailFrom) Then
            ' no sender given: the automation server's account sends it, as the other queue inserts do
            Using command As New SqlCommand("SELECT AutomationServerEmailUser FROM Company", connection, transaction)
                ' ExecuteScalar takes the first column of the first Company row.
                EmailFrom = Conversion.ToString(command.ExecuteScalar())
                If String.IsNullOrEmpty(EmailFromName) Then EmailFromName = EmailFrom
            End Using
        End If
        Using command As New SqlCommand(
            "INSERT INTO AutomationServer_EmailsSent (EmailFrom, EmailFromName, EmailTo, EmailSubject, EmailBody, EmailSent, KeepSubject, isHTML, AttachmentName, AttachmentData, AttachmentLength" & _moreAttachmentColumns & ") " &
            "VALUES (@EmailFrom, @EmailFromName, @EmailTo, @EmailSubject, @EmailBody, 0, @KeepSubject, @isHTML, @AttachmentName, @AttachmentData, @AttachmentLength" & _moreAttachmentColumns.Replace(", ", ", @") & "); " &
            "SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", connection, transaction)
            With command.Parameters
                .AddWithValue("EmailFrom", If(EmailFrom, ""))
                .AddWithValue("EmailFromName", If(EmailFromName, ""))
                .AddWithValue("EmailTo", If(EmailTo, ""))
                .AddWithValue("EmailSubject", If(EmailSubject, ""))
                .AddWithValue("EmailBody", If(EmailBody, ""))
                ' KeepSubject is sent as 1 or 0, while isHTML is sent as a Boolean.
                .AddWithValue("KeepSubject", If(KeepSubject, 1, 0))
                .AddWithValue("isHTML", isHTML)
                .AddWithValue("AttachmentName", If(CObj(EmailAttachmentName), DBNull.Value))
                ' Size -1 makes the parameter varbinary(max), so the data is not cut to a fixed
                ' length.
                .Add("AttachmentData", SqlDbType.VarBinary, -1).Value = If(CObj(EmailAttachmentData), DBNull.Value)
                ' The length is NULL whenever there is no data, whatever EmailAttachmentLength
                ' holds.
                .AddWithValue("AttachmentLength", If(EmailAttachmentData Is Nothing, CObj(DBNull.Value), EmailAttachmentLength))
                _AddMoreAttachments(command.Parameters)
            End With
            id = CLng(Conversion.ToDouble(command.ExecuteScalar()))
        End Using
    End Sub
End Class
