' Exposes per-user values kept in ASP.NET session state as typed properties, each bound to a fixed
' string key. Each property takes the current session as a parameter, so a caller writes
' SessionVars.DriverId(Session) = 5 and later reads it back through the same key. Getters pass the
' stored object through Logic.Conversion instead of casting it directly. Setters store the value
' as given.
Imports Logic

Public Module SessionVars
    ''' <summary>
    ''' The getter and setter must use the same key, "ClientID". Changing only one side makes the
    ''' getter stop seeing what the setter stored.
    ''' </summary>
    Public Property ClientId(ByVal session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("ClientID"))
        End Get
        Set(value As Integer)
            session("ClientID") = value
        End Set
    End Property

    Public Property DriverId(ByVal session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("DriverID"))
        End Get
        Set(value As Integer)
            session("DriverID") = value
        End Set
    End Property

    Public Property CAMSDriverID(ByVal session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("CAMSDriverID"))
        End Get
        Set(value As Integer)
            session("CAMSDriverID") = value
        End Set
    End Property

    Public Property QuizAnswerID(ByVal session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("QuizAnswerID"))
        End Get
        Set(value As Integer)
            session("QuizAnswerID") = value
        End Set
    End Property

    Public Property PostLoginUrl(ByVal session As System.Web.SessionState.HttpSessionState) As String
        Get
            Return Logic.Conversion.ToString(session("PostLoginUrl"))
        End Get
        Set(value As String)
            session("PostLoginUrl") = value
        End Set
    End Property

    ''' <summary>
    ''' Kept under its own key, "AppClientID", so setting this never changes ClientId.
    ''' </summary>
    Public Property AppClientId(ByVal session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("AppClientID"))
        End Get
        Set(value As Integer)
            session("AppClientID") = value
        End Set
    End Property
End Module
