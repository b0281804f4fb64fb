''' <summary>
''' The maker's value helper module (not in the repository): the screens call VALLAREN.GetValue where JR.GetValue
''' does the same (the number a text holds, 0 when it holds none), so it is that one.
''' </summary>
Public Module VALLAREN
    Public Function GetValue(ByVal s As String) As Double
        Return JR.GetValue(s)
    End Function
End Module
