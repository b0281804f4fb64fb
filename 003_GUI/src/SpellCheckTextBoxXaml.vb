'Stands in for the WinForms host of the WPF spell-check box (_SpellCheckTextBox.xaml), which is missing and which WPF
'could not run here anyway: a plain text box. SpellCheckTextBox uses its MaxLength, MultiLine, Text and TextChanged.
Public Class SpellCheckTextBoxXaml
    Inherits TextBox
End Class
