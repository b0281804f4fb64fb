Partial Public Class MedicalQualification

    '''<summary>
    '''dtMedicalExaminerExpiration control.
    '''</summary>
    Protected WithEvents dtMedicalExaminerExpiration As Global.System.Web.UI.WebControls.TextBox
End Class
