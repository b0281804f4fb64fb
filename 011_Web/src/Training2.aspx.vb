' Lists training for one contract, picked by the cid parameter. The current client must pass the
' contract access check and hold the View Training Page permission. Three data sources then get
' the connection string and contract and client ids as select parameters. The assigned and
' completed grid rows carry a data-href link to EditTraining, and their second column shows only
' when the master reports children.
Imports Logic
Imports System.Web.UI.WebControls

Public Class Training2
    Inherits System.Web.UI.Page

    Public ReadOnly Property Master As ClientMaster
        Get
            Return CType(MyBase.Master, ClientMaster)
        End Get
    End Property

    Private _contractId As System.Int32
    Public Property contractId() As System.Int32
        Get
            Return _contractId
        End Get
        Set(ByVal Value As System.Int32)
            _contractId = Value
        End Set
    End Property


    Protected Sub Page_Load() Handles Me.Load
        Try

            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))

            Master.CurrentClient.VerifyContractAccess(contractId)
            Dim perms As List(Of String) = Master.CurrentClient.Permissions

            ' This exception is caught below like any other, so a missing permission ends at the
            ' error page rather than as a 403 response.
            If Not perms.Contains("View Training Page") Then
                Throw New System.Web.HttpException(403, "Forbidden")
            End If

            phLMS.Visible = True
            phLMS2.Visible = True
            phLMS3.Visible = True

            ' These are set on every request, postbacks included, so each select sees the current
            ' contract and client.
            dsCourses.ConnectionString = Logic.Database.ConnectionString
            dsCourses.SelectParameters("contractId").DefaultValue = CStr(contractId)

            dsAssigned.ConnectionString = Logic.Database.ConnectionString
            dsAssigned.SelectParameters("contractId").DefaultValue = CStr(contractId)
            dsAssigned.SelectParameters("clientId").DefaultValue = CStr(Master.CurrentClient.id)

            dsComplete.ConnectionString = Logic.Database.ConnectionString
            dsComplete.SelectParameters("contractId").DefaultValue = CStr(contractId)
            dsComplete.SelectParameters("clientId").DefaultValue = CStr(Master.CurrentClient.id)

            If Not Page.IsPostBack Then
                ' Runs only on first load, passing this page's address with its contract id.
                Master.SetParentPage("Training2.aspx?cid=" & contractId)
            End If
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' No id is passed here, unlike the row links below, so EditTraining gets only the
        ' contract.
        Response.Redirect("EditTraining.aspx?cid=" & contractId)
    End Sub

    Private Sub gvAssigned_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvAssigned.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim drv As DataRowView = CType(e.Row.DataItem, DataRowView)
            ' For example, id 12 and ContractID 5 give EditTraining.aspx?id=12&cid=5; the link
            ' uses the row's contract, not the page's cid.
            Dim navUrl As String = String.Format("EditTraining.aspx?id={0}&cid={1}", drv("id"), drv("ContractID"))
            e.Row.Attributes.Add("data-href", navUrl)
        End If
    End Sub

    Private Sub gvComplete_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvComplete.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim drv As DataRowView = CType(e.Row.DataItem, DataRowView)
            ' Same link scheme as the assigned grid.
            Dim navUrl As String = String.Format("EditTraining.aspx?id={0}&cid={1}", drv("id"), drv("ContractID"))
            e.Row.Attributes.Add("data-href", navUrl)
        End If
    End Sub

    Private Sub gvCourses_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvCourses.RowDataBound
    End Sub

    Private Sub gvTraining_PreRender(sender As Object, e As EventArgs) Handles gvAssigned.PreRender
        ' PreRender runs after binding, so this decides whether column index 1 renders.
        gvAssigned.Columns(1).Visible = Master.HasChildren
    End Sub

    Private Sub gvComplete_PreRender(sender As Object, e As EventArgs) Handles gvComplete.PreRender
        gvComplete.Columns(1).Visible = Master.HasChildren
    End Sub

End Class
