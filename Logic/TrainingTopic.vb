''' <summary>
''' A training topic (table TrainingTopic): its video and, for LMS topics, its quiz (questions in TrainingQuestion).
''' </summary>
Public Class TrainingTopic
    Public Property id As Integer
    Public Property name As String = ""
    Public Property description As String = ""
    Public Property videoName As String = ""
    Public Property QuizQuestionCount As Integer
    Public Property quizPassPercent As Double

    Public Sub New()
    End Sub

    Public Sub New(id As Integer)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' The subquery counts the TrainingQuestion rows whose TrainingID is this topic, so a
            ' topic with no questions gets a QuestionCount of 0.
            Using cmd As New SqlCommand("SELECT t.*, (SELECT COUNT(*) FROM TrainingQuestion q WHERE q.TrainingID = t.ID) AS QuestionCount FROM TrainingTopic t WHERE t.ID = @id", cn)
                cmd.Parameters.AddWithValue("id", id)
                Using r = cmd.ExecuteReader()
                    ' Throws ArgumentOutOfRangeException when no topic has the given ID.
                    If Not r.Read() Then Throw New ArgumentOutOfRangeException(NameOf(id), "Training topic not found.")
                    Me.id = Conversion.ToInteger(r("ID"))
                    name = Conversion.ToString(r("Name"))
                    description = Conversion.ToString(r("Description"))
                    videoName = Conversion.ToString(r("VideoName"))
                    QuizQuestionCount = Conversion.ToInteger(r("QuestionCount"))
                    ' A NULL QuizPassPercent becomes 0; any other value goes through CDbl.
                    quizPassPercent = If(IsDBNull(r("QuizPassPercent")), 0, CDbl(r("QuizPassPercent")))
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>Every topic: id -> name.</summary>
    Public Shared Function List() As Dictionary(Of Integer, String)
        Dim topics As New Dictionary(Of Integer, String)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            ' ORDER BY Name sets the order in which rows are added. The result is a Dictionary,
            ' whose enumeration order that type does not promise.
            Using r = New SqlCommand("SELECT ID, Name FROM TrainingTopic ORDER BY Name", cn).ExecuteReader()
                While r.Read()
                    ' Add throws if the same ID is read twice.
                    topics.Add(Conversion.ToInteger(r("ID")), Conversion.ToString(r("Name")))
                End While
            End Using
        End Using
        Return topics
    End Function

    ''' <summary>Tells open screens that topics were added, removed or renamed.</summary>
    Public Class DataEventing
        Public Shared Event Creation(id As Integer, name As String)
        Public Shared Event Deletion(id As Integer)
        Public Shared Event Update(id As Integer, name As String)
    End Class
End Class
