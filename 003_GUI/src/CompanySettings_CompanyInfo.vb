' Edits the company's name, address and contact details. SetValues copies a CompanySettings into
' nine text boxes laid out in two columns, and GetUserEdits copies them back into that same
' object, so SetValues must run first. Each change to the name tells the host through onValidation
' whether the name has text.
Imports Logic

''' <summary>
''' The company settings' first tab: the company's name, address and contact details (the Company row through
''' Logic.CompanySettings). The name is required; the host is told through onValidation whenever it changes.
''' </summary>
Public Class CompanySettings_CompanyInfo
    Inherits UserControl

    Private _settings As CompanySettings
    Public Property onValidation As OnValidationDelegate

    Friend WithEvents txtName As New TextBox With {.MaxLength = 255}
    Friend txtAddress As New TextBox With {.MaxLength = 255}
    Friend txtCity As New TextBox With {.MaxLength = 255}
    Friend txtState As New TextBox With {.MaxLength = 255}
    Friend txtZip As New TextBox With {.MaxLength = 255}
    Friend txtPhone As New TextBox With {.MaxLength = 255}
    Friend txtFax As New TextBox With {.MaxLength = 255}
    Friend txtEmail As New TextBox With {.MaxLength = 255}
    Friend txtWebsite As New TextBox With {.MaxLength = 255}

    Sub New()
        ' The fields already exist here, since field initialisers run before this body. The first
        ' five go in a left column at x 0 and the rest at x 330, each row 26 lower: Phone (i = 5)
        ' sits at y 3 in the right column and Website (i = 8) at y 81.
        Dim fields = {("Name", txtName), ("Address", txtAddress), ("City", txtCity), ("State", txtState), ("Zip", txtZip),
                      ("Phone", txtPhone), ("Fax", txtFax), ("Email", txtEmail), ("Website", txtWebsite)}
        For i = 0 To fields.Length - 1
            Dim x = If(i < 5, 0, 330), y = 3 + (i Mod 5) * 26
            ' Labels sit 3 right and 3 down from the row start; the boxes start at x + 66, past
            ' the 60-wide label.
            Controls.Add(New Label With {.Text = fields(i).Item1 & ":", .Location = New Point(x + 3, y + 3), .Size = New Size(60, 20)})
            fields(i).Item2.Location = New Point(x + 66, y)
            fields(i).Item2.Width = 250
            Controls.Add(fields(i).Item2)
        Next
    End Sub

    Public Sub SetValues(settings As CompanySettings)
        _settings = settings
        With settings
            txtName.Text = .name
            txtAddress.Text = .address1
            txtCity.Text = .city
            txtState.Text = .state
            txtZip.Text = .zip
            txtPhone.Text = .phone
            txtFax.Text = .fax
            txtEmail.Text = .email
            txtWebsite.Text = .website
        End With
    End Sub

    Public Sub GetUserEdits()
        With _settings
            ' Stored as typed, without trimming, even though validity checks the trimmed name.
            .name = txtName.Text
            .address1 = txtAddress.Text
            .city = txtCity.Text
            .state = txtState.Text
            .zip = txtZip.Text
            .phone = txtPhone.Text
            .fax = txtFax.Text
            .email = txtEmail.Text
            .website = txtWebsite.Text
        End With
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        ' Passes True only when the name has non-space text; nothing is called while onValidation
        ' is unset.
        onValidation?.Invoke(txtName.Text.Trim() <> "")
    End Sub
End Class
