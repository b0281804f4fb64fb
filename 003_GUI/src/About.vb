''' <summary>
''' A dialog that, when constructed, fills its caption and labels from the application's assembly
''' information, and closes when its close button is clicked.
''' </summary>
Public Class About

    Public Sub New()
        InitializeComponent()

        ' Set properties from AssemblyInfo.
        With My.Application.Info
            ' When no title is set, the assembly name without its extension is used instead, so
            ' the caption reads like "About MyApp".
            Dim assemblyTitle As String = IIf(.Title <> "", .Title, IO.Path.GetFileNameWithoutExtension(.AssemblyName))
            Me.Text = String.Format("About {0}", assemblyTitle)
        End With

        With My.Application.Info
            lblProductName.Text = .ProductName
            lblVersion.Text = String.Format("Version {0}", .Version.ToString)
            lblCopyright.Text = .Copyright
            lblCompanyName.Text = String.Format("For {0}", .CompanyName)
            txtDescription.Text = .Description
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
