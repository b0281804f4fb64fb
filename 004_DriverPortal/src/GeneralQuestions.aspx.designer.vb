Partial Public Class GeneralQuestions
End Class
