''' <summary>
''' Keeps the program's unqualified Format(...) calls on Visual Basic's own Strings.Format: a file that imports Logic would
''' otherwise bind them to Logic's DateExtensions.Format(Date, String), so a number or text column given to Format fails
''' at run time. Members of the program's own namespace come before the imported ones.
''' </summary>
<HideModuleName>
Public Module StringsFormat
    Public Function Format(Expression As Object, Optional Style As String = "") As String
        Return Microsoft.VisualBasic.Strings.Format(Expression, Style)
    End Function
End Module
