''' <summary>
''' Where the last step's Submit leads (the master's next page after the last step). An incomplete
''' application whose last step was saved (the master then moved currentFile on to Submit.aspx) is
''' submitted: status "in review" and the date submitted. Otherwise the page only tells where it stands.
''' </summary>
Public Class Submit
    Inherits System.Web.UI.Page

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim app = CObj(Master).app
        If app.status <> "incomplete" Then
            litStatus.Text = "Your application has been saved."
        ElseIf app.currentFile <> "Submit.aspx" Then
            litStatus.Text = "Please complete every step before submitting."
        Else
            app.status = "in review"
            app.Update("[Driver]", True)
            litStatus.Text = "Thank you, your application has been submitted."
        End If
    End Sub

End Class
