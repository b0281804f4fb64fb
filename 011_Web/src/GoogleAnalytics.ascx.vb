''' <summary>
''' Shows an analytics snippet only when a tag is known. Setting GTag shows or hides the phContent
''' placeholder, so an empty or Nothing tag renders nothing. Both loaders read the tag from
''' ServiceContract and assign it through GTag. One loader looks it up by contract id; the other
''' goes through an application's clientId.
''' </summary>
Public Class GoogleAnalytics
    Inherits System.Web.UI.UserControl

    Private _GTag As String = ""
    Public Property GTag As String
        Get
            Return _GTag
        End Get
        Set(value As String)
            _GTag = value
            phContent.Visible = Not String.IsNullOrEmpty(_GTag)
        End Set
    End Property


    Public Sub LoadByAppId(appId As String)
        Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlClient.SqlCommand("SELECT ISNULL(sc.GoogleAnalyticsTag, '')
                FROM web_DriverApplication app LEFT JOIN ServiceContract sc ON sc.ID=app.clientId
                WHERE app.id=@appId", conn)
            cmd.Parameters.AddWithValue("appId", appId)
            ' ISNULL turns a contract without a tag into an empty string. An id that matches no
            ' row makes ExecuteScalar return Nothing, which also hides the placeholder.
            GTag = cmd.ExecuteScalar
        End Using
    End Sub
    Public Sub LoadByContractId(contractId As String)
        Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            conn.Open()
            Dim cmd As New SqlClient.SqlCommand("SELECT ISNULL(sc.GoogleAnalyticsTag, '')
                FROM ServiceContract sc
                WHERE sc.id=@contractId", conn)
            cmd.Parameters.AddWithValue("contractId", contractId)
            GTag = cmd.ExecuteScalar
        End Using
    End Sub

End Class
