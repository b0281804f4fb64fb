' Sign-in landing page: puts the driver's name and their overdue open LMS trainings on the page.
' When the session has no driver, it saves the current URL and sends the browser to the login
' page. Any error is logged and the browser is sent to the error page with the logged ID.
Imports System.Data.SqlClient
Imports Logic

''' <summary>
''' Where sign-in lands: the signed-in driver's open LMS trainings (as TrainingComplete's next training picks them),
''' document upload and the employment applications.
''' </summary>
Public Class Dashboard2
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim driverId As Integer = SessionVars.DriverId(Session)
        If driverId = 0 Then
            SessionVars.PostLoginUrl(Session) = Request.Url.ToString()
            ' Redirect ends the response, so the code below does not run without a driver.
            Response.Redirect("/Login2.aspx")
        End If
        Try
            Dim driver As New DriverAccount(driverId)
            ' Encoded because the label writes its text as HTML.
            lblName.Text = HttpUtility.HtmlEncode(driver.nameFull)
            Using cn As New SqlConnection(Database.ConnectionString)
                ' Only trainings of this driver under the driver's own contract with an LMS topic,
                ' assigned before now; descending status puts "Not Started" before "Not Complete",
                ' then oldest assignment first.
                Dim cm As New SqlCommand("SELECT Training.ID, TrainingTopic.Name, Training.TrainingStatus
                                    FROM Training LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
                                    WHERE DriverID=@DriverID AND ContractID=@ContractID AND TrainingStatus IN ('Not Complete','Not Started')
                                    AND ISNULL(Training.TrainingAssignedDate,GETDATE())<GETDATE() AND ISNULL(TrainingTopic.LMS,0)=1
                                    ORDER BY TrainingStatus DESC,Training.TrainingAssignedDate,TrainingTopic.Name", cn)
                cm.Parameters.AddWithValue("DriverID", driver.DriverID)
                cm.Parameters.AddWithValue("ContractID", driver.DriverContractID)
                Using adapter As New SqlDataAdapter(cm), dt As New DataTable
                    adapter.Fill(dt)
                    rptTrainings.DataSource = dt
                    rptTrainings.DataBind()
                    ' Shows the no-trainings placeholder only when the query returns no rows.
                    phNoTrainings.Visible = dt.Rows.Count = 0
                End Using
            End Using
        Catch ex As Exception
            Dim errId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errId)
        End Try
    End Sub

End Class
