''' <summary>
''' A training given to (or assigned to) a driver of a contract (table Training), including the LMS quiz state.
''' </summary>
Public Class Training
    ''' <summary>
    ''' The value 0 marks a training that has not been saved yet; Save inserts it then and stores
    ''' the new identity here.
    ''' </summary>
    Public Property id As Integer
    Public Property contractID As Integer
    Public Property driverID As Integer
    Public Property driverName As String = ""
    Public Property topicID As Integer
    Public Property specificTopic As String = ""
    ''' <summary>
    ''' A default Date here stands for NULL in both directions: New(id) reads NULL as the default
    ''' Date, and Save writes the default Date back as NULL.
    ''' </summary>
    Public Property trainingDate As Date
    Public Property expires As Boolean
    Public Property expireDate As Date
    Public Property trainingQuiz As Boolean
    Public Property trainingQuizDate As Date
    Public Property notes As String = ""
    ''' <summary>
    ''' Save writes the status only on insert, where an empty value becomes "Not Started". An update
    ''' leaves the stored status as it is.
    ''' </summary>
    Public Property trainingStatus As String = ""
    ''' <summary>
    ''' The score, question counts and quiz result are filled by New(id), but Save writes none of
    ''' them.
    ''' </summary>
    Public Property trainingScore As String = ""
    Public Property trainingQuestionCount As Integer
    Public Property trainingQuestionCorrect As String = ""
    Public Property trainingQuizResult As String = ""
    ''' <summary>
    ''' Save fills the EnteredBy and EditedBy columns from its by argument, not from these
    ''' properties.
    ''' </summary>
    Public Property enteredBy As String = ""
    Public Property enteredDate As Date
    Public Property editedBy As String = ""
    Public Property editedDate As Date

    ''' <summary>The LMS quiz question the driver is on (1-based; TrainingCurrentQuestion, 1 when not set).</summary>
    Public Property CurrentQuestionNumber As Integer = 1

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loads one Training row by ID and throws ArgumentOutOfRangeException when no row matches.
    ''' </summary>
    Public Sub New(id As Integer)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT * FROM Training WHERE ID = @id", cn)
                cmd.Parameters.AddWithValue("id", id)
                Using r = cmd.ExecuteReader()
                    If Not r.Read() Then Throw New ArgumentOutOfRangeException(NameOf(id), "Training not found.")
                    ' Me is needed because the parameter id hides the property of the same name.
                    Me.id = Conversion.ToInteger(r("ID"))
                    contractID = Conversion.ToInteger(r("ContractID"))
                    driverID = Conversion.ToInteger(r("DriverID"))
                    driverName = Conversion.ToString(r("DriverName"))
                    topicID = Conversion.ToInteger(r("TopicID"))
                    specificTopic = Conversion.ToString(r("SpecificTopic"))
                    trainingDate = _Date(r("TrainingDate"))
                    expires = _Bool(r("Expires"))
                    expireDate = _Date(r("ExpireDate"))
                    trainingQuiz = _Bool(r("TrainingQuiz"))
                    trainingQuizDate = _Date(r("TrainingQuizDate"))
                    notes = Conversion.ToString(r("Notes"))
                    trainingStatus = Conversion.ToString(r("TrainingStatus"))
                    trainingScore = Conversion.ToString(r("TrainingScore"))
                    trainingQuestionCount = Conversion.ToInteger(r("TrainingQuestionCount"))
                    trainingQuestionCorrect = Conversion.ToString(r("TrainingQuestionCorrect"))
                    trainingQuizResult = Conversion.ToString(r("TrainingQuizResult"))
                    enteredBy = Conversion.ToString(r("EnteredBy"))
                    enteredDate = _Date(r("EnteredDate"))
                    editedBy = Conversion.ToString(r("EditedBy"))
                    editedDate = _Date(r("EditedDate"))
                    ' A NULL TrainingCurrentQuestion keeps the default of 1, so a quiz that has
                    ' not been started begins at question 1.
                    If Not IsDBNull(r("TrainingCurrentQuestion")) Then CurrentQuestionNumber = Conversion.ToInteger(r("TrainingCurrentQuestion"))
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A DBNull value becomes Nothing, which is the default Date; any other value goes through
    ''' CDate.
    ''' </summary>
    Private Shared Function _Date(value As Object) As Date
        Return If(IsDBNull(value), Nothing, CDate(value))
    End Function

    ''' <summary>
    ''' A DBNull value reads as False; any other value goes through CBool.
    ''' </summary>
    Private Shared Function _Bool(value As Object) As Boolean
        Return Not IsDBNull(value) AndAlso CBool(value)
    End Function

    ''' <summary>
    ''' This is the inverse of _Date: the default Date becomes DBNull, so a date that was never set
    ''' is stored as NULL.
    ''' </summary>
    Private Shared Function _DbDate(value As Date) As Object
        Return If(value = Nothing, DBNull.Value, CObj(value))
    End Function

    ''' <summary>Inserts (id 0) or updates the training; a new one assigned from the web also keeps who assigned it.</summary>
    Public Sub Save(by As String, Optional byEmail As String = Nothing)
        ' The flag is taken before the insert replaces id, so the event at the end can still tell
        ' that this was an insert.
        Dim isNew = (id = 0)
        Using cn As New SqlConnection(Database.ConnectionString)
            cn.Open()
            Dim sql As String
            If isNew Then
                ' The insert stamps the assigned, entered and edited columns with the same by and
                ' GETDATE(). The trailing SELECT returns the new identity in the same batch.
                sql = "INSERT INTO Training (ContractID, DriverID, DriverName, TopicID, SpecificTopic, TrainingDate, Expires, ExpireDate, TrainingQuiz, TrainingQuizDate, Notes, TrainingStatus, TrainingAssignedBy, TrainingAssignedByEmail, TrainingAssignedDate, EnteredBy, EnteredDate, EditedBy, EditedDate) " &
                      "VALUES (@contract, @driver, @driverName, @topic, @specific, @date, @expires, @expireDate, @quiz, @quizDate, @notes, @status, @by, @byEmail, GETDATE(), @by, GETDATE(), @by, GETDATE()); SELECT CAST(SCOPE_IDENTITY() AS int);"
            Else
                ' The update leaves the status, assigned-by, quiz result and entered columns
                ' untouched.
                sql = "UPDATE Training SET ContractID=@contract, DriverID=@driver, DriverName=@driverName, TopicID=@topic, SpecificTopic=@specific, TrainingDate=@date, Expires=@expires, ExpireDate=@expireDate, " &
                      "TrainingQuiz=@quiz, TrainingQuizDate=@quizDate, Notes=@notes, EditedBy=@by, EditedDate=GETDATE() WHERE ID=@id"
            End If
            Using cmd As New SqlCommand(sql, cn)
                With cmd.Parameters
                    .AddWithValue("contract", contractID)
                    .AddWithValue("driver", driverID)
                    ' If(x, "") turns Nothing into an empty string before it reaches the
                    ' parameter.
                    .AddWithValue("driverName", If(driverName, ""))
                    .AddWithValue("topic", topicID)
                    .AddWithValue("specific", If(specificTopic, ""))
                    .AddWithValue("date", _DbDate(trainingDate))
                    .AddWithValue("expires", expires)
                    .AddWithValue("expireDate", _DbDate(expireDate))
                    .AddWithValue("quiz", trainingQuiz)
                    .AddWithValue("quizDate", _DbDate(trainingQuizDate))
                    .AddWithValue("notes", If(notes, ""))
                    ' An empty or Nothing status is sent as "Not Started"; any other value is sent
                    ' unchanged.
                    .AddWithValue("status", If(String.IsNullOrEmpty(trainingStatus), "Not Started", trainingStatus))
                    .AddWithValue("by", If(by, ""))
                    ' CObj gives both branches the type Object, so a Nothing email is sent as
                    ' DBNull and stored as NULL.
                    .AddWithValue("byEmail", If(CObj(byEmail), DBNull.Value))
                    ' The @id parameter is added for both statements, but only the UPDATE text
                    ' refers to it.
                    .AddWithValue("id", id)
                End With
                If isNew Then
                    ' ExecuteScalar returns the identity from the trailing SELECT, and that value
                    ' becomes this training's id.
                    id = Convert.ToInt32(cmd.ExecuteScalar())
                Else
                    cmd.ExecuteNonQuery()
                End If
            End Using
        End Using
        ' The events are raised after the connection has been disposed, carrying the new id on
        ' insert or the existing id on update.
        If isNew Then DataEventing.RaiseCreation(id, contractID) Else DataEventing.RaiseUpdate(id, contractID)
    End Sub

    ''' <summary>Tells open screens that trainings of a contract were added or changed.</summary>
    Public Class DataEventing
        ''' <summary>
        ''' These events are Shared, so handlers subscribe on the class itself and stay attached
        ''' until they are removed.
        ''' </summary>
        Public Shared Event Creation(id As Integer, contractId As Integer)
        Public Shared Event Update(id As Integer, contractId As Integer)
        Public Shared Event MassCreation(contractId As Integer)

        ''' <summary>
        ''' These raisers are Friend, so only this assembly raises Creation and Update, while
        ''' MassCreation can be raised by any caller.
        ''' </summary>
        Friend Shared Sub RaiseCreation(id As Integer, contractId As Integer)
            RaiseEvent Creation(id, contractId)
        End Sub

        Friend Shared Sub RaiseUpdate(id As Integer, contractId As Integer)
            RaiseEvent Update(id, contractId)
        End Sub

        ''' <summary>
        ''' This event carries only the contract, for bulk additions where there is no single
        ''' training id.
        ''' </summary>
        Public Shared Sub RaiseMassCreationEvent(contractId As Integer)
            RaiseEvent MassCreation(contractId)
        End Sub
    End Class
End Class
