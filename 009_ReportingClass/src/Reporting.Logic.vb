' Reporting.DrugRandomizerSelectionDetails/.SelectionNotificationAndEmployees call passwordDecrypt(value, key) and MaskSocial(value) unqualified; Logic.StringExtensions has them as
' extension methods on Object, which VB binds inside a class to Me as the receiver. These forward to Logic by name.
Partial Public Class Reporting

    Private Shared Function passwordDecrypt(value As Object, key As String) As String
        Return Logic.StringExtensions.passwordDecrypt(value, key)
    End Function

    Private Shared Function MaskSocial(value As Object) As String
        Return Logic.StringExtensions.MaskSocial(value)
    End Function
End Class
