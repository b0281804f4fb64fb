''' <summary>
''' Shows safety scores for one contract in gvScores, fed by dsScores with the contract id, after
''' checking contract access and the "View Safety Scores Page" permission. On the first request
''' _FillUI replaces the score column headers with the names stored in the SafetyScoreSetup row with
''' ID 1.
''' </summary>
Public Class SafetyScores
    Inherits System.Web.UI.Page

    Public Property contractId As Integer
    Private Sub Page_Load() Handles Me.Load
        Try
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))

            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim perms As List(Of String) = Master.CurrentClient.Permissions
            If perms.Contains("View Safety Scores Page") = False Then
                Throw New HttpException(404, "Forbidden")
            End If

            dsScores.ConnectionString = Logic.Database.ConnectionString
            dsScores.SelectParameters("contractId").DefaultValue = contractId

            If Page.IsPostBack = False Then
                Master.SetParentPage("SafetyScores.aspx?cid=" & contractId)
                _FillUI()
            End If
        Catch ex As Exception
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub _FillUI()
        Using cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand("SELECT Score1Name,Score2Name,Score3Name,Score4Name,Score5Name,Score6Name,Score7Name,Score8Name
                FROM SafetyScoreSetup WHERE ID=1", cn)
            Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                dr.Read()
                ' Headers go on the odd columns 1 to 15, and the names are not taken in select
                ' order. Column 3 gets dr(6), the seventh name (Score7Name), and column 5 gets
                ' Score2Name. Reordering the select list or the grid columns therefore changes
                ' which header each score shows.
                gvScores.Columns(1).HeaderText = dr(0)
                gvScores.Columns(3).HeaderText = dr(6)
                gvScores.Columns(5).HeaderText = dr(1)
                gvScores.Columns(7).HeaderText = dr(4)
                gvScores.Columns(9).HeaderText = dr(3)
                gvScores.Columns(11).HeaderText = dr(5)
                gvScores.Columns(13).HeaderText = dr(2)
                gvScores.Columns(15).HeaderText = dr(7)
            End Using
        End Using

    End Sub
End Class
