''' <summary>
''' Where a transfer starts (TransferApplication) and where Transfer.Master sends a page not reached yet:
''' it goes on to the transfer's current page.
''' </summary>
Public Class Default1
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim transfer = CObj(Master).transfer
        Response.Redirect(transfer.currentPage & "?xferId=" & transfer.id)
    End Sub

End Class
