''' <summary>
''' Application step "Education Info": the step's text only; no answer of it is kept in the application tables.
''' </summary>
Public Class EducationInfo
    Inherits ApplicationStep

    Protected Overrides Sub MapFields()
    End Sub
End Class
