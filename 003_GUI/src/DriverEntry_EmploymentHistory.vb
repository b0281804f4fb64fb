''' <summary>
''' Shows one driver's employment history in a grid, read from the DriverEmploymentHistory table,
''' with the employer's legal name when one is linked. SetValues must be called first because every
''' query and window call uses the stored driver's id; a driver with id 0 gets an empty, disabled
''' control. UpdatePerPermissions sets the edit flag that turns on the New button and row
''' double-click, and both open the shared DriverEmploymentHistory window from FormRegistry. The
''' grid is reloaded by SetValues, RefreshGrid and GotFocus. Cell resizing is put off while the grid
''' is hidden and done when the control becomes visible.
''' </summary>
Public Class DriverEntry_EmploymentHistory

    Private _driver As Logic.Driver
    Private _gvEmploymentHistory_CurrentCell_old As DataGridViewCell
    Private _gvEmploymentHistory_NeedsResized As Boolean = False
    Private _CanEdit As Boolean = False

    'The window's default instance, the program's My.Forms (GUI.Controls has none).
    Private Shared ReadOnly Property DriverEmploymentHistory As Global.GUI.DriverEmploymentHistory
        Get
            Return FormRegistry.Get("DriverEmploymentHistory")
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub SetValues(driver As Logic.Driver)
        _driver = driver

        ' An id of 0 is treated as a driver not yet saved, so there is nothing to load and nothing
        ' to attach history to.
        Dim _new As Boolean = _driver.id = 0
        If _new Then
            Me.Enabled = False
            gvEmploymentHistory.Rows.Clear()
        Else
            Me.Enabled = True
            _RefreshGridview()
        End If
    End Sub

    Public Sub UpdatePerPermissions(permFunc As Func(Of String, Boolean))
        ' The result is kept as well as applied to the button, because double-click editing checks
        ' it later.
        _CanEdit = permFunc.Invoke("Driver Employment History Add/Edit")
        btnNew.Enabled = _CanEdit
    End Sub

    Private Sub Me_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

        ' The flag is only set by _RefreshGridview when it loaded rows while the grid was hidden.
        If Not _gvEmploymentHistory_NeedsResized Then Exit Sub

        gvEmploymentHistory.AutoResizeCells(True)
        _gvEmploymentHistory_NeedsResized = False

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        DriverEmploymentHistory.ShowModal(Me.ParentForm)
        DriverEmploymentHistory.SetDriverID(_driver.id)
    End Sub

    Public Sub RefreshGrid()
        _RefreshGridview()
    End Sub

    Private Sub _RefreshGridview()

        ' Each attempt or result column becomes "method - MM/dd/yyyy" only when its flag is 1,
        ' with the current date standing in for a missing date; otherwise it is empty. The newest
        ' EmployedTo comes first, and ties go by ID. LegalName is blank when no employer matches.
        Dim sql As String = "SELECT 
            DriverEmploymentHistory.ID,DriverEmploymentHistory.CompanyName,ISNULL(Employer.LegalName,'') AS LegalName,EmployedFrom,DriverEmploymentHistory.EmployedTo,DriverEmploymentHistory.TotalMonths,
            ISNULL(DriverEmploymentHistory.FirstAttemptMade,0) AS FirstAttemptMade,CASE WHEN ISNULL(DriverEmploymentHistory.FirstAttemptMade,0) = 1 THEN ISNULL(DriverEmploymentHistory.FirstAttemptMethod,'') + ' - ' + CAST(FORMAT(ISNULL(DriverEmploymentHistory.FirstAttemptDate,GETDATE()),'MM/dd/yyyy') AS VARCHAR) ELSE '' END AS FirstAttemptMethod,
            ISNULL(DriverEmploymentHistory.FinalAttemptMade,0) AS FinalAttemptMade,CASE WHEN ISNULL(DriverEmploymentHistory.FinalAttemptMade,0) = 1 THEN ISNULL(DriverEmploymentHistory.FinalAttemptMethod,'') + ' - ' + CAST(FORMAT(ISNULL(DriverEmploymentHistory.FinalAttemptDate,GETDATE()),'MM/dd/yyyy') AS VARCHAR) ELSE '' END AS FinalAttemptMethod,
            ISNULL(DriverEmploymentHistory.ResultReceived,0) AS ResultReceived,CASE WHEN ISNULL(DriverEmploymentHistory.ResultReceived,0) = 1 THEN ISNULL(DriverEmploymentHistory.ResultReceivedMethod,'') + ' - ' + CAST(FORMAT(ISNULL(DriverEmploymentHistory.ResultReceivedDate,GETDATE()),'MM/dd/yyyy') AS VARCHAR) ELSE '' END AS ResultReceivedMethod
            FROM DriverEmploymentHistory LEFT JOIN Employer ON DriverEmploymentHistory.EmployerID=Employer.ID
            WHERE DriverEmploymentHistory.DriverID=@driverId
            ORDER BY DriverEmploymentHistory.EmployedTo DESC, DriverEmploymentHistory.ID"

        ' Clearing first keeps repeated refreshes from stacking duplicate rows.
        gvEmploymentHistory.Rows.Clear()

        If _driver.id <> 0 Then
            ' Get Data

            Using _cn As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
                _cn.Open()
                Dim _cmd As New SqlClient.SqlCommand(sql, _cn)
                _cmd.Parameters.AddWithValue("driverId", _driver.id)
                Dim _reader As SqlClient.SqlDataReader = _cmd.ExecuteReader()
                While _reader.Read
                    ' Values are added by position, so their order must match the grid's column
                    ' order; LegalName comes before CompanyName here.
                    gvEmploymentHistory.Rows.Add(_reader("ID"), _reader("LegalName"), _reader("CompanyName"), _reader("EmployedFrom"), _reader("EmployedTo"), _reader("TotalMonths"), _reader("FirstAttemptMade"), _reader("FirstAttemptMethod"), _reader("FinalAttemptMade"), _reader("FinalAttemptMethod"), _reader("ResultReceived"), _reader("ResultReceivedMethod"))
                End While
            End Using

        End If

        ' Resizing a hidden grid is put off, and the flag hands that work to Me_VisibleChanged.
        If gvEmploymentHistory.Visible Then
            gvEmploymentHistory.AutoResizeCells(True)
        Else
            _gvEmploymentHistory_NeedsResized = True
        End If
    End Sub

    Private Sub gvEmploymentHistory_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvEmploymentHistory.CellDoubleClick
        If Not _CanEdit Then Exit Sub
        ' A double-click on the column header gives RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub

        Try
            Dim _row As DataGridViewRow = gvEmploymentHistory.Rows(e.RowIndex)
            ' colID holds the ID column from the query, which is the key passed to
            ' LoadEmploymentHistory.
            Dim _id As Integer = _row.Cells("colID").Value

            DriverEmploymentHistory.ShowModal(Me.ParentForm)
            DriverEmploymentHistory.LoadEmploymentHistory(_id)

        Catch ex As Exception
            Me.HandleException("Error opening driver employment history.", ex)
        End Try
    End Sub

    Private Sub DriverEntry_EmploymentHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DriverEntry_EmploymentHistory_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' Reloading on each focus gain shows changes made in the history window once focus returns
        ' here.
        _RefreshGridview()
    End Sub

End Class
