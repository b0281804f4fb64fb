Imports System.Web
Imports System.Web.UI

Public Class RequiredDependentFieldValidator
    Inherits System.Web.UI.WebControls.BaseValidator

    Public Property DependencyControl As String
    Public Property WhenValue As String

    Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
        MyBase.AddAttributesToRender(writer)
        ' The client script must define a function with exactly this name; both attribute
        ' spellings point to it.
        writer.AddAttribute("evaluationfunction", "RequiredDependentFieldValidatorEvaluateIsValid") '/// For jQuery Validator
        writer.AddAttribute("data-val-evaluationfunction", "RequiredDependentFieldValidatorEvaluateIsValid") '/// For jQuery Unobtrusive Validator
        ' The rendered client id lets the client function find the dependency field.
        writer.AddAttribute("dependency-control", MyBase.GetControlRenderID(Me.DependencyControl))
        writer.AddAttribute("when-value", Me.WhenValue)
    End Sub

    Protected Overrides Function ControlPropertiesValid() As Boolean
        MyBase.ControlPropertiesValid()
        If Me.DependencyControl = "" Then Throw New HttpException("Dependency Control cannot be blank.")
        ' An empty WhenValue is allowed and matches an empty dependency field; only Nothing is
        ' rejected.
        If Me.WhenValue Is Nothing Then Throw New HttpException("WhenValue must be set.")
        Return True
    End Function

    ''' <summary>
    ''' The match ignores case: with WhenValue "Yes", a dependency value of "YES" makes the field
    ''' required. Any other value passes.
    ''' </summary>
    Protected Overrides Function EvaluateIsValid() As Boolean
        '/// Get value of Dependency Control
        Dim DependencyControlValue As String = MyBase.GetControlValidationValue(Me.DependencyControl)

        '/// Check if Dependency Control's value is equal to the WhenValue 
        If DependencyControlValue.ToLower() = Me.WhenValue.ToLower() Then
            '/// Get value of validate control
            Dim value As String = MyBase.GetControlValidationValue(MyBase.ControlToValidate)
            '/// Return false if value is null or empty
            If String.IsNullOrEmpty(value) Then Return False
        End If
        Return True
    End Function

End Class
