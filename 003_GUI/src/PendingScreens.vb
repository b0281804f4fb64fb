'Screens that the MDI's menu opens but that are missing from both halves of the program (their own issues write
'them), or whose files are still out of the build (the second list below; My.Forms also hands out a PendingScreen for
'a C# form that GUI.CSharp does not build yet, see MyForms.CSharp.vb). Until then each is a plain empty window saying
'so, so that the MDI builds and starts; delete a class here when its screen is written or its files come in.
Public Class PendingScreen
    Inherits Form

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(name As String)
        Text = If(name, Me.GetType().Name) & " (not built yet)"
        Size = New Size(420, 160)
        Controls.Add(New Label With {.AutoSize = True, .Location = New Point(12, 12), .Text = "This screen is not part of the program yet."})
    End Sub

    Public Sub LoadNew()
    End Sub
End Class
