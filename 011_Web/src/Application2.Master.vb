' Runs a multi-step driver application form. On init it loads the application named by the appId
' query value, checks that it belongs to the signed-in driver and can still be edited, and builds
' the side navigation from a fixed step table. Each step's status comes from the application's
' saved current step. Back, Next and side-nav clicks all redirect to a step page and carry appId
' along. EnableNextPage saves the next step as current when it is still Disabled; on the next
' page's init, a Disabled step that is the requested page redirects away, so a move forward needs
' that call first.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Logic
Imports i3
Imports i3.Web

Public Class Application2
    Inherits System.Web.UI.MasterPage

    Protected WithEvents analytics As Global.Web.GoogleAnalytics
    Protected WithEvents nav As Global.Web.SideNav
    Protected WithEvents btnBack As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnNext As Global.System.Web.UI.WebControls.Button
    Protected WithEvents phContent As Global.System.Web.UI.WebControls.ContentPlaceHolder
    Protected WithEvents btnNext2 As Global.System.Web.UI.WebControls.Button

    Public Shadows ReadOnly Property Master() As DriverMaster2
        Get
            Return CType(MyBase.Master, DriverMaster2)
        End Get
    End Property

#Region "Properties"
    Public ReadOnly Property CurrentTitle() As String
        Get
            Return nav.GetCurrentTitle()
        End Get
    End Property
    Public Property PercentComplete As String = "0% Complete"
    Public Property app As DriverApplicationSummary
    Public Property CurrentDriver As DriverAccount
    Public Property CurrentPage As String
#End Region
#Region "Methods"
    ''' <summary>
    ''' Saves progress only when the next step is Disabled, so going back to an earlier step never
    ''' moves the saved position backwards.
    ''' </summary>
    Public Sub EnableNextPage()
        Dim nextItem As SideNav.MenuItem = nav.GetNext()
        If nextItem.status = SideNavItem.ItemStatus.Disabled Then
            app.currentFile = nextItem.target
            app.Update("[Driver]", False)
        End If
    End Sub
    Public Function GetFirstPage() As SideNav.MenuItem
        Return nav.GetFirst
    End Function
    Public Sub GotoNextPage()
        Response.Redirect($"{nav.GetNext.target}?appId={app.id}")
    End Sub
#End Region
#Region "Page Events"
    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Response.Redirect ends the request by raising ThreadAbortException. The first Catch
        ' swallows it so redirects are not logged, while any other exception is logged and sent to
        ' the error page.
        Try
            CurrentDriver = Master.CurrentDriver
            CurrentPage = Master.CurrentPage
            Dim id As Integer = Logic.Conversion.ToInteger(Request.Params("appId"))
            ' An id of 0 means there is no application to show, so the user goes to the dashboard.
            If id = 0 Then
                Response.Redirect($"../Dashboard2.aspx")
            End If
            app = New DriverApplicationSummary(id)
            analytics.LoadByAppId(CStr(id))
            ' An application owned by a different driver than the session's goes to login.
            If app.driverAccountId <> SessionVars.DriverId(Session) Then
                Response.Redirect("../Login2.aspx")
                Throw New ArgumentOutOfRangeException("appId", "Cannot find application.")
            End If
            If Not app.canDriverEdit Then
                Response.Redirect("../")
            End If
            If app.transferId > 0 Then Response.Redirect($"../transfer/TransferApplication.aspx?xferId={app.transferId}")
            If Not Page.IsPostBack Then '--first time we've loaded the app
                ' Each row holds the title, the page and a visibility flag. Row order is step
                ' order, and only the clearinghouse, PSP and background-check agreements depend on
                ' flags from the application.
                Dim menuItems As Object(,) = New Object(,) _
                    {{"Instructions", "Instructions.aspx", True},
                    {"Personal Information", "PersonalInformation.aspx", True},
                    {"Address Info", "AddressInfo.aspx", True},
                    {"Education Info", "EducationInfo.aspx", True},
                    {"General Questions", "GeneralQuestions.aspx", True},
                    {"Licenses", "Licenses.aspx", True},
                    {"Driving Experience", "DrivingExperience.aspx", True},
                    {"Driver Training", "DriverTraining.aspx", True},
                    {"Unemployment", "Unemployment.aspx", True},
                    {"Employment History", "EmploymentHistory.aspx", True},
                    {"FMCSR", "FMCSR.aspx", True},
                    {"Traffic Violations", "TrafficViolations.aspx", True},
                    {"Accidents", "Accidents.aspx", True},
                    {"Conviction Record", "ConvictionRecord.aspx", True},
                    {"Request for Check of Driving Record", "AgreementDrivingRecord.aspx", True},
                    {"Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure", "AgreementControlledSubstance.aspx", True},
                    {"Controlled Substances & Alcohol Testing Consent Form and Application Certification", "AgreementControlledSubstanceTest.aspx", True},
                    {"Drug & Alcohol Clearinghouse Request Consent", "AgreementDACH.aspx", app.includeDach},
                    {"Important Disclosure Regarding Background Reports from the PSP Online Service", "AgreementPSP.aspx", app.includePSP},
                    {"Criminal Background Check Release", "AgreementCBC.aspx", app.includeCBC},
                    {"Application Certification", "ApplicationCertification.aspx", True}}
                If String.IsNullOrEmpty(app.currentFile) Then app.currentFile = CStr(menuItems(0, 1))
                ' Status starts at Complete and switches once. Example: if currentFile is
                ' "Licenses.aspx", the five steps before it are Complete, Licenses is Current, and
                ' Driving Experience onward are Disabled. If currentFile matches no visible step,
                ' every step stays Complete.
                Dim status As SideNavItem.ItemStatus = SideNavItem.ItemStatus.Complete
                For x As Integer = 0 To UBound(menuItems, 1)
                    Dim text As String = CStr(menuItems(x, 0))
                    Dim url As String = CStr(menuItems(x, 1))
                    Dim visible As Boolean = CBool(menuItems(x, 2))
                    ' Hidden rows are skipped before the status check, so they never become
                    ' Current or affect the sequence.
                    If Not visible Then
                        Continue For
                    End If
                    If url = app.currentFile Then
                        status = SideNavItem.ItemStatus.Current
                    Else
                        If status = SideNavItem.ItemStatus.Current Then status = SideNavItem.ItemStatus.Disabled
                    End If
                    nav.Add(text, url, status, False)
                    ' Stops direct URL access to a step that is not yet unlocked. The page name is
                    ' lowercased here, so CurrentPage is compared in lowercase.
                    If url.ToLower = CurrentPage And status = SideNavItem.ItemStatus.Disabled Then
                        Response.Redirect("Default.aspx")
                    End If
                Next
                ' The first step has no Back button. On the last row, which is always visible,
                ' both Next buttons read Submit while the status is "incomplete" and Save
                ' afterwards. The submit page hides navigation.
                If CurrentPage = menuItems(0, 1).ToLower Then
                    btnBack.Visible = False
                ElseIf CurrentPage = menuItems(UBound(menuItems, 1), 1).ToLower Then
                    btnNext.Text = If(app.status = "incomplete", "Submit", "Save")
                    btnNext2.Text = If(app.status = "incomplete", "Submit", "Save")
                ElseIf CurrentPage = "submit.aspx" Then
                    btnBack.Visible = False
                    btnNext.Visible = False
                End If
            End If
            ' Runs on every request, postbacks included, not only when the menu is built.
            PercentComplete = nav.GetPercent()
        Catch exp As Threading.ThreadAbortException
        Catch ex As Exception
            Dim id As Integer = Logic.Error.Log(ex)
            Response.Redirect($"/Error.aspx?id={id}")
        End Try
    End Sub
    ''' <summary>
    ''' Back goes to the side nav's previous item, keeping the same appId.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Response.Redirect($"{nav.GetPrevious.target}?appId={app.id}")
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click, btnNext2.Click
        ' Failed validation leaves the user on the current page.
        If Not Page.IsValid Then Return
        GotoNextPage()
    End Sub
    ''' <summary>
    ''' A side-nav click goes straight to the chosen step. Locked targets are caught by the Disabled
    ''' check on that page's init.
    ''' </summary>
    Private Sub nav_LinkClicked(item As SideNav.MenuItem) Handles nav.LinkClicked
        Response.Redirect($"{item.target}?appId={app.id}")
    End Sub
#End Region

End Class
