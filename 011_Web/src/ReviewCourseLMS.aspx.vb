' Shows one training topic's name, description and video, chosen by the tid parameter; any failure
' is logged and redirects to the error page with the log id.
Imports Logic

Public Class ReviewCourseLMS
    Inherits System.Web.UI.Page

    Public ReadOnly Property Master As ClientMaster
        Get
            Return CType(MyBase.Master, ClientMaster)
        End Get
    End Property

    Private TrainingID As Integer = 0

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' CInt throws on a missing or non-numeric tid, which lands in the Catch below.
            TrainingID = CInt(Request.Params("tid"))

            If Not Page.IsPostBack Then
                _FillData()
            End If
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub _FillData()
        Dim topic As Logic.TrainingTopic = New Logic.TrainingTopic(TrainingID)

        ' A topic without a video name leaves the labels and iframe source unset.
        If topic.videoName = "" Then
            Exit Sub
        End If

        lblTopicName.Text = "Training Topic: " & topic.name
        lblTopicDesc.Text = topic.description
        ifVideo.Attributes("src") = topic.videoName
    End Sub
End Class
