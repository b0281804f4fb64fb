' Shows a driver application's documents in a grid after checking that the current client may
' reach the contract and that the application belongs to that contract. Page_Load reads the aid,
' ctx, did and cid query values into the page properties and runs the checks. It then fills the
' header on first load only, and points dsDocs at the application id on every request.
Imports Logic
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls

Partial Public Class Documents
	Inherits System.Web.UI.Page

	Public ReadOnly Property Master As ClientMaster
		Get
			Return DirectCast(MyBase.Master, ClientMaster)
		End Get
	End Property
	Public Property contractId As Integer
	Public Property itemContext As String
	Public Property driverId As Long
	Public Property appId As Long

	Protected Sub Page_Load() Handles Me.Load
		Try
			Me.appId = Logic.Conversion.ToInteger(Request.Params("aid"))
			Me.itemContext = Logic.Conversion.ToString(Request.Params("ctx"))
			Me.driverId = Logic.Conversion.ToInteger(Request.Params("did"))
			Me.contractId = Logic.Conversion.ToInteger(Request.Params("cid"))

			Me.Master.CurrentClient.VerifyContractAccess(Me.contractId)
			Using conn As New SqlConnection(Database.ConnectionString)
				conn.Open()
				' The application id counts only if its clientId column equals the contract id, so
				' zero rows ends in a 403.
				Dim appCheck As New SqlCommand("SELECT COUNT(*) FROM web_DriverApplication WHERE ID=@appId AND clientId=@contractId", conn)
				appCheck.Parameters.Add("appId", SqlDbType.BigInt).Value = Me.appId
				appCheck.Parameters.Add("contractId", SqlDbType.Int).Value = Me.contractId
				If CInt(appCheck.ExecuteScalar()) = 0 Then Throw New HttpException(403, "Forbidden")
			End Using
			If Not Me._HasPerms(Me.itemContext) Then Throw New HttpException(403, "Forbidden")

			If Not Me.IsPostBack Then
				Me._FillData(Me.itemContext, CInt(Me.appId))
			End If

			' This runs on postbacks too, so the grid can rebind with the same application id.
			dsDocs.ConnectionString = Database.ConnectionString
			dsDocs.SelectParameters("appId").DefaultValue = CStr(Me.appId)

		Catch ex As Exception
			' Checks in this method throw their 403 inside the Try, so the 403 is logged here and
			' the user is redirected rather than getting a 403 response.
			Dim errorId As Integer = Logic.[Error].Log(ex)
			Response.Redirect("/Error.aspx?id=" & CStr(errorId))
		End Try
	End Sub

	Private Sub btnCancel_Click() Handles btnCancel.Click
		' Only the "DriverPQ" context has a return page; for any other context the click does
		' nothing.
		Select Case Me.itemContext
			Case "DriverPQ"
				' Driver Recruiting. Return to the main list for this job.
				Response.Redirect("Recruiting.aspx?cid=" & CStr(Me.contractId))
		End Select
	End Sub

	Private Sub _FillData(itemContext As String, itemId As Integer)
		Using conn As New SqlConnection(Database.ConnectionString)
			conn.Open()

			Dim sql As New SqlCommand("", conn)
			' The parameter is added before the context picks the query text, so each case's query
			' can use @appId.
			sql.Parameters.Add("appID", SqlDbType.BigInt).Value = itemId

			Select Case itemContext
				Case "DriverPQ"
					Me.Master.SetParentPage("Recruiting.aspx?cid=" & CStr(Me.contractId))
					Me.litContext.Text = "Driver Recruiting"
					' Empty middle and suffix are skipped: last "Smith", first "Ann", middle "",
					' suffix "Jr" gives "Smith, Ann, Jr".
					sql.CommandText = "SELECT applicantNameLast + ', ' + applicantNameFirst + CASE WHEN NOT NULLIF(applicantNameMiddle, '') IS NULL THEN ' ' + applicantNameMiddle ELSE '' END + CASE WHEN NOT NULLIF(applicantNameSuffix, '') IS NULL THEN ', ' + applicantNameSuffix ELSE '' END AS applicantName FROM web_DriverApplication WHERE ID=@appId"

			End Select

			Me.litItemName.Text = HttpUtility.HtmlEncode(sql.ExecuteScalar)
		End Using
	End Sub

	Private Function _HasPerms(context As String) As Boolean
		Return True
	End Function

	Private Sub gvDocs_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvDocs.RowDataBound
		' Header and footer rows are skipped; only data rows get the link attributes.
		If e.Row.RowType = DataControlRowType.DataRow Then
			Dim drv As DataRowView = CType(e.Row.DataItem, DataRowView)

			e.Row.Attributes.Add("data-href", CStr(drv("pageUrl")))
			e.Row.Attributes.Add("data-target", "_blank")
		End If
	End Sub

End Class
