Imports Logic

''' <summary>
''' The company settings' logo tab: shows the company logo (Company.logo through Logic.CompanySettings) and takes a new
''' one from an image file, keeping the file's path in logoFilePath.
''' </summary>
Public Class CompanySettings_Logo
    Inherits UserControl

    Private _settings As CompanySettings
    Private _logoFilePath As String
    Friend pbLogo As New PictureBox With {.Location = New Point(3, 3), .Size = New Size(300, 129), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents btnBrowse As New Button With {.Text = "Browse...", .Location = New Point(309, 3), .Size = New Size(90, 23)}
    Friend WithEvents dlgOpen As New OpenFileDialog With {.Title = "Choose the company logo", .Filter = "Images|*.png;*.jpg;*.jpeg;*.gif;*.bmp|All files|*.*"}

    Sub New()
        Controls.AddRange({pbLogo, btnBrowse})
    End Sub

    Public Sub SetValues(settings As CompanySettings)
        _settings = settings
        _logoFilePath = settings.logoFilePath
        pbLogo.Image = settings.logo
    End Sub

    Public Sub GetUserEdits()
        _settings.logo = pbLogo.Image
        _settings.logoFilePath = _logoFilePath
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        If dlgOpen.ShowDialog(Me) <> DialogResult.OK Then Return
        LoadLogo(dlgOpen.FileName)
    End Sub

    ''' <summary>Shows the image in the file as the new logo (saved with the settings).</summary>
    Public Sub LoadLogo(fileName As String)
        Using image = System.Drawing.Image.FromFile(fileName)
            pbLogo.Image = New Bitmap(image)
        End Using
        _logoFilePath = fileName
    End Sub
End Class
