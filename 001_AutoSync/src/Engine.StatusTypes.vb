''' <summary>
''' Lifecycle states of the engine, plus an exception for recoverable errors.
''' </summary>
Public Enum EngineStatus
    Stopped
    Initializing
    Ready
    Syncing
    Stopping
End Enum

Public Class RecoverableError
    Inherits Exception

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
