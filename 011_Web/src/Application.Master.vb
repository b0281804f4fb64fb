' Wraps each step page of a driver's application form, loading the application named by the appId
' query value and refusing it unless it belongs to the signed-in driver. On the first load it
' builds the side navigation from a fixed step list and turns away requests for steps not yet
' reached. Back, Next and navigation links redirect with appId appended, so the next page reloads
' the same application.
Imports System.ComponentModel
Imports Logic

Public Class Application
	Inherits System.Web.UI.MasterPage

	''' <summary>
	''' Set in Page_Init; every handler and public method reads its id, so none of them works before
	''' Init has run.
	''' </summary>
	Public Property app As DriverApplicationSummary
    Public Property CurrentDriver As DriverAccount
    Public Property CurrentPage As String

    Public ReadOnly Property CurrentTitle As String
        Get
            Return Me.nav.GetCurrentTitle
        End Get
    End Property

    ''' <summary>
    ''' Saves the next step as the current file only while it is still Disabled, so finishing an
    ''' earlier step again never moves the saved position backwards; nav items built in this request
    ''' are left unchanged.
    ''' </summary>
    Public Sub EnableNextPage()
		Dim nextPage As SideNav.MenuItem = nav.GetNext

        If nextPage.status = SideNavItem.ItemStatus.Disabled Then
            app.currentFile = nextPage.target
			app.Update("[Driver]", False)
		End If
	End Sub

	Public Function GetFirstPage() As SideNav.MenuItem
		Return nav.GetFirst()
	End Function

	Public Sub GotoNextPage()
		Response.Redirect(nav.GetNext.target & "?appId=" & app.id)
	End Sub
    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
		Try
			'-------------------------------------------------
			' Verify the parameters and session are valid
			'-------------------------------------------------
			Me.CurrentDriver = Me.Master.CurrentDriver
			Me.CurrentPage = Me.Master.CurrentPage

			'-------------------------------------------------
			' Verify this an application on the logged
			' in driver and can edit.
			'-------------------------------------------------
			Dim id As Integer = Logic.Conversion.ToInteger(Request.Params("appId"))
			' A zero id sends the user back up one level before any application is loaded.
			If (id = 0) Then
				Response.Redirect("../")
			End If

			app = New DriverApplicationSummary(id)
			analytics.LoadByAppId(id)

			' An application owned by another driver raises an error that the catch below logs and
			' turns into an error page redirect.
			If Not (app.driverAccountId = SessionVars.DriverId(Session)) Then
				Throw New ArgumentOutOfRangeException("appId", "Cannot find application.")
			ElseIf (Not app.canDriverEdit) Then
				Response.Redirect("../")
			ElseIf (app.transferId > 0) Then
				Response.Redirect("../transfer/TransferApplication.aspx?xferId=" & app.transferId)
			End If

            '-------------------------------------------------
			' If first load, figure out which menu items
			' are complete
			'-------------------------------------------------
			If Not Page.IsPostBack Then
				' Each row holds the step title, its page file and whether it is shown; the three
				' consent and disclosure rows depend on options stored on the application.
				Dim menuItems(,) As Object = {
                {"General Questions", "GeneralQuestions.aspx", True },
                {"Driving Experience", "DrivingExperience.aspx", True },
                {"Employment History", "EmploymentHistory.aspx", True },
                {"Notification of Rights Regarding Safety Performance History Investigations", "NotificationRights.aspx", True },
                {"Safety Performance History Investigation", "SafetyHistory.aspx", True },
                {"Certificate of Violations", "ViolationsCertificate.aspx", True },
                {"Request for Check of Driving Record", "CheckDrivingRecord.aspx", True },
                {"Certificate of Compliance with Driver License Requirements", "ComplianceCertificate.aspx", True },
                {"Driver Statement of On-Duty Hours", "OnDutyHours.aspx", True },
                {"Previous Pre-Employment Controlled Substances or Alcohol Test Disclosure", "ControlledSubstances.aspx", True },
                {"Controlled Substances & Alcohol Testing Consent Form and Application Certification", "ControlledSubstancesTestConsent.aspx", True },
                {"Drug & Alcohol Clearinghouse Request Consent", "DACHConsent.aspx", app.includeDach},
                {"Important Disclosure Regarding Background Reports from the PSP Online Service", "Disclosure.aspx", app.includePSP },
                {"Criminal Background Check Release", "CBCRelease.aspx", app.includeCBC},
                {"Current Driver's License", "CurrentLicense.aspx", True },
                {"Current Medical Certificate", "MedicalRegistry.aspx", True },
                {"Application Certification", "ApplicationCertification.aspx", True }}

				' With no saved step, the first row becomes Current in this request.
				If (String.IsNullOrEmpty(app.currentFile)) Then
					app.currentFile = menuItems(0, 1)
				End If

				'-------------------------------------------------
				' If already complete, set that status
				'-------------------------------------------------
				Dim status As SideNavItem.ItemStatus = SideNavItem.ItemStatus.Complete
				' Status carries across iterations: rows before the saved step stay Complete, the
				' matching row becomes Current and every later shown row becomes Disabled. With
				' EmploymentHistory.aspx saved, the first two rows are Complete, the third Current
				' and the rest Disabled; if no shown row matches, all stay Complete.
				For i As Integer = 0 To UBound(menuItems)
					Dim text As String = menuItems(i, 0)
					Dim target As String = menuItems(i, 1)
					Dim visible As Boolean = menuItems(i, 2)
					If (visible) Then
						If target = app.currentFile Then
							status = SideNavItem.ItemStatus.Current
						ElseIf status = SideNavItem.ItemStatus.Current Then
							' When the current status is no longer the current item, anything else is disabled.
							status = SideNavItem.ItemStatus.Disabled
						End If

						nav.Add(text, target, status, False)

						' The lower-cased target only matches when CurrentPage is itself lower
						' case.
						If target.ToLower = Me.CurrentPage And status = SideNavItem.ItemStatus.Disabled Then
							'Redirect to Overview if attempt to access disabled sub-page	
							Response.Redirect("Default.aspx")
						End If
					End If
				Next

                'options for the form buttons
                If CurrentPage = menuItems(0, 1).ToLower Then
                    btnBack.Visible = False
                ElseIf CurrentPage = menuItems(UBound(menuItems), 1).ToLower Then
                    ' On the last step the button reads Submit while the application is incomplete
                    ' and Save afterwards.
                    btnNext.Text = If(app.status = "incomplete", "Submit", "Save")
                    btnNext2.Text = If(app.status = "incomplete", "Submit", "Save")
                ElseIf CurrentPage = "submit.aspx" Then
                    btnBack.Visible = False
                    btnNext.Visible = False
                End If
			End If
		Catch ex As Threading.ThreadAbortException
		Catch ex As Exception
			' Redirects raise ThreadAbortException, which the empty catch above lets pass
			' unlogged; only other failures reach here.
			Dim id As Integer = Logic.Error.Log(ex)
			Response.Redirect("/Error.aspx?id=" & id)
		End Try
	End Sub

	Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
		Response.Redirect(nav.GetPrevious.target & "?appId=" & app.id)
	End Sub

	Private Sub btnNext_Click(ByVal sender As Object, e As EventArgs) Handles btnNext.Click, btnNext2.Click
		If Not Page.IsValid Then Exit Sub
		GotoNextPage()
	End Sub

	Private Sub nav_LinkClicked(item As SideNav.MenuItem) Handles nav.LinkClicked
		Response.Redirect(item.target & "?appId=" & app.id)
	End Sub
   
End Class
