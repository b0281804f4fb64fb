''' <summary>
''' Application step "General Questions": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class GeneralQuestions2
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
