' Copies CompanySettings values into text boxes and later writes the edited text back; SetValues
' must run first, because it stores the object GetUserEdits fills.
Imports Logic
Public Class CompanySettings_Settings

    ''' <summary>
    ''' Edits land in the object last passed to SetValues.
    ''' </summary>
    Private _settings As CompanySettings
    Public Sub GetUserEdits()
        With _settings
            ' CInt and CDbl throw on non-numeric text, leaving fields assigned earlier already
            ' changed.
            .keypressDelay = CInt(txtKeypressDelay.Text)
            .taxRate = CDbl(txtTaxRate.Text)
            .filePreviewMaxSize = CInt(txtFilePreviewMaxSize.Text)

            .QBConnectionStringURL = txtQBURL.Text
            .QBConnectionStringUser = txtQBUser.Text
            .QBConnectionStringPW = txtQBPW.Text
        End With
    End Sub

    Public Sub SetValues(settings As CompanySettings)
        _settings = settings
        With settings
            txtKeypressDelay.Text = .keypressDelay
            txtTaxRate.Text = .taxRate
            txtFilePreviewMaxSize.Text = .filePreviewMaxSize
            txtQBURL.Text = .QBConnectionStringURL
            txtQBUser.Text = .QBConnectionStringUser
            txtQBPW.Text = .QBConnectionStringPW
        End With
    End Sub

End Class
