' ASP.NET page that lists a contract's vehicles, service records and maintenance schedules, and
' exports the vehicle list. Page_Load reads the contract id from the "cid" request parameter,
' checks access and permissions, shows tabs to match those permissions, and points three data
' sources at that contract. Any failure is logged and the user is redirected to the error page.
' contractId is set in Page_Load on every request, postbacks included, so the click handlers that
' run after Load can build edit URLs and the export file name from it.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Logic
Imports System.IO

Partial Public Class Vehicles
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Set per request by Page_Load and read by the click and export handlers; it is not kept in
    ''' view state.
    ''' </summary>
    Public Property contractId As Integer

    Private Sub Page_Load() Handles Me.Load
        Try
            contractId = Logic.Conversion.ToInteger(Request.Params("cid"))
            Master.CurrentClient.VerifyContractAccess(contractId)

            Dim permissions = Master.CurrentClient.Permissions
            ' A missing view permission throws a 403, which the Catch below logs and redirects
            ' like any other failure.
            If Not permissions.Contains("View Vehicles Page") Then Throw New HttpException(403, "Forbidden")
            Dim canEditSchedules = permissions.Contains("Edit Maintenance Schedules")
            Dim canEditItems = permissions.Contains("Edit Vehicle Service Items")

            ' The tab strip appears if either edit permission is held, while each tab and its add
            ' button follow only their own permission.
            phTabs1.Visible = canEditSchedules Or canEditItems
            phTabs2.Visible = canEditSchedules Or canEditItems
            phTabs3.Visible = canEditSchedules Or canEditItems
            phTabs4.Visible = canEditSchedules Or canEditItems
            phTabs5.Visible = canEditSchedules Or canEditItems

            phSchedulesButton.Visible = canEditSchedules
            phSchedulesTab.Visible = canEditSchedules

            phRecordsButton.Visible = canEditItems
            phRecordsTab.Visible = canEditItems

            dsVehicles.ConnectionString = Database.ConnectionString
            ' Set on every request, not only the first, so postback rebinding still filters to the
            ' same contract.
            dsVehicles.SelectParameters("contractId").DefaultValue = CStr(contractId)

            dsRecords.ConnectionString = Database.ConnectionString
            dsRecords.SelectParameters("contractId").DefaultValue = CStr(contractId)

            dsSchedules.ConnectionString = Database.ConnectionString
            dsSchedules.SelectParameters("contractId").DefaultValue = CStr(contractId)

            ' Recorded only on the initial GET, with cid kept so links back return to this
            ' contract.
            If Not Page.IsPostBack Then Master.SetParentPage("Vehicles.aspx?cid=" & contractId)
        Catch ex As Exception
            Dim errorId As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    ''' <summary>
    ''' The empty override skips ASP.NET's check that a control renders inside a server form, which
    ''' gvVehicles.RenderControl in btnExport_Click would otherwise fail.
    ''' </summary>
    Public Overrides Sub VerifyRenderingInServerForm(ByVal control As Control)

    End Sub
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        Response.Clear()
        Response.Buffer = True
        Response.ClearContent()
        Response.ClearHeaders()
        Response.Charset = ""

        ' For contract 42 the file is VehicleList_42.xls. Its content is the grid's HTML table,
        ' served with an Excel content type.
        Dim FileName As String = "VehicleList_" & contractId & ".xls"
        Dim StrStream As StringWriter = New StringWriter()
        Dim HtmlTextWriter As HtmlTextWriter = New HtmlTextWriter(StrStream)

        Response.Cache.SetCacheability(HttpCacheability.NoCache)
        Response.ContentType = "application/vnd.ms-excel"
        Response.AddHeader("Content-Disposition", "attachment;filename=" + FileName)
        gvVehicles.GridLines = GridLines.Both
        gvVehicles.HeaderStyle.Font.Bold = True
        ' Hides the first grid column so it is left out of the exported file.
        gvVehicles.Columns(0).Visible = False
        gvVehicles.RenderControl(HtmlTextWriter)
        Response.Write(StrStream.ToString())
        ' Ends the response so the rest of the page markup is not appended to the download.
        Response.End()

    End Sub

    Private Sub btnAddVehicle_Click() Handles btnAddVehicle.Click
        Response.Redirect("EditVehicle.aspx?cid=" & contractId)
    End Sub

    Private Sub btnAddRecord_Click() Handles btnAddRecord.Click
        Response.Redirect("EditServiceItem.aspx?cid=" & contractId)
    End Sub

    Private Sub btnAddSchedule_Click() Handles btnAddSchedule.Click
        Response.Redirect("EditSchedule.aspx?cid=" & contractId)
    End Sub

    ''' <summary>
    ''' Only data rows get a data-href; header and footer rows are skipped. For example, id 7 and
    ''' contractId 42 give EditVehicle.aspx?id=7&amp;cid=42.
    ''' </summary>
    Private Sub gvVehicles_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvVehicles.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim view As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim redirectTo = String.Format("EditVehicle.aspx?id={0}&cid={1}", view("id"), view("contractId"))
            e.Row.Attributes.Add("data-href", redirectTo)
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the vehicle grid, but it targets the schedule editor.
    ''' </summary>
    Private Sub gvSchedules_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvSchedules.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim view As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim redirectTo = String.Format("EditSchedule.aspx?id={0}&cid={1}", view("id"), view("contractId"))
            e.Row.Attributes.Add("data-href", redirectTo)
        End If

    End Sub
    ''' <summary>
    ''' Same pattern, but it targets the service item editor.
    ''' </summary>
    Private Sub gvRecords_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvRecords.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim view As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim redirectTo = String.Format("EditServiceItem.aspx?id={0}&cid={1}", view("id"), view("contractId"))
            e.Row.Attributes.Add("data-href", redirectTo)
        End If

    End Sub


End Class
