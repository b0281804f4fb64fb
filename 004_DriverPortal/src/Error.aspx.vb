''' <summary>Where a page sends the driver after logging an exception (/Error.aspx?id=ErrorLog id): shows the reference.</summary>
Public Class _Error
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblErrorId.Text = Logic.Conversion.ToInteger(Request.Params("id")).ToString()
    End Sub

End Class
