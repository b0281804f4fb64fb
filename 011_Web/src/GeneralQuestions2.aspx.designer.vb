Partial Public Class GeneralQuestions2
End Class
