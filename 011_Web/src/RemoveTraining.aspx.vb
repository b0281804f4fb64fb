' Shows one training record as a confirmation page and deletes it when the user confirms.
' Page_Load runs on every request: it reads the training ID from the request, looks up its
' contract in the database, then checks contract access and the training-page permission. The
' button handlers rely on the two properties it sets. Only the first load fills the display
' fields. Cancel and a successful delete both return to the contract's training list, and errors
' are logged and sent to the error page.
Imports System.Data.SqlClient
Imports System.Web
Imports Logic

Public Class RemoveTraining
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Read from the training row on each request, so the access check and the return links use the
    ''' record's stored contract.
    ''' </summary>
    Public Property contractId As Integer

    Public Property trainingId As Integer

    Private Sub Page_Load() Handles Me.Load
        Try
            trainingId = Logic.Conversion.ToInteger(Request.Params("id"))

            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmd As New SqlCommand("SELECT ContractID FROM Training WHERE ID=@trainingId", cn)
                cmd.Parameters.AddWithValue("trainingId", trainingId)
                ' If no row matches, CType turns the Nothing result into 0.
                contractId = CType(cmd.ExecuteScalar, Integer)
            End Using

            ' Click events fire after Load, so these checks run before either button handler.
            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim permissions As List(Of String) = Master.CurrentClient.Permissions
            If permissions.Contains("View Training Page") = False Then Throw New HttpException(403, "Forbidden")

            If Not Page.IsPostBack Then
                Master.SetParentPage("Training.aspx?cid=" & contractId)

                _FillData()
            End If
        Catch ex As Threading.ThreadAbortException
            ' Response.Redirect ends the response by throwing ThreadAbortException; rethrowing it
            ' keeps a redirect from being logged as an error.
            Throw
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnCancel_Click() Handles btnCancel.Click
        Response.Redirect("Training.aspx?cid=" & contractId)
    End Sub

    Private Sub btnDelete_Click() Handles btnDelete.Click
        Try
            Using cn As New SqlConnection(Database.ConnectionString)
                cn.Open()
                Dim cmd As New SqlCommand("DELETE FROM Training WHERE ID=@trainingId", cn)
                cmd.Parameters.AddWithValue("trainingId", trainingId)

                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            ' This redirect ends the response, so the list redirect below runs only after a
            ' successful delete.
            Response.Redirect("/Error.aspx?id=" & id)
        End Try

        Response.Redirect("Training.aspx?cid=" & contractId)
    End Sub

    Private Sub _FillData()
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()

            ' The LEFT JOINs keep the row when the topic or driver is gone. A missing middle name
            ' or suffix counts as empty in the combined name.
            Dim cmd As New SqlCommand("SELECT t.TrainingDate,t.Expires,t.ExpireDate,t.TrainingQuiz,t.TrainingQuizDate,
                    t.DriverName,t.SpecificTopic, tp.Name TopicName,
                    d.LastName+', '+d.FirstName+' '+ISNULL(d.MiddleName,'')+' '+ISNULL(d.Suffix,'') DriverCombinedName
                FROM Training t
                LEFT JOIN TrainingTopic tp ON tp.ID=t.TopicID
                LEFT JOIN Driver d ON d.ID=t.DriverID
                WHERE t.ID=@trainingId", cn)
            cmd.Parameters.AddWithValue("trainingId", trainingId)

            Dim reader As SqlDataReader = cmd.ExecuteReader
            reader.Read()

            ' Text columns are HTML-encoded; dates go through FormatForHtml instead.
            litDriver.Text = HttpUtility.HtmlEncode(Logic.Conversion.ToString(reader("DriverCombinedName")))
            litDriverName.Text = HttpUtility.HtmlEncode(Logic.Conversion.ToString(reader("DriverName")))
            litTopic.Text = HttpUtility.HtmlEncode(Logic.Conversion.ToString(reader("TopicName")))
            litSpecificTopic.Text = HttpUtility.HtmlEncode(Logic.Conversion.ToString(reader("SpecificTopic")))
            litDate.Text = Logic.Conversion.ToNullableDate(reader("TrainingDate")).FormatForHtml
            litExpires.Text = Logic.Conversion.ToNullableDate(reader("ExpireDate")).FormatForHtml
            ' The expiry date shows only when the Expires flag is set; the quiz date below follows
            ' the same rule with TrainingQuiz.
            If Not Logic.Conversion.ToBoolean(reader("Expires")) Then litExpires.Text = ""
            litQuiz.Text = Logic.Conversion.ToNullableDate(reader("TrainingQuizDate")).FormatForHtml
            If Not Logic.Conversion.ToBoolean(reader("TrainingQuiz")) Then litQuiz.Text = ""
        End Using
    End Sub
End Class
