''' <summary>
''' Hosts the steps of a driver's transfer application inside DriverMaster. Init loads the transfer
''' named by the xferId query value and its linked application, sends the driver away when either is
''' missing, complete or owned by someone else, and on first load builds the side navigation whose
''' statuses decide which step may be viewed. Content pages read transfer, app and CurrentDriver,
''' call EnableNextPage to unlock the next step, and every move between pages passes xferId so the
''' next request reloads the same transfer.
''' </summary>
Public Class Transfer
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' CType throws InvalidCastException when the parent master is not a DriverMaster; Page_Init
    ''' reads it inside its Try, so that failure is logged.
    ''' </summary>
    Public Shadows ReadOnly Property Master As DriverMaster
        Get
            Return CType(MyBase.Master, DriverMaster)
        End Get
    End Property

    Public Property transfer As Logic.DriverMoveApplicationSummary

    Public Property app As Logic.DriverApplicationSummary

    Public Property CurrentDriver As Logic.DriverAccount

    Public Property CurrentPage As String

    Public ReadOnly Property CurrentTitle As String
        Get
            Return nav.GetCurrentTitle()
        End Get
    End Property

    ''' <summary>
    ''' Only a step that is still Disabled is unlocked and saved as the transfer's currentPage, so
    ''' revisiting an earlier step never moves stored progress backwards.
    ''' </summary>
    Public Sub EnableNextPage()
        Dim nextItem As SideNav.MenuItem = nav.GetNext()
        If nextItem.status = SideNavItem.ItemStatus.Disabled Then
            transfer.currentPage = nextItem.target
            transfer.Update()
        End If
    End Sub

    Public Function GetFirstPage() As SideNav.MenuItem
        Return nav.GetFirst()
    End Function

    Public Sub GotoNextPage()
        Response.Redirect(nav.GetNext().target & "?xferId=" & transfer.id)
    End Sub

    ''' <summary>
    ''' Response.Redirect ends the request by raising ThreadAbortException, which is rethrown below
    ''' so redirects are not logged; every other failure, including both ownership checks, is logged
    ''' and sent to the error page.
    ''' </summary>
    Private Sub Page_Init() Handles Me.Init
        Try
            CurrentDriver = Master.CurrentDriver
            CurrentPage = Master.CurrentPage

            Dim xferId As Integer = Logic.Conversion.ToInteger(Request.Params("xferId"))
            If xferId = 0 Then Response.Redirect("../")

            transfer = New Logic.DriverMoveApplicationSummary(xferId)
            analytics.LoadByContractId(CStr(transfer.targetId))
            If transfer.isComplete Then Response.Redirect("../")
            ' Raised rather than redirected, so the general catch logs it and shows the error
            ' page.
            If Not (transfer.driverAccountId = SessionVars.DriverId(Session)) Then Throw New ArgumentOutOfRangeException("xferId", "Cannot find transfer application.")

            Dim appId As Integer = Logic.Conversion.ToInteger(transfer.appId)
            If appId = 0 Then Response.Redirect("../")

            app = New Logic.DriverApplicationSummary(appId)
            If Not (app.driverAccountId = SessionVars.DriverId(Session)) Then Throw New ArgumentOutOfRangeException("appId", "Cannot find application.")

            If Not Page.IsPostBack Then
                Dim pages(,) As String = {{"Safety Performance History Investigation", "SafetyHistory.aspx"}, {"Request for Check of Driving Record", "CheckDrivingRecord.aspx"}}

                If String.IsNullOrEmpty(transfer.currentPage) Then transfer.currentPage = pages(0, 1)

                ' Steps before the stored page stay Complete, the stored page becomes Current, and
                ' later ones become Disabled. For example, a stored SafetyHistory.aspx gives
                ' Current then Disabled, while CheckDrivingRecord.aspx gives Complete then
                ' Current.
                Dim status As SideNavItem.ItemStatus = SideNavItem.ItemStatus.Complete
                For i As Integer = 0 To UBound(pages, 1)
                    Dim title As String = pages(i, 0)
                    Dim target As String = pages(i, 1)

                    If target = transfer.currentPage Then
                        status = SideNavItem.ItemStatus.Current
                    ElseIf status = SideNavItem.ItemStatus.Current Then
                        status = SideNavItem.ItemStatus.Disabled
                    End If

                    nav.Add(title, target, status, False)

                    ' Only the target is lowercased, so this matches only a lowercase CurrentPage;
                    ' asking for a locked step bounces to Default.aspx.
                    If target.ToLower() = CurrentPage And status = SideNavItem.ItemStatus.Disabled Then Response.Redirect("Default.aspx")
                Next

                ' The first step hides Back, the last relabels both Next buttons Submit, and
                ' submit.aspx hides both.
                If CurrentPage = pages(0, 1).ToLower() Then
                    btnBack.Visible = False
                ElseIf CurrentPage = pages(UBound(pages, 1), 1).ToLower() Then
                    btnNext.Text = "Submit"
                    btnNext2.Text = "Submit"
                ElseIf CurrentPage = "submit.aspx" Then
                    btnBack.Visible = False
                    btnNext.Visible = False
                End If
            End If
        Catch ex As System.Threading.ThreadAbortException
            Throw
        Catch ex As Exception
            Dim errorId As Integer = Logic.[Error].Log(ex)
            Response.Redirect("/Error.aspx?id=" & errorId)
        End Try
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Response.Redirect(nav.GetPrevious().target & "?xferId=" & transfer.id)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click, btnNext2.Click
        ' Failing validators keep the driver on the page so their messages show.
        If Not Page.IsValid Then Exit Sub
        GotoNextPage()
    End Sub

    Private Sub nav_LinkClicked(ByVal item As SideNav.MenuItem) Handles nav.LinkClicked
        Response.Redirect(item.target & "?xferId=" & transfer.id)
    End Sub

End Class
