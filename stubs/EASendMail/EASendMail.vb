' Stands in for the commercial EASendMail SMTP library, which is not served here: only the members the suite calls,
' with the real work handed on to System.Net.Mail. The licence code is kept as given; nothing here checks or needs one.
Imports System.IO
Imports System.Net

Namespace EASendMail

    Public Enum ServerProtocol
        Smtp = 0
        ExchangeEWS = 1
        ExchangeWebDav = 2
    End Enum

    Public Enum SmtpConnectType
        ConnectNormal = 0
        ConnectSSLAuto = 1
        ConnectSTARTTLS = 2
        ConnectDirectSSL = 3
        ConnectTryTLS = 4
    End Enum

    Public Enum SmtpAuthType
        AuthAuto = -1
        AuthLogin = 0
        AuthNtlm = 1
        AuthCramMd5 = 2
        AuthPlain = 3
        AuthMsn = 4
        AuthXOAUTH2 = 5
    End Enum

    <Flags>
    Public Enum ImportHtmlBodyOptions
        NoOptions = 0
        ImportLocalPictures = 1
        ImportHttpPictures = 2
        ImportCss = 4
        ErrorThrowException = 8
    End Enum

    Public Class MailAddress
        Public Property Name As String = ""
        Public Property Address As String

        Public Sub New(address As String)
            Dim parsed As New Mail.MailAddress(address)
            Me.Address = parsed.Address
            Me.Name = parsed.DisplayName
        End Sub

        Public Shared Widening Operator CType(address As String) As MailAddress
            Return New MailAddress(address)
        End Operator

        Public Overrides Function ToString() As String
            Return If(Name = "", Address, $"""{Name}"" <{Address}>")
        End Function
    End Class

    Public Class AddressCollection
        Inherits List(Of MailAddress)

        ' "a@x; b@y" or "a@x, b@y"
        Public Shared Widening Operator CType(addresses As String) As AddressCollection
            Dim list As New AddressCollection
            For Each a In addresses.Split({","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                If a.Trim() <> "" Then list.Add(New MailAddress(a.Trim()))
            Next
            Return list
        End Operator
    End Class

    Public Class SmtpServer
        Public Property Server As String
        Public Property Port As Integer = 25
        Public Property Protocol As ServerProtocol = ServerProtocol.Smtp
        Public Property ConnectType As SmtpConnectType = SmtpConnectType.ConnectSSLAuto
        Public Property AuthType As SmtpAuthType = SmtpAuthType.AuthAuto
        Public Property User As String = ""
        Public Property Password As String = ""

        Public Sub New(server As String)
            Me.Server = server
        End Sub
    End Class

    Public Class SmtpMail
        Public ReadOnly Property LicenseCode As String
        Public Property From As MailAddress
        Public Property ReplyTo As MailAddress
        Public Property [To] As New AddressCollection
        Public Property Cc As New AddressCollection
        Public Property Subject As String = ""
        Public Property TextBody As String = ""
        Public Property HtmlBody As String = ""
        Friend ReadOnly Attachments As New List(Of KeyValuePair(Of String, Byte()))

        Public Sub New(licenseCode As String)
            Me.LicenseCode = licenseCode
        End Sub

        ' The file is read now, as EASendMail does.
        Public Sub AddAttachment(fileName As String)
            Attachments.Add(New KeyValuePair(Of String, Byte())(Path.GetFileName(fileName.Replace("\"c, "/"c)), File.ReadAllBytes(fileName)))
        End Sub

        ' Pictures and style sheets stay as linked in the HTML.
        Public Sub ImportHtml(html As String, basePath As String, options As ImportHtmlBodyOptions)
            HtmlBody = html
        End Sub
    End Class

    Public Class SmtpClient
        ' the server of the last SendMail
        Public ReadOnly Property CurrentSmtpServer As SmtpServer

        Public Sub SendMail(server As SmtpServer, mail As SmtpMail)
            _CurrentSmtpServer = server
            ' EASendMail can also send through Exchange Web Services and WebDAV, but here any
            ' protocol other than Smtp throws before anything is sent.
            If server.Protocol <> ServerProtocol.Smtp Then Throw New NotSupportedException("Only SMTP is supported.")
            Using message As New Mail.MailMessage()
                message.From = New Mail.MailAddress(mail.From.Address, mail.From.Name)
                If mail.ReplyTo IsNot Nothing Then message.ReplyToList.Add(New Mail.MailAddress(mail.ReplyTo.Address, mail.ReplyTo.Name))
                For Each a In mail.To
                    message.To.Add(New Mail.MailAddress(a.Address, a.Name))
                Next
                For Each a In mail.Cc
                    message.CC.Add(New Mail.MailAddress(a.Address, a.Name))
                Next
                message.Subject = mail.Subject
                If mail.HtmlBody <> "" Then
                    message.Body = mail.HtmlBody
                    message.IsBodyHtml = True
                Else
                    message.Body = mail.TextBody
                End If
                For Each f In mail.Attachments
                    message.Attachments.Add(New Mail.Attachment(New MemoryStream(f.Value), f.Key))
                Next
                ' Server and port go straight to System.Net.Mail, whose EnableSsl upgrades an
                ' already open connection by STARTTLS. EASendMail's ConnectDirectSSL instead opens
                ' the connection over SSL from the start, as on port 465.
                Using client As New Mail.SmtpClient(server.Server, server.Port)
                    ' System.Net.Mail has no opportunistic TLS: only the explicit SSL/TLS modes turn it on.
                    client.EnableSsl = server.ConnectType = SmtpConnectType.ConnectSTARTTLS OrElse server.ConnectType = SmtpConnectType.ConnectDirectSSL
                    ' XOAUTH2 is not offered by System.Net.Mail; user/password logins are.
                    If server.User <> "" AndAlso server.AuthType <> SmtpAuthType.AuthXOAUTH2 Then
                        ' Every AuthType but XOAUTH2 gets the same credentials, and
                        ' System.Net.Mail chooses the login mechanism itself, whereas EASendMail
                        ' uses the one that AuthType names.
                        client.Credentials = New NetworkCredential(server.User, server.Password)
                    End If
                    client.Send(message)
                End Using
            End Using
        End Sub
    End Class
End Namespace
