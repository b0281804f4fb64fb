' Shows one training topic's video to a logged-in driver. Anonymous visitors are sent to login,
' and their return URL is remembered. Page_Load reads the training id on every request before any
' button handler runs, so the quiz button can use it.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Logic

Public Class Training
	Inherits System.Web.UI.Page

	''' <summary>
	''' Set again on each request by Page_Load, which runs before the click handlers that read it.
	''' </summary>
	Private TrainingID As Integer = 0
	Public ReadOnly Property Master() As SiteMaster
		Get
			Return CType(MyBase.Master, SiteMaster)
		End Get
	End Property

	Public Property CurrentDriver As DriverAccount
	Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		Try
			Dim driverId As Integer = SessionVars.DriverId(Session)
			' A missing id gives CInt(Nothing) = 0. A non-numeric id throws and is sent to the
			' error page.
			TrainingID = CInt(Request.Params("id"))
			If driverId > 0 Then
				CurrentDriver = New DriverAccount(driverId)
			Else
				' Only the first unauthenticated URL is kept, so a later redirect does not
				' overwrite it.
				If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then
					SessionVars.PostLoginUrl(Session) = Request.Url.ToString()
				End If
				Response.Redirect("/Login2.aspx", False)
				' The redirect does not end the response, so this return keeps _FillData from
				' running.
				Return
			End If
			If Not Page.IsPostBack Then
				_FillData()
			End If
		Catch ex As Exception
			Dim errId As Integer = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & errId)
		End Try
	End Sub

	Private Sub btnCancel_Click() Handles btnCancel.Click
		Response.Redirect("/Dashboard2.aspx", False)
	End Sub

	Private Sub btnStartQuiz_Click() Handles btnStartQuiz.Click
		Response.Redirect("../LMS/TrainingQuiz.aspx?id=" & TrainingID, False)
	End Sub

	Private Sub _FillData()
		Dim trainObj As Logic.Training
		' An id of 0 uses the parameterless constructor.
		If TrainingID <> 0 Then
			trainObj = New Logic.Training(TrainingID)
		Else
			trainObj = New Logic.Training
		End If
		Dim topic As New TrainingTopic(trainObj.topicID)
		' A topic with no video redirects to the dashboard rather than showing an empty player.
		If topic.videoName <> "" Then
			lblTopicName.Text = "Training Topic: " & topic.name
			lblTopicDesc.Text = topic.description
			ifVideo.Attributes("src") = topic.videoName
		Else
			Response.Redirect("/Dashboard2.aspx", False)
		End If
		trainObj = Nothing
	End Sub

End Class
