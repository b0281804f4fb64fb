' Shows a service contract's driver web applications across several status grids and edits the
' contract's hiring and application settings. SetValues pushes a contract's flags into the
' controls, sets what is enabled from its id, and loads company details and logo from
' ServiceContractDriverAppData. GetUserEdits copies the edited flags back onto a
' ServiceContractDriverApplication. Grid loads are queued on the thread pool passed to Initialize
' and run only when StartAll is called, so Initialize must run before RefreshData, SetValues or
' any status change. Double-click handlers, attached only when UpdatePerPermissions grants view or
' edit, open the driver or application editor and leave it a callback that re-queues the grid
' loads.
Imports Logic
Imports System.Data.SqlClient
Imports Logic.ThreadPool

Partial Public Class ServiceContractEntry_WebApp
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The transfer grid's double-click handler reads its driver id from the cell named
    ''' "DriverID7".
    ''' </summary>
    Friend WithEvents DriverID7 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Setup & GetUserEdits"

    ''' <summary>
    ''' These delegates are kept in fields so that UpdatePerPermissions detaches and reattaches the
    ''' same instances. Because it removes before adding, repeated calls never stack duplicate
    ''' handlers on a grid.
    ''' </summary>
    Private _gvApp_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvInc_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvSub_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvOBDAVIO_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvDPQ_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvHired_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvNotHired_CellDoubleClick As DataGridViewCellEventHandler
    Private _gvTxfr_CellDoubleClick As DataGridViewCellEventHandler

    ''' <summary>
    ''' The delegates are only built here and are not attached. Until UpdatePerPermissions grants
    ''' access, double-clicking a grid does nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        _gvApp_CellDoubleClick = AddressOf gvApp_CellDoubleClick
        _gvInc_CellDoubleClick = AddressOf gvInc_CellDoubleClick
        _gvSub_CellDoubleClick = AddressOf gvSub_CellDoubleClick
        _gvOBDAVIO_CellDoubleClick = AddressOf gvOBDAVIO_CellDoubleClick
        _gvDPQ_CellDoubleClick = AddressOf gvDPQ_CellDoubleClick
        _gvHired_CellDoubleClick = AddressOf gvHired_CellDoubleClick
        _gvNotHired_CellDoubleClick = AddressOf gvNotHired_CellDoubleClick
        _gvTxfr_CellDoubleClick = AddressOf gvTxfr_CellDoubleClick
    End Sub

    ''' <summary>
    ''' Copies only the hiring-tab checkboxes and text boxes onto the given object. It neither saves
    ''' nor validates, so a blank text box becomes an empty string.
    ''' </summary>
    Public Sub GetUserEdits(ByVal driverApplication As ServiceContractDriverApplication)
        'Hiring info tab
        driverApplication.AppIncludePSP = chkIncludePSP.Checked
        driverApplication.ApplicationSubmissionEmail = txtApprovalEmail.Text
        driverApplication.UsesDPQ = chkUseDPQ.Checked
        driverApplication.UsesCBC = chkUseCBC.Checked
        driverApplication.OnboardingLinkEnabled = chkOnboardingLink.Checked
        driverApplication.OnboardingLink = txtOnboardingLink.Text
    End Sub

    ''' <summary>
    ''' This must be called before RefreshData, SetValues or a status change, because those queue
    ''' work on the stored pool.
    ''' </summary>
    Public Sub Initialize(threadPool As Logic.ThreadPool)
        _threadPool = threadPool

        'Hiring info tab
        Dim temp = New String() {""}
        ' A blank entry is placed ahead of the state list so that a stored empty state can be
        ' shown. For example, if List returns {"AL", "AK"}, the dropdown gets {"", "AL", "AK"}.
        Dim allMiscStateZips = temp.Concat(Logic.State.List().Select(Function(state) state))
        ddlApplicationCompanyState.Items.AddRange(allMiscStateZips.ToArray())
    End Sub

    ''' <summary>
    ''' Queues every grid load, refreshes the status list, and only then starts the pool. Work
    ''' enqueued after StartAll waits for the next StartAll.
    ''' </summary>
    Public Sub RefreshData()
        _RefreshGridviewAsync()
        _RefreshStatuses()
        _threadPool.StartAll()
    End Sub

    ''' <summary>
    ''' Rebinds the whole control to the given contract. Every field is overwritten or cleared, so
    ''' nothing from the previously shown contract survives.
    ''' </summary>
    Public Sub SetValues(ByVal contract As ServiceContract)
        _contract = contract

        ' Column 1 of each status grid is shown only when the contract has children.
        gvInc.Columns(1).Visible = contract.HasChildren
        gvSub.Columns(1).Visible = contract.HasChildren
        gvOBDAVIO.Columns(1).Visible = contract.HasChildren
        gvDPQ.Columns(1).Visible = contract.HasChildren
        gvHired.Columns(1).Visible = contract.HasChildren
        gvNotHired.Columns(1).Visible = contract.HasChildren
        gvTxfr.Columns(1).Visible = contract.HasChildren

        ' An id of 0 marks an unsaved contract, and an id of -1 marks the default contract. Any
        ' other id is treated as an ordinary saved contract.
        Dim isAdd = _contract.id = 0
        Dim isDefault = _contract.id = -1
        chkIncludePSP.Enabled = Not isDefault
        chkUseDPQ.Enabled = Not isDefault
        chkUseCBC.Enabled = Not isDefault
        txtApprovalEmail.Enabled = Not isDefault
        ' Contract id and name columns appear only for the default contract.
        colContractId.Visible = isDefault
        colContractName.Visible = isDefault

        ' The whole control is disabled for an unsaved contract, since there is no id to query
        ' applications by yet.
        Me.Enabled = Not isAdd

        If isAdd Then
            txtAppUrl.Text = "-- not yet generated --"
        ElseIf isDefault Then
            txtAppUrl.Text = "-- N/A --"
        Else
            Dim settings = CompanySettings.LoadCached()
            ' The base URL is joined without adding a separator, so it must already end with one.
            ' If it ends in a slash and the id is 42, the text ends with
            ' "StartApplication.aspx?clientId=42".
            txtAppUrl.Text = settings.DriverPortalBaseUrl & "StartApplication.aspx?clientId=" & _contract.id
        End If


        chkIncludePSP.Checked = contract.AppIncludePSP
        txtApprovalEmail.Text = contract.ApplicationSubmissionEmail
        chkUseDPQ.Checked = contract.UsesDPQ
        chkUseCBC.Checked = contract.UsesCBC
        chkOnboardingLink.Checked = contract.OnboardingLinkEnabled
        txtOnboardingLink.Text = contract.OnboardingLink

        ' Statuses are refreshed before the text is set so that "OBDAVIO Processing" can match a
        ' list item. If that changes the selection, ddlStatus_SelectedIndexChanged queues a grid
        ' refresh and starts the pool.
        _RefreshStatuses()
        ddlStatus.Text = "OBDAVIO Processing"

        'Hiring info tab
        txtCarrierSpecificRequirements.Text = ""
        ' These fields are cleared first so that a contract with no app-data row shows blanks.
        txtApplicationCompanyName.Text = ""
        txtApplicationCompanyAddress.Text = ""
        txtApplicationCompanyCity.Text = ""
        ddlApplicationCompanyState.Text = ""
        txtApplicationCompanyZip.Text = ""
        imgLogo.Image = Nothing

        Dim command As New SqlCommand()
        ' The cached logo and the picture are both reset before the query, so a failed load leaves
        ' no stale image.
        _logo = Nothing
        imgLogo.Image = Nothing

        Try
            ' Disposing the connection at End Using closes it even if the reader is left open by
            ' an exception.
            Using sqlConnection As New SqlConnection(Database.ConnectionString)
                command.Connection = sqlConnection
                sqlConnection.Open()

                Dim sql_getConsolidatedInfo As String = "SELECT * FROM ServiceContractDriverAppData WHERE ServiceContractID=@ServiceContractID"

                ' The contract id is sent as BigInt. Ids 0 and -1 are queried like any other id.
                command.Parameters.Add(New SqlParameter("@ServiceContractID", System.Data.SqlDbType.BigInt)).Value = _contract.id

                command.CommandText = sql_getConsolidatedInfo
                Dim reader As SqlDataReader = command.ExecuteReader()
                ' Only the first returned row is used, and any further rows are ignored.
                If reader.Read() Then
                    ' Requirements are guarded because a DBNull cannot be assigned to Text. The
                    ' columns below use Convert.ToString, which turns DBNull into an empty string.
                    If Not (reader("ClientAppRequirements") Is DBNull.Value) Then
                        txtCarrierSpecificRequirements.Text = reader("ClientAppRequirements")
                    End If
                    txtApplicationCompanyName.Text = Convert.ToString(reader("ApplicationName"))
                    txtApplicationCompanyAddress.Text = Convert.ToString(reader("ApplicationAddress"))
                    txtApplicationCompanyCity.Text = Convert.ToString(reader("ApplicationCity"))
                    ddlApplicationCompanyState.Text = Convert.ToString(reader("ApplicationState"))
                    txtApplicationCompanyZip.Text = Convert.ToString(reader("ApplicationZip"))
                    ' The raw column value goes to _LoadImage only when it is not null. Otherwise
                    ' the picture stays empty from the reset above.
                    If Not (reader("ClientLogo") Is DBNull.Value) Then
                        _logo = _LoadImage(reader("ClientLogo"))
                        imgLogo.Image = _logo
                    Else
                        'Nothing to do
                    End If
                Else
                    'Nothing to do
                End If
                reader.Close()
            End Using
        Catch ex As Exception
            ' Any failure, including a missing column, is shown with the full exception text. The
            ' fields keep whatever had been filled before the error.
            MessageBox.Show(ex.ToString)
        Finally

        End Try
    End Sub

#End Region

#Region "UpdatePerPerm, Visible, Resized"

    ''' <summary>
    ''' Detaches all eight double-click handlers, then reattaches them only if either permission
    ''' holds. A revoked permission therefore removes the handlers, and a granted one never adds a
    ''' second copy.
    ''' </summary>
    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        RemoveHandler gvApps.CellDoubleClick, _gvApp_CellDoubleClick
        RemoveHandler gvInc.CellDoubleClick, _gvInc_CellDoubleClick
        RemoveHandler gvSub.CellDoubleClick, _gvSub_CellDoubleClick
        RemoveHandler gvOBDAVIO.CellDoubleClick, _gvOBDAVIO_CellDoubleClick
        RemoveHandler gvDPQ.CellDoubleClick, _gvDPQ_CellDoubleClick
        RemoveHandler gvHired.CellDoubleClick, _gvHired_CellDoubleClick
        RemoveHandler gvNotHired.CellDoubleClick, _gvNotHired_CellDoubleClick
        RemoveHandler gvTxfr.CellDoubleClick, _gvTxfr_CellDoubleClick
        ' Or does not short-circuit, so permFunc is always called for both permission names.
        If permFunc("Web Application View") Or permFunc("Web Application Edit") Then
            btnEdit.HasPermission = True
            AddHandler gvApps.CellDoubleClick, _gvApp_CellDoubleClick
            AddHandler gvInc.CellDoubleClick, _gvInc_CellDoubleClick
            AddHandler gvSub.CellDoubleClick, _gvSub_CellDoubleClick
            AddHandler gvOBDAVIO.CellDoubleClick, _gvOBDAVIO_CellDoubleClick
            AddHandler gvDPQ.CellDoubleClick, _gvDPQ_CellDoubleClick
            AddHandler gvHired.CellDoubleClick, _gvHired_CellDoubleClick
            AddHandler gvNotHired.CellDoubleClick, _gvNotHired_CellDoubleClick
            AddHandler gvTxfr.CellDoubleClick, _gvTxfr_CellDoubleClick
        Else
            ' Without either permission, btnEdit is flagged as lacking permission and the grids
            ' ignore double-clicks.
            btnEdit.HasPermission = False
        End If
    End Sub

    ''' <summary>
    ''' One flag per grid. Me_VisibleChanged resizes a flagged grid once and then clears its flag,
    ''' so a resize costs nothing more until the flag is set again.
    ''' </summary>
    Private _gvApps_NeedsResized As Boolean = False
    Private _gvInc_NeedsResized As Boolean = False
    Private _gvSub_NeedsResized As Boolean = False
    Private _gvOBDAVIO_NeedsResized As Boolean = False
    Private _gvDPQ_NeedsResized As Boolean = False
    Private _gvHired_NeedsResized As Boolean = False
    Private _gvNotHired_NeedsResized As Boolean = False
    Private _gvTxfr_NeedsResized As Boolean = False
    ''' <summary>
    ''' VisibleChanged fires on both show and hide, so pending resizes run on whichever transition
    ''' comes first.
    ''' </summary>
    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If _gvApps_NeedsResized = True Then
            gvApps.AutoResizeCells(True)
            _gvApps_NeedsResized = False
        End If
        If _gvInc_NeedsResized = True Then
            gvInc.AutoResizeCells(True)
            _gvInc_NeedsResized = False
        End If
        If _gvSub_NeedsResized = True Then
            gvSub.AutoResizeCells(True)
            _gvSub_NeedsResized = False
        End If
        If _gvOBDAVIO_NeedsResized = True Then
            gvOBDAVIO.AutoResizeCells(True)
            _gvOBDAVIO_NeedsResized = False
        End If
        If _gvDPQ_NeedsResized = True Then
            gvDPQ.AutoResizeCells(True)
            _gvDPQ_NeedsResized = False
        End If
        If _gvHired_NeedsResized = True Then
            gvHired.AutoResizeCells(True)
            _gvHired_NeedsResized = False
        End If
        If _gvNotHired_NeedsResized = True Then
            gvNotHired.AutoResizeCells(True)
            _gvNotHired_NeedsResized = False
        End If
        If _gvTxfr_NeedsResized = True Then
            gvTxfr.AutoResizeCells(True)
            _gvTxfr_NeedsResized = False
        End If
    End Sub

#End Region

#Region "File Transfer"


    ''' <summary>
    ''' This opens the application editor for the row of the first selected cell, whatever the edit
    ''' option says. If no cell is selected, SelectedCells(0) throws, and the error is reported
    ''' through HandleException.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            Dim row = gvApps.SelectedCells(0).OwningRow
            ' The cell value is converted implicitly, so an empty or non-numeric id throws into
            ' the Catch.
            Dim appId As Integer = row.Cells("colId").Value
            ' The callback is set before the editor is shown so that the editor can use it after a
            ' change. It only enqueues grid loads, which run at the next StartAll, and reloads the
            ' drivers and client-contacts tabs of the OBDAVIO form.
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            My.Forms.WebAppEntry.LoadById(appId)
            My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the status re-queues all eight loads with the new status text and starts the pool
    ''' at once.
    ''' </summary>
    Private Sub ddlStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlStatus.SelectedIndexChanged
        Try
            _RefreshGridviewAsync()
            _threadPool.StartAll()
        Catch ex As Exception
            Me.HandleException("Error reloading applications.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handles the main applications grid, and its column names carry no suffix.
    ''' </summary>
    Private Sub gvApp_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Header clicks report a row index of -1 and are ignored. The row is taken from the
        ' selection, not from e.RowIndex.
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvApps.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId").Value
            ' A null driver id fails this conversion and is reported by the Catch.
            Dim driverId As Long = row.Cells("DriverID").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            ' The driver editor opens only when a driver exists and the driver option is chosen;
            ' otherwise the application editor opens when the app id is positive and that option
            ' is chosen. For example, with colId 15, DriverID 0 and optEditDriver checked, neither
            ' editor opens; with optEditApp checked, LoadById(15) runs.
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                ' The driver editor is owned by this control's parent form, whereas the
                ' application editor is owned by the OBDAVIO form.
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 1 from
    ''' gvInc.
    ''' </summary>
    Private Sub gvInc_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvInc.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId1").Value
            Dim driverId As Long = row.Cells("DriverID1").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 2 from
    ''' gvSub.
    ''' </summary>
    Private Sub gvSub_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvSub.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId2").Value
            Dim driverId As Long = row.Cells("DriverID2").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 3 from
    ''' gvOBDAVIO.
    ''' </summary>
    Private Sub gvOBDAVIO_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvOBDAVIO.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId3").Value
            Dim driverId As Long = row.Cells("DriverID3").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 4 from
    ''' gvDPQ.
    ''' </summary>
    Private Sub gvDPQ_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvDPQ.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId4").Value
            Dim driverId As Long = row.Cells("DriverID4").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 5 from
    ''' gvHired.
    ''' </summary>
    Private Sub gvHired_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvHired.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId5").Value
            Dim driverId As Long = row.Cells("DriverID5").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 6 from
    ''' gvNotHired.
    ''' </summary>
    Private Sub gvNotHired_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvNotHired.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId6").Value
            Dim driverId As Long = row.Cells("DriverID6").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as gvApp_CellDoubleClick but reads the columns with suffix 7 from
    ''' gvTxfr.
    ''' </summary>
    Private Sub gvTxfr_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim row = gvTxfr.SelectedCells(0).OwningRow
            Dim appId As Integer = row.Cells("colId7").Value
            Dim driverId As Long = row.Cells("DriverID7").Value
            My.Forms.WebAppEntry.onChange = Sub()
                                       _RefreshGridviewAsync()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData()
                                       My.Forms.ServiceContractEntry_OBDAVIO.tabClientContacts_Contents.RefreshData(True)
                                   End Sub
            If driverId > 0 And optEditDriver.Checked = True Then
                My.Forms.DriverEntry.LoadById(CInt(driverId))
                My.Forms.DriverEntry.ShowModal(Me.ParentForm)
            ElseIf appId > 0 And optEditApp.Checked = True Then
                My.Forms.WebAppEntry.LoadById(appId)
                My.Forms.WebAppEntry.ShowModal(My.Forms.ServiceContractEntry_OBDAVIO)
            End If
        Catch ex As Exception
            Me.HandleException("Error opening application.", ex)
        End Try
    End Sub

#End Region

#Region "Refreshing"

    ''' <summary>
    ''' Queues one load per status grid plus the main grid, eight jobs in all, and does not start
    ''' them. Callers must follow this with StartAll.
    ''' </summary>
    Private Sub _RefreshGridviewAsync()
        ' The id and status are read on the UI thread and captured as locals. The queued lambdas
        ' therefore do not read _contract or ddlStatus when they run later.
        Dim contractId = _contract.id
        Dim displayStatus = ddlStatus.Text

        _threadPool.Enqueue(Sub(state) _RefreshInbox(contractId))
        _threadPool.Enqueue(Sub(state) _RefreshSubmittedFiles(contractId))
        _threadPool.Enqueue(Sub(state) _RefreshOBDAVIOProcessingFiles(contractId))
        _threadPool.Enqueue(Sub(state) _RefreshDPQProcessingFiles(contractId))
        _threadPool.Enqueue(Sub(state) _RefreshHiringProcessFiles(contractId))
        _threadPool.Enqueue(Sub(state) _RefreshNotHiredFiles(contractId))
        _threadPool.Enqueue(Sub(state) _RefreshTransferredFiles(contractId))
        ' Only the main grid uses the status captured above. The other seven loads depend on the
        ' contract id alone.
        _threadPool.Enqueue(Sub(state) _RefreshMainGridAppsAsync(contractId, displayStatus))
    End Sub

#End Region

End Class
