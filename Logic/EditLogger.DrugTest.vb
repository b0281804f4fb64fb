''' <summary>More of EditLogger: a logger for the fields of a drug test.</summary>
Partial Public Class EditLogger

    Public Sub New(test As DrugAlcoholTest, editBy As String)
        Me.New(editBy, "DrugAlcoholTest", test.id)
    End Sub
End Class
