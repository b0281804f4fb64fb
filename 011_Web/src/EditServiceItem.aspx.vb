' Edits or creates one vehicle service item. Page_Load reads the item, vehicle and contract ids
' from the request, works out the vehicle from the item and the contract from the vehicle, then
' checks contract access and the edit permission. It rebuilds the vehicle and service-type lists
' on every request, but loads the item's values only on first load. Save copies the form back into
' a VehicleServiceItem, saves it under the web username and redirects to the vehicle or vehicle
' list page.
Imports Logic
Imports System.Data.SqlClient


Partial Public Class EditServiceItem
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Set by Page_Load on every request, before the click handlers read them.
    ''' </summary>
    Property contractId As Integer
    Property vehicleId As Integer
    Property itemId As Integer


    Protected Sub Page_Load() Handles Me.Load
        Try
            itemId = Conversion.ToInteger(Request.Params("id"))
            vehicleId = Conversion.ToInteger(Request.Params("vid"))
            contractId = Conversion.ToInteger(Request.Params("cid"))
            Dim permissions As List(Of String)

            Using db As New SqlConnection(Database.ConnectionString)
                db.Open()
                ' The same command serves both lookups, so the itemId parameter is still attached
                ' when the vehicle query runs.
                Dim command As New SqlCommand("", db)

                ' An item id wins over the request's vid: if item 5 belongs to vehicle 9,
                ' vehicleId becomes 9 whatever vid was passed.
                If itemId > 0 Then
                    command.CommandText = "SELECT vehicleId FROM VehicleServiceItems WHERE id=@itemId"
                    command.Parameters.AddWithValue("itemId", itemId)
                    vehicleId = Conversion.ToInteger(command.ExecuteScalar())
                End If

                ' The contract is likewise taken from the vehicle. The request's cid is used only
                ' when no vehicle id is known.
                If vehicleId > 0 Then
                    command.CommandText = "SELECT contractId FROM Vehicle WHERE ID=@vehicleId"
                    command.Parameters.AddWithValue("vehicleId", vehicleId)
                    contractId = Conversion.ToInteger(command.ExecuteScalar())
                End If
            End Using

            ' Zero means no contract could be found. The exception is caught below and sends the
            ' user to the error page.
            If contractId = 0 Then
                Throw New Exception($"Invalid item id ({itemId}), vehicle id ({vehicleId}), or contract id ({contractId}).")
            Else
                Master.CurrentClient.VerifyContractAccess(contractId)
                permissions = Master.CurrentClient.Permissions
            End If

            ' This 403 is thrown inside the Try, so the generic Catch logs it and redirects to the
            ' error page.
            If Not permissions.Contains("Edit Vehicle Service Items") Then Throw New System.Web.HttpException(403, "Forbidden")

            ' Runs on postbacks too, so both lists are filled before the click handlers read their
            ' selections.
            _FillUI()
            If Not Page.IsPostBack Then
                Master.SetParentPage($"Vehicles.aspx?cid={contractId}")
                _UpdatePermissions()
                _FillData(itemId)
            End If
        Catch ex As Threading.ThreadAbortException
            ' Response.Redirect ends the request by raising ThreadAbortException. Rethrowing it
            ' keeps redirects from being logged as errors.
            Throw
        Catch ex As Exception
            Dim errorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorID)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the vehicle's edit page when a vehicle is known, otherwise to the contract's
    ''' vehicle list.
    ''' </summary>
    Private Sub btnCancel_Click() Handles btnCancel.Click
        If vehicleId > 0 Then
            Response.Redirect($"EditVehicle.aspx?id={vehicleId}&cid={contractId}")
        Else
            Response.Redirect($"Vehicles.aspx?cid={contractId}")
        End If

    End Sub

    Private Sub btnSave_Click() Handles btnSave.Click
        ' Includes valServiceType, which rejects the blank service type.
        If Not Page.IsValid Then Return
        Try
            Dim user As String = "[Web: " & Master.CurrentClient.username & "]"
            Dim serviceItem As VehicleServiceItem

            ' A nonzero id loads the stored item, so unchanged fields keep their saved values.
            ' Otherwise a new item is created.
            If itemId <> 0 Then
                serviceItem = New VehicleServiceItem(itemId)
            Else
                serviceItem = New VehicleServiceItem()
            End If
            _GetData(serviceItem)
            serviceItem.Save(user)
            If vehicleId > 0 Then
                Response.Redirect($"EditVehicle.aspx?id={vehicleId}&cid={contractId}")
            Else
                Response.Redirect($"Vehicles.aspx?cid={contractId}")
            End If
        Catch ex As Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorID As Integer = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorID)
        End Try
    End Sub

    Private Sub valServiceType_ServerValidate(sender As Object, e As System.Web.UI.WebControls.ServerValidateEventArgs) Handles valServiceType.ServerValidate
        ' Value 0 is the blank entry that _FillUI adds first to the list.
        e.IsValid = (ddlServiceType.SelectedValue <> 0)
    End Sub

    '''
    ''' Copy data from database into UI.
    '''
    Private Sub _FillData(itemId As Integer)
        Dim i As VehicleServiceItem

        If itemId <> 0 Then
            i = New VehicleServiceItem(itemId)
        Else
            i = New VehicleServiceItem()
        End If

        With i
            ' A new item starts on the vehicle the page was opened for.
            If .id = 0 Then
                .vehicleId = vehicleId
            End If

            If (.scheduleId.HasValue) Then
                ddlServiceType.SelectedValue = .scheduleId
            Else
                ddlServiceType.SelectedValue = 0
            End If

            txtMechanic.Text = .mechanic
            ddlVehicle.SelectedValue = .vehicleId
            dtService.Text = .serviceDate.FormatForHtml5
            dtNextService.Text = .nextServiceDate.FormatForHtml
            txtDescription.Text = .description
            ' A null value leaves the box empty.
            txtOdometer.Text = If(.miles, "")
            txtCost.Text = If(.cost, "")
        End With
    End Sub

    Private Sub _FillUI()
        Using db As New SqlConnection(Database.ConnectionString)
            db.Open()

            Dim command As New SqlCommand("", db)
            ' Both parameters are added once and shared by the vehicle query and the schedule
            ' query.
            command.Parameters.AddWithValue("contractId", contractId)
            command.Parameters.AddWithValue("vehicleId", vehicleId)

            ' The current selection is saved before the list is cleared and restored afterwards,
            ' so a postback keeps the user's choice.
            Dim selectedVehicle As String = ddlVehicle.SelectedValue
            ddlVehicle.Items.Clear()
            ddlVehicle.Items.Add(New ListItem("(all)", 0))
            ' With contractId 0, only the row whose id is vehicleId is returned.
            command.CommandText = "SELECT id, unit, vin FROM Vehicle
                WHERE (contractId=@contractId AND @contractId<>0) OR id=@vehicleId
                ORDER BY unit, vin, id"
            Using reader As SqlDataReader = command.ExecuteReader()
                Dim itemText As Object
                While reader.Read
                    itemText = "unit:" & reader(1) & " - vin:" & reader(2) & " - id:" & reader(0)

                    ddlVehicle.Items.Add(New ListItem(itemText, reader(0)))
                End While
            End Using
            ddlVehicle.SelectedValue = selectedVehicle

            Dim selectedServiceType As String = ddlServiceType.SelectedValue
            Dim daySchedules As New List(Of Integer)
            ddlServiceType.Items.Clear()
            ddlServiceType.Items.Add(New ListItem("", 0))
            ' A vehicle id above 0 lists that vehicle's schedules. With vehicle id 0, the
            ' contract's schedules are listed, and GROUP BY merges the duplicates from several
            ' vehicles.
            command.CommandText = "SELECT cSchedules.id, label, daySchedule, mileageSchedule
                FROM VehicleMaintenanceSchedules vSchedules
                LEFT JOIN MaintenanceSchedules cSchedules ON vSchedules.scheduleId=cSchedules.id
                WHERE isActive=1 AND (
                    (vSchedules.vehicleId=@vehicleId AND @vehicleId>0) OR
                    (@vehicleId=0 AND contractId=@contractId))
                GROUP BY cSchedules.id, label, daySchedule, mileageSchedule -- contract returns multiple
                ORDER BY label"

            Using reader As SqlDataReader = command.ExecuteReader()
                While reader.Read()
                    ddlServiceType.Items.Add(New ListItem(reader(1), reader(0)))
                    ' Kept parallel to the list: entry n of daySchedules belongs to list item n+1,
                    ' after the blank one.
                    daySchedules.Add(Conversion.ToInteger(reader(2)))
                End While
            End Using
            ' For example, two schedules of 30 and 90 days give "30,90".
            litDaySchedules.Text = String.Join(",", daySchedules)
            ddlServiceType.SelectedValue = selectedServiceType
        End Using

    End Sub

    Private Sub _GetData(serviceItem As VehicleServiceItem)
        With serviceItem
            ' The vehicle comes from the list, not from the page's vehicleId, while contractId
            ' comes from the page.
            .vehicleId = ddlVehicle.SelectedValue
            .scheduleId = ddlServiceType.SelectedValue
            .mechanic = txtMechanic.Text
            ' The label is copied from the text of the chosen service type.
            .label = ddlServiceType.SelectedItem.Text
            .serviceDate = Conversion.ToDate(dtService.Text)
            .nextServiceDate = Conversion.ToNullableDate(dtNextService.Text)
            .description = txtDescription.Text
            .miles = Conversion.ToNullableInteger(txtOdometer.Text)
            .cost = Conversion.ToNullableDouble(txtCost.Text)
            .contractId = contractId
        End With
    End Sub

    ''' <summary>
    ''' Repeats the permission check from Page_Load. A failure throws a plain Exception, which
    ''' Page_Load's Catch sends to the error page.
    ''' </summary>
    Private Sub _UpdatePermissions()
        Dim permissions As List(Of String) = Master.CurrentClient.Permissions

        If Not permissions.Contains("Edit Vehicle Service Items") Then
            Throw New Exception("Permission has not been granted for this action.")
        End If
    End Sub


End Class
