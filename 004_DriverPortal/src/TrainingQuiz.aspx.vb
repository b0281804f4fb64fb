' Runs a multiple-choice quiz on a driver's training record, one question per request. Page_Load
' takes the driver from the session and the training id from the query string, and drops the id if
' the record belongs to another driver. _FillData then either shows the current question through
' _LoadQuestion or, once past the last question, grades the quiz through _UpdateScore.
' _LoadQuestion leaves the correct answer's id in session, and the Next handler reads it back to
' log the choice and advance TrainingCurrentQuestion. The Back handler moves the pointer back one,
' and both handlers redirect to this page so the next GET reloads from the database.
Imports System.Data.SqlClient
Imports System.Web.UI

Public Class TrainingQuiz
      Inherits System.Web.UI.Page

    ''' <summary>
    ''' Reset to 0 when the record is not the signed-in driver's, so _FillData then works on an
    ''' empty Logic.Training instead.
    ''' </summary>
    Private TrainingID As Integer = 0

    Public Property CurrentDriver As Logic.DriverAccount

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim driverId = SessionVars.DriverId(Session)
            ' Request.Params also searches form, cookie and server values. A missing id converts
            ' to 0, and a non-numeric one throws into the Catch below.
            TrainingID = Request.Params("id")
            If driverId > 0 Then
                CurrentDriver = New Logic.DriverAccount(driverId)
                ' Ownership check: a record owned by a different driver is treated as if no id
                ' were given.
                If TrainingID <> 0 AndAlso New Logic.Training(TrainingID).driverID <> CurrentDriver.DriverID Then TrainingID = 0
            Else
                ' A return URL stored earlier is kept, so login returns to the first page that was
                ' requested.
                If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then
                    SessionVars.PostLoginUrl(Session) = Request.Url.ToString
                End If
                ' Passing False skips the ThreadAbortException of ending the response, so Exit Sub
                ' is what stops further processing.
                Response.Redirect("/Login2.aspx", False)
                Exit Sub
            End If

            ' The question loads only on the first GET. On postbacks the controls keep their
            ' state, so the handlers can read the answer ids and radio choices.
            If Not Page.IsPostBack Then
                _FillData()
            End If
        Catch ex As Exception
            Dim ErrorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & ErrorID)
        End Try
    End Sub


    Private Sub btnBack_Click() Handles btnBack.Click
        ' Without a driver from Page_Load nothing is written and no redirect happens.
        If CurrentDriver Is Nothing Then Exit Sub

        Using myConn As New SqlConnection(Logic.Database.ConnectionString)

            ' The decrement runs only while the pointer is above 1, so it never drops below 1: 3
            ' becomes 2, 1 stays 1. A NULL pointer fails the WHERE and is left alone.
            Dim mySQL = "UPDATE Training SET TrainingCurrentQuestion=ISNULL(TrainingCurrentQuestion,1)-1 WHERE ID=@TrainingID AND ISNULL(TrainingCurrentQuestion,0)>1;"

            myConn.Open()

            Using myCmd As SqlCommand = New SqlCommand(mySQL, myConn)
                myCmd.Connection = myConn
                myCmd.Parameters.AddWithValue("TrainingID", TrainingID)
                myCmd.ExecuteNonQuery()

            End Using


        End Using
        ' Redirects as a GET so _FillData shows the question at the new pointer.
        Response.Redirect("../LMS/TrainingQuiz.aspx?id=" & TrainingID, False)

    End Sub

    Private Sub btnBacktoVideo_Click() Handles btnBackToVideo.Click
        Response.Redirect("../LMS/Training.aspx?id=" & TrainingID, False)
    End Sub

    Private Sub btnNext_Click() Handles btnNext.Click
        If CurrentDriver Is Nothing Then Exit Sub

        ' With no choice made nothing is saved, and the postback redisplays the same question.
        If rbAnswer1.Checked Or rbAnswer2.Checked Or rbAnswer3.Checked Or rbAnswer4.Checked Or rbAnswer5.Checked Then

            Dim isCorrect As Boolean = False
            Dim AnswerID As Integer = 0

            If rbAnswer1.Checked Then
                ' The hidden label text converts implicitly to Integer.
                AnswerID = lblAnserID1.Text
            ElseIf rbAnswer2.Checked Then
                AnswerID = lblAnserID2.Text
            ElseIf rbAnswer3.Checked Then
                AnswerID = lblAnserID3.Text
            ElseIf rbAnswer4.Checked Then
                AnswerID = lblAnserID4.Text
            ElseIf rbAnswer5.Checked Then
                AnswerID = lblAnserID5.Text
            End If

            ' Compared against the id that _LoadQuestion stored for the question on screen. That
            ' value is 0 when no answer row was flagged correct.
            isCorrect = IIf(AnswerID = SessionVars.QuizAnswerID(Session), True, False)


            Using myConn As New SqlConnection(Logic.Database.ConnectionString)

                ' Removes any earlier answer to this question first, so each question keeps at
                ' most one log row per driver and training, for example after Back and a new
                ' choice.
                Dim mySQL = "DELETE FROM TrainingQuizLog WHERE DriverID=@DriverID AND TrainingID=@TrainingID AND TopicID=@TopicID AND QuestionID=@QuestionID"

                myConn.Open()

                Using myCmd As SqlCommand = New SqlCommand(mySQL, myConn)
                    myCmd.Connection = myConn
                    myCmd.Parameters.AddWithValue("DriverID", CurrentDriver.DriverID)
                    myCmd.Parameters.AddWithValue("TrainingID", TrainingID)
                    myCmd.Parameters.AddWithValue("TopicID", lblTopicID.Text)
                    myCmd.Parameters.AddWithValue("QuestionID", lblQuestionID.Text)
                    myCmd.ExecuteNonQuery()

                    ' The command is reused, so the four parameters bound above stay in place. The
                    ' batch logs the answer, advances the pointer by one and sets the status to
                    ' Not Complete.
                    myCmd.CommandText = "INSERT INTO TrainingQuizLog (DriverID,TrainingID,TopicID,QuestionID,AnswerID,AnswerDate,AnswerCorrect) VALUES (@DriverID,@TrainingID,@TopicID,@QuestionID,@AnswerID,GETDATE(),@AnswerCorrect);
                                            UPDATE Training SET TrainingCurrentQuestion=ISNULL(TrainingCurrentQuestion,1)+1,TrainingStatus='Not Complete' WHERE ID=@TrainingID;"
                    myCmd.Parameters.AddWithValue("AnswerID", AnswerID)
                    myCmd.Parameters.AddWithValue("AnswerCorrect", isCorrect)
                    myCmd.ExecuteNonQuery()

                End Using
            End Using

            Response.Redirect("../LMS/TrainingQuiz.aspx?id=" & TrainingID, False)

        Else
        End If

    End Sub

    Private Sub _FillData()
        Dim myTraining As Logic.Training

        ' With id 0 an empty Training object is used, and its topic decides what is shown.
        If (TrainingID <> 0) Then
            myTraining = New Logic.Training(TrainingID)
        Else
            myTraining = New Logic.Training
        End If

        Dim myTopic As New Logic.TrainingTopic(myTraining.topicID)

        ' A topic with no quiz questions leaves the page blank.
        If myTopic.QuizQuestionCount > 0 Then
            ' Example: with 5 questions, pointers 1 to 5 show a question and 6 triggers grading.
            If myTraining.CurrentQuestionNumber <= myTopic.QuizQuestionCount Then

                lblQuestionHeader.Text = "Question " & myTraining.CurrentQuestionNumber & " of " & myTopic.QuizQuestionCount
                lblTopic.Text = myTopic.name
                lblTopicID.Text = myTopic.id

                _LoadQuestion(myTopic.id, myTraining.CurrentQuestionNumber)

            Else
                _UpdateScore(myTopic.id, myTopic.quizPassPercent, myTopic.QuizQuestionCount)
                Response.Redirect("../LMS/TrainingComplete.aspx?id=" & TrainingID, False)
            End If
        Else
        End If

        myTraining = Nothing

    End Sub

    ''' <summary>
    ''' Finds the question ranked QuestionNumber within the topic, then the driver's logged answer
    ''' for it, then fills up to five answer slots. It also records the correct answer id in session
    ''' for the Next handler.
    ''' </summary>
    Private Sub _LoadQuestion(ByVal TopicID As Integer, ByVal QuestionNumber As Integer)

        Dim AnswerCounter As Short = 1

        Using myConn As New SqlConnection(Logic.Database.ConnectionString)

            ' ROW_NUMBER orders by OrderBy then ID and starts at 1, so QuestionNumber 1 is the
            ' first question. If no row matches, the labels keep their earlier text.
            Dim mySQL = "SELECT * FROM 
                                    (SELECT TrainingQuestion.QuestionText,TrainingQuestion.ID,ROW_NUMBER() OVER(PARTITION BY TrainingID ORDER BY OrderBy,ID) AS RowNo
                                    FROM TrainingQuestion WHERE TrainingQuestion.TrainingID=@TopicID) Q WHERE RowNo=@QuestionNo"

            myConn.Open()

            Using myCmd As SqlCommand = New SqlCommand(mySQL, myConn)

                myCmd.Connection = myConn
                myCmd.Parameters.AddWithValue("TopicID", TopicID)
                myCmd.Parameters.AddWithValue("QuestionNo", QuestionNumber)
                ' DriverID and TrainingID go unused by this query but are bound now for the log
                ' lookup that reuses the command.
                myCmd.Parameters.AddWithValue("DriverID", CurrentDriver.DriverID)
                myCmd.Parameters.AddWithValue("TrainingID", TrainingID)

                Dim reader As SqlDataReader = myCmd.ExecuteReader()

                If reader.Read Then
                    lblQuestion.Text = reader.Item("QuestionText")
                    lblQuestionID.Text = reader.Item("ID")
                End If

                reader.Close()
                ' Uses the question id just written to the label. It stays bound for both queries
                ' that follow.
                myCmd.Parameters.AddWithValue("QuestionID", lblQuestionID.Text)

                myCmd.CommandText = "SELECT ISNULL(AnswerID,0) FROM TrainingQuizLog WHERE QuestionID=@QuestionID AND DriverID=@DriverID AND TopicID=@TopicID AND TrainingID=@TrainingID"
                ' ExecuteScalar returns Nothing when no log row exists, which converts to 0, so no
                ' radio button is pre-checked.
                Dim AnswerID As Integer = myCmd.ExecuteScalar()

                myCmd.CommandText = "SELECT ID,AnswerText,Correct FROM TrainingQuestionAnswer WHERE QuestionID=@QuestionID AND ISNULL(InActive,0)=0 ORDER BY OrderBy,ID"
                reader = myCmd.ExecuteReader()

                phAnswer1.Visible = False
                phAnswer2.Visible = False
                phAnswer3.Visible = False
                phAnswer4.Visible = False
                phAnswer5.Visible = False

                ' Cleared so an id from the previous question cannot linger. If several answers
                ' are flagged correct, the last one read wins.
                SessionVars.QuizAnswerID(Session) = 0

                While reader.Read

                    If AnswerCounter = 1 Then
                        phAnswer1.Visible = True
                        lblAnserID1.Text = reader.Item("ID")
                        rbAnswer1.Text = "&nbsp;&nbsp;" & reader.Item("AnswerText")
                        ' Pre-checks the driver's logged choice, so going Back shows the earlier
                        ' answer.
                        If AnswerID = reader.Item("ID") Then
                            rbAnswer1.Checked = True
                        End If
                    ElseIf AnswerCounter = 2 Then
                        phAnswer2.Visible = True
                        lblAnserID2.Text = reader.Item("ID")
                        rbAnswer2.Text = "&nbsp;&nbsp;" & reader.Item("AnswerText")
                        If AnswerID = reader.Item("ID") Then
                            rbAnswer2.Checked = True
                        End If
                    ElseIf AnswerCounter = 3 Then
                        phAnswer3.Visible = True
                        lblAnserID3.Text = reader.Item("ID")
                        rbAnswer3.Text = "&nbsp;&nbsp;" & reader.Item("AnswerText")
                        If AnswerID = reader.Item("ID") Then
                            rbAnswer3.Checked = True
                        End If
                    ElseIf AnswerCounter = 4 Then
                        phAnswer4.Visible = True
                        lblAnserID4.Text = reader.Item("ID")
                        rbAnswer4.Text = "&nbsp;&nbsp;" & reader.Item("AnswerText")
                        If AnswerID = reader.Item("ID") Then
                            rbAnswer4.Checked = True
                        End If
                    ElseIf AnswerCounter = 5 Then
                        phAnswer5.Visible = True
                        lblAnserID5.Text = reader.Item("ID")
                        rbAnswer5.Text = "&nbsp;&nbsp;" & reader.Item("AnswerText")
                        If AnswerID = reader.Item("ID") Then
                            rbAnswer5.Checked = True
                        End If
                    End If

                    If reader.Item("Correct") Then SessionVars.QuizAnswerID(Session) = reader.Item("ID")

                    AnswerCounter = AnswerCounter + 1

                End While
                reader.Close()

            End Using

        End Using

    End Sub


    ''' <summary>
    ''' Counts this driver's correct log rows and converts them to a rounded percentage. A pass
    ''' marks the record Complete. A fail bumps the attempt count and resets the pointer, and it
    ''' marks Failed once the count reaches 3.
    ''' </summary>
    Private Sub _UpdateScore(ByVal TopicID As Integer, ByVal PassPercent As Double, ByVal QuestionCount As Integer)

        Dim myCorrectCount As Integer = 0
        Dim myScore As Double = 0.0
        Dim myResult = "Fail"
        Dim myStatus As String = "Not Complete"

        Using myConn As New SqlConnection(Logic.Database.ConnectionString)

            ' COUNT never returns NULL, so a driver with no correct rows gets 0.
            Dim mySQL = "SELECT ISNULL(COUNT(ID),0) AS CorrectCount FROM TrainingQuizLog WHERE ISNULL(AnswerCorrect,0)=1 AND DriverID=@DriverID AND TopicID=@TopicID AND TrainingID=@TrainingID"

            myConn.Open()

            Using myCmd As SqlCommand = New SqlCommand(mySQL, myConn)
                myCmd.Connection = myConn
                myCmd.Parameters.AddWithValue("TopicID", TopicID)
                myCmd.Parameters.AddWithValue("DriverID", CurrentDriver.DriverID)
                myCmd.Parameters.AddWithValue("TrainingID", TrainingID)

                myCorrectCount = myCmd.ExecuteScalar()
                If QuestionCount <> 0 Then
                    ' Example: 4 correct of 5 gives 80, which passes at PassPercent 80. Math.Round
                    ' rounds halves to even, so 1 of 8 (12.5) becomes 12.
                    myScore = Math.Round(myCorrectCount / QuestionCount * 100, 0)
                End If


                If myScore >= PassPercent Then
                    myResult = "Pass"
                    myStatus = "Complete"

                    ' The status guard makes a pass apply once: revisiting after completion adds
                    ' no further attempts and does not overwrite the score.
                    myCmd.CommandText = "UPDATE Training SET TrainingQuizAttempts=ISNULL(TrainingQuizAttempts,0)+1,TrainingQuiz=@TrainingQuiz,TrainingQuizDate=GETDATE(),TrainingStatus=@TrainingStatus,TrainingQuizResult=@TrainingQuizResult,TrainingQuestionCount=@TrainingQuestionCount,TrainingQuestionCorrect=@TrainingQuestionCorrect,TrainingScore=@TrainingScore WHERE ID=@TrainingID AND ISNULL(TrainingStatus,'')<>'Complete'"
                    myCmd.Parameters.AddWithValue("TrainingQuizResult", myResult)
                    myCmd.Parameters.AddWithValue("TrainingStatus", myStatus)
                    myCmd.Parameters.AddWithValue("TrainingQuestionCount", QuestionCount)
                    myCmd.Parameters.AddWithValue("TrainingQuestionCorrect", myCorrectCount)
                    myCmd.Parameters.AddWithValue("TrainingScore", myScore)
                    myCmd.Parameters.AddWithValue("TrainingQuiz", True)
                    myCmd.ExecuteNonQuery()

                Else
                    ' Reads the attempt number this failure will become before the update adds it.
                    ' A stored value of 2 yields 3, which marks Failed.
                    myCmd.CommandText = "SELECT ISNULL(TrainingQuizAttempts,0)+1 FROM Training WHERE ID=@TrainingID"

                    Dim QuizAttempts As Int16 = CType(myCmd.ExecuteScalar(), Int16)

                    myCmd.CommandText = "UPDATE Training SET TrainingQuizAttempts=ISNULL(TrainingQuizAttempts,0)+1,TrainingQuiz=@TrainingQuiz,TrainingQuizDate=GETDATE(),TrainingStatus=@TrainingStatus,TrainingQuizResult=@TrainingQuizResult,TrainingQuestionCount=@TrainingQuestionCount,TrainingQuestionCorrect=@TrainingQuestionCorrect,TrainingScore=@TrainingScore,TrainingCurrentQuestion=0 WHERE ID=@TrainingID"

                    If QuizAttempts >= 3 Then
                        myCmd.Parameters.AddWithValue("TrainingQuizResult", "Failed")
                        myCmd.Parameters.AddWithValue("TrainingStatus", "Failed")
                    Else
                        myCmd.Parameters.AddWithValue("TrainingQuizResult", "Not Complete")
                        myCmd.Parameters.AddWithValue("TrainingStatus", "Not Complete")
                    End If

                    myCmd.Parameters.AddWithValue("TrainingQuestionCount", QuestionCount)
                    myCmd.Parameters.AddWithValue("TrainingQuestionCorrect", myCorrectCount)
                    myCmd.Parameters.AddWithValue("TrainingScore", myScore)
                    myCmd.Parameters.AddWithValue("TrainingQuiz", False)
                    myCmd.ExecuteNonQuery()

                    ' The answer log is cleared only while attempts remain, so a retake starts
                    ' with no saved answers. After the third failure the log is kept.
                    If QuizAttempts >= 3 Then
                    Else
                        myCmd.CommandText = "DELETE FROM TrainingQuizLog WHERE TrainingID=@TrainingID"
                        myCmd.ExecuteNonQuery()
                    End If
                End If
            End Using

        End Using

    End Sub

End Class
