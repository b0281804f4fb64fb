Partial Public Class MedicalRegistry

    '''<summary>
    '''dtMedicalExaminerExpiration control.
    '''</summary>
    Protected WithEvents dtMedicalExaminerExpiration As Global.System.Web.UI.WebControls.TextBox
End Class
