' Creates or edits one safety score for a contract. Page_Load resolves the contract on every
' request, checks the client's access to it and hides Save without the edit permission. On first
' load it fills the eight score labels from the setup row and the inputs from the record. Save
' reloads the record, copies the inputs into it, saves it and returns to the contract's score
' list.
Imports System.Data.SqlClient
Imports Logic

Partial Public Class EditSafetyScore
	Inherits System.Web.UI.Page

	''' <summary>
	''' Not kept between requests; Page_Load sets it again on each request before the click handlers
	''' use it.
	''' </summary>
	Public Property contractId As Integer
	Public Property safetyScoreID As Integer

	Private Sub Page_Load() Handles Me.Load
		Try
			safetyScoreID = Logic.Conversion.ToInteger(Request.Params("id"))
			' An id of 0 means a new score, so the contract comes from the cid parameter instead.
			If safetyScoreID = 0 Then
				contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
			Else
				Using cn = New SqlConnection(Logic.Database.ConnectionString)
					cn.Open()
					Dim cm = New SqlCommand("SELECT ContractID FROM SafetyScore WHERE ID=@safetyscoreID", cn)
					cm.Parameters.AddWithValue("safetyscoreID", safetyScoreID)
					' If no row matches, ExecuteScalar returns Nothing and CInt turns it into 0.
					contractId = CInt(cm.ExecuteScalar())
				End Using
			End If
			' This runs on postbacks too, so Save and Cancel act only after the access check.
			Master.CurrentClient.VerifyContractAccess(contractId)

			Dim Permissions = Master.CurrentClient.Permissions
			If Not Permissions.Contains("Edit Safety Scores") Then btnSave.Visible = False

			If Not IsPostBack Then
				Master.SetParentPage("SafetyScores.aspx?cid=" & contractId)
				_FillUI()
				_FillData()
			End If
		Catch ex As Threading.ThreadAbortException
			Throw
		Catch ex As Exception
			Dim id As Integer = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & id)
		End Try
	End Sub

	Private Sub btnCancel_Click() Handles btnCancel.Click
		Response.Redirect("SafetyScores.aspx?cid=" & contractId)
	End Sub

	Private Sub btnSave_Click() Handles btnSave.Click
		If Not Page.IsValid Then Return

		Try
			Dim safetyScore = If(safetyScoreID = 0, New Logic.SafetyScore, New Logic.SafetyScore(safetyScoreID))

			If safetyScore.id = 0 Then safetyScore.contractId = contractId
			' A new record takes the page's contract on the line above, so only a loaded record
			' whose contract differs from the page's is sent back to the list unsaved.
			If safetyScore.contractId <> contractId Then Response.Redirect("SafetyScores.aspx?cid=" & contractId)

			_GetData(safetyScore)
			safetyScore.Save("[Web: " & Master.CurrentClient.username & "]", Nothing)

			Response.Redirect("SafetyScores.aspx?cid=" & contractId)
		Catch ex As Threading.ThreadAbortException
			Throw
		Catch ex As Exception
			Dim id As Integer = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & id)
		End Try
	End Sub

	Private Sub _FillData()
		Dim safetyScore = If(safetyScoreID = 0, New Logic.SafetyScore, New Logic.SafetyScore(safetyScoreID))

		txtDate.Text = Logic.Conversion.ToNullableDate(safetyScore.scoreDate).FormatForHtml
		txtScore1.Text = CStr(safetyScore.score1)
		txtScore7.Text = CStr(safetyScore.score7)
		txtScore2.Text = CStr(safetyScore.score2)
		txtScore5.Text = CStr(safetyScore.score5)
		txtScore4.Text = CStr(safetyScore.score4)
		txtScore6.Text = CStr(safetyScore.score6)
		txtScore3.Text = CStr(safetyScore.score3)
		txtScore8.Text = CStr(safetyScore.score8)

		txtNotes.Text = safetyScore.notes

		safetyScore = Nothing
	End Sub

	Private Sub _FillUI()
		Using conn As New SqlConnection(Logic.Database.ConnectionString)
			conn.Open()

			Dim cmd As New SqlCommand("SELECT Score1Name,Score2Name,Score3Name,Score4Name,Score5Name,Score6Name,Score7Name,Score8Name
                FROM SafetyScoreSetup WHERE ID=1", conn)

			Using rd As SqlDataReader = cmd.ExecuteReader()

				rd.Read()
				' Column index i holds Score(i+1)Name, so lblScore7 takes rd(6).
				lblScore1.Text = CStr(rd(0))
				lblScore7.Text = CStr(rd(6))
				lblScore2.Text = CStr(rd(1))
				lblScore5.Text = CStr(rd(4))
				lblScore4.Text = CStr(rd(3))
				lblScore6.Text = CStr(rd(5))
				lblScore3.Text = CStr(rd(2))
				lblScore8.Text = CStr(rd(7))

			End Using

		End Using
	End Sub

	Private Sub _GetData(safetyScore As Logic.SafetyScore)
		With safetyScore
			.scoreDate = Logic.Conversion.ToDate(txtDate.Text).Clip
			' CDbl throws on non-numeric text, which btnSave_Click logs before redirecting to the
			' error page.
			.score1 = CDbl(txtScore1.Text)
			.score7 = CDbl(txtScore7.Text)
			.score2 = CDbl(txtScore2.Text)
			.score5 = CDbl(txtScore5.Text)
			.score4 = CDbl(txtScore4.Text)
			.score6 = CDbl(txtScore6.Text)
			.score3 = CDbl(txtScore3.Text)
			.score8 = CDbl(txtScore8.Text)
			.notes = txtNotes.Text
		End With

	End Sub

End Class
