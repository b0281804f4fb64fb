''' <summary>
''' Base for sync jobs that set up, report a wait delay and run one pass returning status text.
''' </summary>
Public MustInherit Class ServiceBase
    Public MustOverride Sub Initialize()
    Public MustOverride Function GetSyncDelay() As Integer
    Public MustOverride Function Run() As String

    Public Sub Shutdown()
    End Sub
End Class
