''' <summary>
''' Where TransferApplication starts a transfer (its currentPage is then "Default.aspx", no step of
''' Transfer.Master): it goes on to the wizard's first step.
''' </summary>
Public Class Default1
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim wizard = CObj(Master)
        Response.Redirect(wizard.GetFirstPage().target & "?xferId=" & wizard.transfer.id)
    End Sub

End Class
