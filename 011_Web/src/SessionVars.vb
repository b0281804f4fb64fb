''' <summary>
''' Gives typed, named access to per-user ASP.NET session entries. The session is passed in because
''' a module has no page context of its own. Integer and string entries are read back through
''' Logic.Conversion, so a missing or differently typed entry goes to that conversion rather than
''' being cast directly.
''' </summary>
Public Module SessionVars
    Public Property ClientId(session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("ClientID"))
        End Get
        Set(value As Integer)
            ' The Integer is stored boxed under the same key that the getter reads.
            session("ClientID") = value
        End Set
    End Property

    Public Property DriverId(session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("DriverID"))
        End Get
        Set(value As Integer)
            session("DriverID") = value
        End Set
    End Property

    Public Property PostLoginUrl(session As System.Web.SessionState.HttpSessionState) As String
        Get
            Return Logic.Conversion.ToString(session("PostLoginUrl"))
        End Get
        Set(value As String)
            session("PostLoginUrl") = value
        End Set
    End Property

    Public Property AppClientId(session As System.Web.SessionState.HttpSessionState) As Integer
        Get
            Return Logic.Conversion.ToInteger(session("AppClientID"))
        End Get
        Set(value As Integer)
            session("AppClientID") = value
        End Set
    End Property

End Module
