'The program's side of GUI.FormRegistry (GUI.Ext): the C# half asks for My.Forms' default instances (and My.Settings) by name.
Public Module FormsRegistration
    Public Sub Register()
        FormRegistry.Resolve = AddressOf _Resolve
    End Sub

    Private Function _Resolve(name As String) As Object
        If name = "Settings" Then Return My.Settings
        Dim t = My.Forms.GetType()
        Dim p = t.GetProperty(name)
        If p IsNot Nothing Then Return p.GetValue(My.Forms)
        Dim f = t.GetField(name)
        If f IsNot Nothing Then Return f.GetValue(My.Forms)
        Throw New MissingMemberException("My.Forms", name)
    End Function
End Module
