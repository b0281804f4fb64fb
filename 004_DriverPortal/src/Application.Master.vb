' Master page for each step of a multi-page driver application. On Init it requires a logged-in
' driver and an appId in the request, loads that application, checks that it belongs to the driver
' and is still editable, and on first load fills the side navigation and the client logo. The nav
' item statuses come from app.currentFile and drive the Back, Next and link redirects. Content
' pages call EnableNextPage to move currentFile forward and GotoNextPage to redirect, and both
' rely on app, CurrentPage and nav being set in Page_Init first.
Imports Logic

Public Class Application
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Loaded in Page_Init from the appId value; every redirect in this class appends its id so the
    ''' next page can reload it.
    ''' </summary>
    Public Property app As DriverApplicationSummary
    Public Property CurrentDriver As DriverAccount
    Public Property CurrentPage As String
    Public Property HasClientLogo As Boolean

    Public ReadOnly Property CurrentTitle As String
        Get
            ' Taken from the nav built in Page_Init.
            Return nav.GetCurrentTitle
        End Get
    End Property

    Public Sub EnableNextPage()
        ' The item after the current one is Disabled only while currentFile has not yet moved past
        ' this page. Only then is progress advanced and saved, so revisiting an earlier page
        ' leaves currentFile unchanged.
        Dim nextPage = nav.GetNext
        If nextPage.status = SideNavItem.ItemStatus.Disabled Then
            app.currentFile = nextPage.target
            app.Update("[Driver]", False)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first page in the flow
    ''' </summary>
    Public Function GetFirstPage() As SideNav.MenuItem
        Return nav.GetFirst
    End Function

    ''' <summary>
    ''' Redirects user to the next page in sequence based on their current page
    ''' </summary>
    Public Sub GotoNextPage()
        ' employmenthistoryadd is not one of the nav targets, so it always returns to the
        ' employment summary instead of following nav order.
        If CurrentPage = "employmenthistoryadd" Then
            Response.Redirect("EmploymentSummary2.aspx?appId=" & app.id)
        Else

            Response.Redirect(nav.GetNext.target & "?appId=" & app.id)
        End If
    End Sub

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try
            'Redirect to default starting page if driver starts in the middle of an application (eg. bookmark or refresh)

            'Get current page & driverId
            Dim pageUri = New Uri(Request.Url.AbsoluteUri)
            ' For example, /x/Licenses.aspx gives "licenses"; later checks append ".aspx" and
            ' compare against lower-cased targets.
            CurrentPage = System.IO.Path.GetFileNameWithoutExtension(pageUri.LocalPath).ToLower
            Dim driverId = SessionVars.DriverId(Session)

            'Load driver info
            If driverId > 0 Then
                CurrentDriver = New DriverAccount(driverId)
            Else

                ' Only the first stored URL is kept, so an earlier post-login target is not
                ' overwritten.
                If String.IsNullOrEmpty(SessionVars.PostLoginUrl(Session)) Then SessionVars.PostLoginUrl(Session) = Request.Url.ToString
                Response.Redirect("/Login2.aspx")
            End If

            'Get & validate appID first
            Dim appId = Conversion.ToInteger(Request.Params("appId"))
            ' A zero appId is treated as missing and sends the driver back to the parent folder.
            If appId = Nothing Then Response.Redirect("../")

            'Init App
            app = New DriverApplicationSummary(appId)
            analytics.LoadByAppId(appId)

            'Validate app permissions & redirect to summary page if needed
            If app.driverAccountId <> SessionVars.DriverId(Session) Then Throw New ArgumentOutOfRangeException("appId", "Cannot find application.")
            ' Applications the driver may no longer edit leave the flow.
            If app.canDriverEdit = False Then Response.Redirect("../")
            ' Transferred applications are handled by the transfer page instead of this flow.
            If app.transferId > 0 Then Response.Redirect("../transfer/TransferApplication.aspx?xferId=" & app.transferId)

            If Not Page.IsPostBack Then
                'Build side navigation
                'First column is the nav label text, second is the page file, third is whether the page is shown
                Dim myNav(,) As Object = {{"Instructions", "Instructions.aspx", True},
                                           {"Personal Information", "PersonalInformation.aspx", True},
                                           {"Address Info", "AddressInfo.aspx", True},
                                           {"General Questions", "GeneralQuestions.aspx", True},
                                           {"Licenses", "Licenses.aspx", True},
                                           {"Certificate of Compliance with Driver License Requirements", "AgreementComplianceCertification.aspx", True},
                                           {"Medical Qualification", "MedicalQualification.aspx", True},
                                           {"Driving Experience", "DrivingExperience.aspx", True},
                                           {"Driver Training", "DriverTraining.aspx", True},
                                           {"Traffic Violations", "TrafficViolations.aspx", True},
                                           {"Accidents", "Accidents.aspx", True},
                                           {"FMCSR", "FMCSR.aspx", True},
                                           {"Request for Check of Driving Record", "AgreementDrivingRecord.aspx", True},
                                           {"Unemployment", "Unemployment.aspx", True},
                                           {"Employment Summary", "EmploymentSummary2.aspx", True},
                                           {"Client Policies", "ClientPolicies.aspx", True},
                                           {"Controlled Substances & Alcohol Testing Consent", "AgreementControlledSubstanceTest.aspx", app.includeControlledSubstance},
                                           {"Important Disclosure Regarding Background Reports from the PSP Online Service", "AgreementPSP.aspx", app.includePSP},
                                           {"Drug & Alcohol Clearinghouse Request Consent", "AgreementDACH.aspx", app.includeDach},
                                           {"Conviction Record", "ConvictionRecord.aspx", app.includeCBC},
                                           {"Criminal Background Check Release", "AgreementCBC.aspx", app.includeCBC},
                                           {"Application Certification", "ApplicationCertification.aspx", True}}

                Dim logo As String = ""
                Using cn = New SqlClient.SqlConnection(Database.ConnectionString)
                    ' FOR XML PATH renders the binary ClientLogo column as base64 text, so the
                    ' scalar can go straight into a data URI.
                    Dim sql = "SELECT b64 FROM ServiceContractDriverAppData CROSS APPLY (SELECT ClientLogo AS '*' FOR XML PATH('')) T (b64) WHERE ServiceContractId = @contractId"
                    Dim cmdLogo = New SqlClient.SqlCommand(sql, cn)
                    cmdLogo.Parameters.AddWithValue("contractId", app.contractId)
                    cn.Open()
                    ' With no matching row or a NULL logo the result is empty, and no logo is
                    ' shown.
                    logo = Conversion.ToString(cmdLogo.ExecuteScalar)
                End Using

                If String.IsNullOrEmpty(logo) Then
                    HasClientLogo = False
                Else
                    HasClientLogo = True
                    Me.ClientLogo.ImageUrl = "data:image/png;base64," & logo
                End If


                'Highlight the current nav & disable any future links
                If String.IsNullOrEmpty(app.currentFile) Then app.currentFile = myNav(0, 1)
                ' Statuses start as Complete until the row matching currentFile, which becomes
                ' Current, and every visible row after it is Disabled. With currentFile
                ' "Licenses.aspx", the first four visible items are Complete, Licenses is Current
                ' and the rest are Disabled. If currentFile matches no visible row, every item
                ' stays Complete.
                Dim itemStatus As SideNavItem.ItemStatus = SideNavItem.ItemStatus.Complete
                For i = 0 To UBound(myNav)
                    Dim title As String = myNav(i, 0)
                    Dim target As String = myNav(i, 1)
                    Dim isVisible As Boolean = myNav(i, 2)

                    ' Hidden rows are skipped entirely, so they never become Current and do not
                    ' appear in the nav.
                    If Not isVisible Then Continue For

                    ' This comparison is case-sensitive against the stored currentFile, unlike the
                    ' CurrentPage check below.
                    If target = app.currentFile Then
                        itemStatus = SideNavItem.ItemStatus.Current
                    ElseIf itemStatus = SideNavItem.ItemStatus.Current Then
                        itemStatus = SideNavItem.ItemStatus.Disabled
                    End If

                    nav.Add(title, target, itemStatus, False)

                    ' Opening a page beyond the driver's progress, for example from a bookmark,
                    ' sends them to Default.aspx.
                    If target.ToLower = CurrentPage & ".aspx" And itemStatus = SideNavItem.ItemStatus.Disabled Then
                        Response.Redirect("Default.aspx")
                    End If
                Next

                'Set proper Back & Next buttons
                If CurrentPage & ".aspx" = myNav(0, 1).ToLower Then
                    btnBack.Visible = False
                    btnBack2.Visible = False
                ElseIf CurrentPage & ".aspx" = myNav(UBound(myNav), 1).ToLower Then
                    ' The last page submits an incomplete application; once submitted, the same
                    ' button only saves.
                    btnNext.Text = If(app.status = "incomplete", "Submit", "Save")
                    btnNext2.Text = If(app.status = "incomplete", "Submit", "Save")
                ElseIf CurrentPage & ".aspx" = "submit.aspx" Then
                    btnBack.Visible = False
                    btnBack2.Visible = False
                    btnNext.Visible = False
                    btnNext2.Visible = False
                End If

            End If

        Catch ex As Threading.ThreadAbortException
            'Ignore we are seeing response.redirect in try-catch
        Catch ex As Exception
            ' The logged error id is passed to the error page so the entry can be found.
            Dim id = Logic.Error.Log(ex)
            Response.Redirect("/Error.aspx?id=" & id)
        End Try
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click, btnBack2.Click
        If CurrentPage = "employmenthistoryadd" Then
            Response.Redirect("EmploymentSummary2.aspx?appId=" & app.id)
        Else
            ' Same exception as GotoNextPage: the add page returns to the summary instead of the
            ' previous nav item.
            Response.Redirect(nav.GetPrevious.target & "?appId=" & app.id)
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click, btnNext2.Click
        ' Failing validators keep the driver on the current page.
        If Not Page.IsValid Then Exit Sub
        GotoNextPage()
    End Sub
    Private Sub nav_LinkClicked(item As SideNav.MenuItem) Handles nav.LinkClicked
        Response.Redirect(item.target & "?appId=" & app.id)
    End Sub

End Class
