' Shows a read-only summary of one roadside inspection, chosen by the id query parameter, and lets
' the user delete it or return to the contract's inspection list. Page_Load runs on every request,
' postbacks included. It looks up the inspection's contract, checks contract access and the page
' permission, and fills the form only on the first request. The click handlers use the contractId
' and inspectionId it sets, since ASP.NET raises Load before control events.
Imports System.Web
Imports Logic

Public Class RemoveRoadsideInspection
    Inherits System.Web.UI.Page

	Public Property contractId As Integer
	Public Property inspectionId As Integer

	Private Sub Page_Load() Handles Me.Load
		Try
			inspectionId = Logic.Conversion.ToInteger(Request.Params("id"))
			Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
				conn.Open()
				Dim cmd As New SqlClient.SqlCommand("SELECT ContractID FROM RoadsideInspection WHERE ID=@inspectionid", conn)
				cmd.Parameters.AddWithValue("inspectionid", inspectionId)
				' If no inspection has this id, ExecuteScalar returns Nothing and CInt turns it
				' into 0.
				contractId = CInt(cmd.ExecuteScalar())
			End Using
			Master.CurrentClient.VerifyContractAccess(contractId)
			Dim permissions = Master.CurrentClient.Permissions
			If Not permissions.Contains("View Roadside Inspections Page") Then Throw New HttpException(403, "Forbidden")
			If Not IsPostBack Then
				Master.SetParentPage("RoadsideInspections.aspx?cid=" & contractId)
				_FillData()
			End If

        Catch ex1 as Threading.ThreadAbortException
            Throw
		Catch ex As Exception
			Dim errorId = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & errorId)
		End Try
	End Sub

	Private Sub btnCancel_Click() Handles btnCancel.Click
		Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)
	End Sub

	Private Sub btnDelete_Click() Handles btnDelete.Click
		' Stops the delete when any validator on the page has failed.
		If Not Page.IsValid Then Return
		Try
			Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
				conn.Open()
				Dim comm As New SqlClient.SqlCommand("DELETE FROM RoadsideInspection WHERE id=@inspectionid", conn)
				comm.Parameters.AddWithValue("inspectionId", inspectionId)
				comm.ExecuteNonQuery()
			End Using
		Catch ex As Exception
			Dim errorId = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & errorId)
		End Try
		' Runs only after a successful delete, because the error redirect above ends the request.
		Response.Redirect("RoadsideInspections.aspx?cid=" & contractId)
	End Sub

	Private Sub _FillData()
		Using conn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
			conn.Open()
			' The LEFT JOINs keep the inspection row even when the driver or a vehicle id has no
			' match, giving NULL for those columns. ISNULL stops a missing middle name or suffix
			' from making the whole name NULL. For example, "Doe, Jane" gets two trailing spaces
			' when both are missing, but a NULL first or last name still yields NULL.
			Dim cmd As New SqlClient.SqlCommand("SELECT i.InspectionDate,i.LevelOfInspection,i.Jurisdiction,i.EvidenceOfRepair,i.ViolationDiscovered,i.HaveCopy,
	                d.LastName+', '+d.FirstName+' '+ISNULL(d.MiddleName,'')+' '+ISNULL(d.Suffix,'') DriverName,
	                v1.Unit Vehicle1, v2.Unit Vehicle2, v3.Unit Vehicle3
                FROM RoadSideInspection i
                LEFT JOIN Vehicle v1 ON v1.ID=i.Vehicle1ID
                LEFT JOIN Vehicle v2 ON v2.ID=i.Vehicle2ID
                LEFT JOIN Vehicle v3 ON v3.ID=i.Vehicle3ID
                LEFT JOIN Driver d ON d.ID=i.DriverID
                WHERE i.ID=@inspectionId", conn)
			cmd.Parameters.AddWithValue("inspectionId", inspectionId)
			Dim reader = cmd.ExecuteReader
			reader.Read()
			txtDate.Text = Logic.Conversion.ToNullableDate(reader("InspectionDate")).FormatForHtml
			txtDriver.Text = Logic.Conversion.ToString(reader("DriverName"))
			txtVehicle1.Text = Logic.Conversion.ToString(reader("Vehicle1"))
			txtVehicle2.Text = Logic.Conversion.ToString(reader("Vehicle2"))
			txtVehicle3.Text = Logic.Conversion.ToString(reader("Vehicle3"))
			txtLevel.Text = Logic.Conversion.ToString(reader("LevelOfInspection"))
			txtJurisdiction.Text = Logic.Conversion.ToString(reader("Jurisdiction"))
			chkInspection.Checked = Logic.Conversion.ToBoolean(reader("HaveCopy"))
			chkViolation.Checked = Logic.Conversion.ToBoolean(reader("ViolationDiscovered"))
			chkCorrectiveAction.Checked = Logic.Conversion.ToBoolean(reader("EvidenceOfRepair"))
		End Using
	End Sub
End Class
