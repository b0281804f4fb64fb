' Lets a user view and edit a set of named email templates held on a CompanySettings object:
' sender address, subject, body, HTML flag and, for three templates, a send flag. SetValues fills
' the sender list from the CompanyEmails table, stores the settings object and selects the first
' template. Each later change in lstTemplates writes the on-screen values back for the template
' being left, then loads the chosen one into the controls. _currentTemplate names the template
' whose values the controls hold, and GetUserEdits flushes that one so edits still on screen reach
' the settings object. For most templates the body sits in hecBody when the HTML box is checked
' and in txtBody otherwise, and btnSendTest builds a test message straight from the controls.
Imports Logic
Imports System.Data.SqlClient

''' <summary>
''' Template values are not cached in this class: they move between the on-screen controls and the
''' CompanySettings object given to SetValues, and the controls are the only working copy of the
''' template being edited.
''' </summary>
Public Class CompanySettings_Emails
    ''' <summary>
    ''' Settings object that every load reads and every save writes. It is Nothing until SetValues
    ''' runs, so no template may be loaded while IsTabActive is True before then, or the Select Case
    ''' reads in _LoadEmail would fail on a null reference.
    ''' </summary>
    Dim _settings As CompanySettings
    ''' <summary>
    ''' Name of the template whose values the controls currently show, or Nothing when none is.
    ''' _SaveEmail matches it against its Case labels, so Nothing, or any name without a Case, makes
    ''' a save write nothing.
    ''' </summary>
    Dim _currentTemplate As String = Nothing
    ''' <summary>
    ''' When False, _LoadEmail still resets the body controls but records no current template and
    ''' loads no values, so later saves are skipped until a load happens with this flag set.
    ''' </summary>
    Public IsTabActive As Boolean = False

    ''' <summary>
    ''' Writes the controls back only for the template now on screen; templates left earlier were
    ''' already saved when the list selection moved away from them. Call it before persisting
    ''' _settings, otherwise edits to the visible template are not yet in the settings object.
    ''' </summary>
    Public Sub GetUserEdits()
        _SaveEmail(_currentTemplate)
    End Sub
    ''' <summary>
    ''' Prepares the tab for a fresh settings object: licences the HTML editor, rebuilds the sender
    ''' list from the database, then attaches the settings and selects the first template, in that
    ''' order.
    ''' </summary>
    Public Sub SetValues(settings As CompanySettings)
        ' The editor licence values are assigned on every call, ahead of any template being loaded
        ' into hecBody.
        hecBody.LicenceKey = "YOUR-LICENCE-KEY"
        hecBody.LicenceActivationKey = "YOUR-LICENCE-ACTIVATION-KEY"

        ' Cleared first so that repeated calls rebuild the list instead of appending a second copy
        ' of every address.
        ddlEmail.Items.Clear()
        ' The Using block closes the connection even if the query throws; the reader is consumed
        ' in the loop while the connection is still open inside it.
        Using conn As New SqlConnection(Database.ConnectionString)
            conn.Open()
            ' Addresses are sorted alphabetically for display. The id is column 0 and Address is
            ' column 1, which the loop reads by position, so the column order in this query must
            ' not change.
            Dim cmn As New SqlCommand("SELECT id,Address FROM CompanyEmails ORDER BY Address", conn)
            Dim rdr As SqlDataReader = cmn.ExecuteReader
            While rdr.Read
                ' Each entry pairs the displayed address with its integer id from the table. An
                ' empty table leaves the sender list empty.
                ddlEmail.Items.Add(New ListItem(CStr(rdr(1)), CInt(rdr(0))))
            End While

        End Using

        ' Cleared before _settings is replaced so the selection change below saves nothing;
        ' otherwise whatever the controls still hold from the previous settings object would be
        ' written into the new one under the old template name.
        _currentTemplate = Nothing
        ' From here on every load and save uses this object.
        _settings = settings
        ' When this changes the selection, SelectedIndexChanged fires and loads the first
        ' template; because _currentTemplate is already Nothing, the handler's save step is a
        ' no-op.
        lstTemplates.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Switching templates is a save-then-load pair: the controls still show the old template, so
    ''' they are written to it first and only then replaced with the new template's values.
    ''' </summary>
    Private Sub lstTemplates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTemplates.SelectedIndexChanged
        ' Must come before the load, because _LoadEmail overwrites both the controls and
        ' _currentTemplate; in the reverse order the old template's edits would be discarded.
        _SaveEmail(_currentTemplate)
        ' The selected item is passed as the template name, so list text must match the Case
        ' labels in _LoadEmail and _SaveEmail exactly: "Positive Test - Non-DOT" matches, while
        ' "Positive Test-Non-DOT" would load and save nothing.
        _LoadEmail(lstTemplates.SelectedItem)
    End Sub
    ''' <summary>
    ''' Copies one template's stored values into the controls. Body visibility and txtBody are reset
    ''' on every call, but the template is recorded and its values shown only when IsTabActive is
    ''' True.
    ''' </summary>
    Private Sub _LoadEmail(name As String)
        ' Reset first so that, if the tab is inactive, no template is current and a later save
        ' cannot write these half-reset controls into _settings.
        _currentTemplate = Nothing
        ' Both body editors are made visible regardless of the HTML flag; which one carries the
        ' text depends on the chkSendAsHTML value loaded below.
        txtBody.Visible = True
        hecBody.Visible = True
        ' The plain-text box is emptied here and the HTML editor inside the active branch, so
        ' after an active load the body editor that does not match the HTML flag is empty.
        txtBody.Text = ""

        If IsTabActive Then
            ' Recorded before the Case match, so a name matching no Case still becomes current;
            ' _SaveEmail has no Case for it either, so saving it changes nothing.
            _currentTemplate = name
            ' Clears any previous template's HTML before a case may fill it; templates loaded as
            ' plain text leave it empty.
            hecBody.Document.Body.InnerText = ""
            ' Every case sets the sender, subject, HTML flag, body and variable hint. chkSend is
            ' enabled only for DPQ Complete and the two Positive Test cases, where its value is
            ' stored in _settings; HTML Editor Test, Client Portal Invite and DPQ Status disable
            ' it without setting its check state.
            Select Case name
                ' This template and the next always load their body into hecBody, whatever the
                ' stored HTML flag says, and _SaveEmail reads them back only from hecBody.
                Case "HTML Editor Test"
                    ' Disabled because this template has no send flag in _settings; its check
                    ' state stays as the previous template left it.
                    chkSend.Enabled = False
                    ' The stored sender id is selected among the entries SetValues loaded from
                    ' CompanyEmails, so a sender since removed from that table has no matching
                    ' entry.
                    ddlEmail.SelectId(_settings.emailHTMLEditorTestFromID, True)
                    txtSubject.Text = _settings.emailHTMLEditorTestSubject
                    hecBody.Document.Body.InnerHtml = _settings.emailHTMLEditorTestBody
                    chkSendAsHTML.Checked = _settings.emailHTMLEditorTestisHTML
                    ' The label lists the #NAME# placeholders meant for this template's subject
                    ' and body; this class only displays them and performs no substitution.
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME#"

                Case "Client Portal Invite"
                    chkSend.Enabled = False
                    ddlEmail.SelectId(_settings.emailClientPortalInviteFromID, True)
                    txtSubject.Text = _settings.emailClientPortalInviteSubject
                    hecBody.Document.Body.InnerHtml = _settings.emailClientPortalInviteBody
                    chkSendAsHTML.Checked = _settings.emailClientPortalInviteisHTML
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #STAFFNAME# #STAFFEMAIL# #PASSWORDRESETLINK#"

                ' One of the three templates whose send flag the user can change: chkSend shows
                ' the stored flag here and _SaveEmail writes it back.
                Case "DPQ Complete"
                    chkSend.Enabled = True
                    chkSend.Checked = _settings.dpqCompleteSendEmail
                    ddlEmail.SelectId(_settings.dpqCompleteEmailFromID, True)
                    txtSubject.Text = _settings.dpqCompleteEmailSubject
                    chkSendAsHTML.Checked = _settings.dpqCompleteEmailisHTML
                    ' Tests the flag just loaded, so the body goes to the editor that matches it.
                    ' For example, with dpqCompleteEmailisHTML False the body lands in txtBody and
                    ' hecBody stays empty after the clear above; with True it is the other way
                    ' round.
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.dpqCompleteEmailBody
                    Else
                        txtBody.Text = _settings.dpqCompleteEmailBody
                    End If
                    lblVariables.Text = "Use the following variables: #DRIVERNAME# #SSN# #DOB# #DL#"

                ' Uses the same flag-driven body placement as DPQ Complete but has no send flag,
                ' so chkSend is only disabled.
                Case "DPQ Status"
                    chkSend.Enabled = False
                    ddlEmail.SelectId(_settings.emailDPQStatusFromID, True)
                    txtSubject.Text = _settings.emailDPQStatusSubject
                    chkSendAsHTML.Checked = _settings.emailDPQStatusisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDPQStatusBody
                    Else
                        txtBody.Text = _settings.emailDPQStatusBody
                    End If
                    lblVariables.Text = "Use the following variables: #CUSTOMERNAME# #CONTRACTID# #DRIVERNAME# #MVR_STATUS# #MVR_NOTES# #PSP_STATUS# #PSP_NOTES# #CBC_STATUS# #CBC_NOTES# #DRUGRESULTS_STATUS# #DRUGRESULTS_NOTES# #INITIALREVIEW_STATUS# #INITIALREVIEW_NOTES# #SPH_STATUS# #SPH_NOTES# #DACH_STATUS# #DACH_NOTES#"


                ' This case and the Non-DOT case below show the same variable list but read
                ' separate settings groups, the latter with NONDOT-suffixed names.
                Case "Positive Test"
                    chkSend.Enabled = True
                    chkSend.Checked = _settings.drugTestChangedSendEmail
                    ddlEmail.SelectId(_settings.drugTestChangedEmailFromID, True)
                    txtSubject.Text = _settings.drugTestChangedEmailSubject
                    chkSendAsHTML.Checked = _settings.drugTestChangedEmailisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.drugTestChangedEmailBody
                    Else
                        txtBody.Text = _settings.drugTestChangedEmailBody
                    End If
                    lblVariables.Text = "Use the following variables: #DRIVERNAME# #SSN# #DOB# #TEST# #RESULT#"
                ' Reads only the NONDOT fields, so editing this template never touches the
                ' Positive Test settings above.
                Case "Positive Test - Non-DOT"
                    chkSend.Enabled = True
                    chkSend.Checked = _settings.drugTestChangedSendEmailNONDOT
                    ddlEmail.SelectId(_settings.drugTestChangedEmailFromIDNONDOT, True)
                    txtSubject.Text = _settings.drugTestChangedEmailSubjectNONDOT
                    chkSendAsHTML.Checked = _settings.drugTestChangedEmailisHTMLNONDOT
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.drugTestChangedEmailBodyNONDOT
                    Else
                        txtBody.Text = _settings.drugTestChangedEmailBodyNONDOT
                    End If
                    lblVariables.Text = "Use the following variables: #DRIVERNAME# #SSN# #DOB# #TEST# #RESULT#"

                ' From here on every case locks chkSend checked and disabled and places the body
                ' by the HTML flag as DPQ Complete does; only the settings group and the variable
                ' list differ.
                Case "Drug Selection Summary"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDrugSelectionSummaryFromID, True)
                    txtSubject.Text = _settings.emailDrugSelectionSummarySubject
                    chkSendAsHTML.Checked = _settings.emailDrugSelectionSummaryisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDrugSelectionSummaryBody
                    Else
                        txtBody.Text = _settings.emailDrugSelectionSummaryBody
                    End If
                    lblVariables.Text = "Use the following variables: #DERNAME#"

                ' Shares the one-variable list with Drug Selection Summary but has its own sender,
                ' subject, body and flag.
                Case "Drug Selection Details"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDrugSelectionDetailsFromID, True)
                    txtSubject.Text = _settings.emailDrugSelectionDetailsSubject
                    chkSendAsHTML.Checked = _settings.emailDrugSelectionDetailsisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDrugSelectionDetailsBody
                    Else
                        txtBody.Text = _settings.emailDrugSelectionDetailsBody
                    End If
                    lblVariables.Text = "Use the following variables: #DERNAME#"

                ' Stored in the emailWebAppSubmitted group, so the list name and the field names
                ' differ.
                Case "Application Submission"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailWebAppSubmittedFromID, True)
                    txtSubject.Text = _settings.emailWebAppSubmittedSubject
                    chkSendAsHTML.Checked = _settings.emailWebAppSubmittedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailWebAppSubmittedBody
                    Else
                        txtBody.Text = _settings.emailWebAppSubmittedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #APPLICANTNAME#"

                ' The request template offers #LINK#, which the review template below does not.
                Case "SPH Request"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailSPHRequestFromID, True)
                    txtSubject.Text = _settings.emailSPHRequestSubject
                    chkSendAsHTML.Checked = _settings.emailSPHRequestisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailSPHRequestBody
                    Else
                        txtBody.Text = _settings.emailSPHRequestBody
                    End If
                    lblVariables.Text = "Use the following variables: #APPLICANTNAME# #PREVEMPLOYERNAME# #PROSEMPLOYERNAME# #REQUESTDATE# #LINK#"

                Case "SPH Response Review"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailSPHResponseReviewFromID, True)
                    txtSubject.Text = _settings.emailSPHResponseReviewSubject
                    chkSendAsHTML.Checked = _settings.emailSPHResponseReviewisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailSPHResponseReviewBody
                    Else
                        txtBody.Text = _settings.emailSPHResponseReviewBody
                    End If
                    lblVariables.Text = "Use the following variables: #APPLICANTNAME# #PREVEMPLOYERNAME# #PROSEMPLOYERNAME# #REQUESTDATE#"

                Case "Contract Services Changed"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailContractServicesChangedFromID, True)
                    txtSubject.Text = _settings.emailContractServicesChangedSubject
                    chkSendAsHTML.Checked = _settings.emailContractServicesChangedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailContractServicesChangedBody
                    Else
                        txtBody.Text = _settings.emailContractServicesChangedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #MANAGERNAME# #ADDEDITEMS# #REMOVEDITEMS#"

                ' The increase and decrease templates list the same variables, including
                ' #BMSCHANGE#, but are stored in separate settings groups.
                Case "Contract Services Changed (BMS Increase)"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailContractServicesChangedBMSIncreaseFromID, True)
                    txtSubject.Text = _settings.emailContractServicesChangedBMSIncreaseSubject
                    chkSendAsHTML.Checked = _settings.emailContractServicesChangedBMSIncreaseisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailContractServicesChangedBMSIncreaseBody
                    Else
                        txtBody.Text = _settings.emailContractServicesChangedBMSIncreaseBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #MANAGERNAME# #BMSCHANGE#"

                Case "Contract Services Changed (BMS Decrease)"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailContractServicesChangedBMSDecreaseFromID, True)
                    txtSubject.Text = _settings.emailContractServicesChangedBMSDecreaseSubject
                    chkSendAsHTML.Checked = _settings.emailContractServicesChangedBMSDecreaseisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailContractServicesChangedBMSDecreaseBody
                    Else
                        txtBody.Text = _settings.emailContractServicesChangedBMSDecreaseBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #MANAGERNAME# #BMSCHANGE#"

                ' This template uses the emailReassignDriver group and the next uses
                ' emailReassignedDriver; the two group names differ only by the "ed".
                Case "Driver Moved to Contract"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailReassignDriverFromID, True)
                    txtSubject.Text = _settings.emailReassignDriverSubject
                    chkSendAsHTML.Checked = _settings.emailReassignDriverisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailReassignDriverBody
                    Else
                        txtBody.Text = _settings.emailReassignDriverBody
                    End If
                    lblVariables.Text = "Use the following variables: #OLD_CUSTOMERNAME# #NEW_CUSTOMERNAME# #DRIVERNAME# #LINK#"

                Case "Driver Signed Transfer"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailReassignedDriverFromID, True)
                    txtSubject.Text = _settings.emailReassignedDriverSubject
                    chkSendAsHTML.Checked = _settings.emailReassignedDriverisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailReassignedDriverBody
                    Else
                        txtBody.Text = _settings.emailReassignedDriverBody
                    End If
                    lblVariables.Text = "Use the following variables: #OLD_CUSTOMERNAME# #NEW_CUSTOMERNAME# #DRIVERNAME#"

                ' #SCHEDULEURL# is offered only by this template.
                Case "Drug Test Scheduled"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDrugTestScheduledFromID, True)
                    txtSubject.Text = _settings.emailDrugTestScheduledSubject
                    chkSendAsHTML.Checked = _settings.emailDrugTestScheduledisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDrugTestScheduledBody
                    Else
                        txtBody.Text = _settings.emailDrugTestScheduledBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #TESTID# #DRIVERNAME# #SCHEDULEURL#"

                ' #CLIENTLOGO# appears only here and in the two Driver Training templates.
                Case "Email Driver App Link"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDriverAppLinkFromID, True)
                    txtSubject.Text = _settings.emailDriverAppLinkSubject
                    chkSendAsHTML.Checked = _settings.emailDriverAppLinkisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDriverAppLinkBody
                    Else
                        txtBody.Text = _settings.emailDriverAppLinkBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERNAME# #STARTURL# #CLIENTLOGO#"

                ' New Driver and the two DACH templates list identical variables but each is
                ' stored in its own settings group.
                Case "New Driver"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailNewDriverFromID, True)
                    txtSubject.Text = _settings.emailNewDriverSubject
                    chkSendAsHTML.Checked = _settings.emailNewDriverisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailNewDriverBody
                    Else
                        txtBody.Text = _settings.emailNewDriverBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME#"

                ' Each of the three FMCSA templates offers its own data token: #INSPECTIONDATA#,
                ' #ACCIDENTDATA# or #SSDATA#.
                Case "FMCSA Roadside Inspection Posted"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailFMCSARoadsideInspPostedFromID, True)
                    txtSubject.Text = _settings.emailFMCSARoadsideInspPostedSubject
                    chkSendAsHTML.Checked = _settings.emailFMCSARoadsideInspPostedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailFMCSARoadsideInspPostedBody
                    Else
                        txtBody.Text = _settings.emailFMCSARoadsideInspPostedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME# #VEHICLE# #INSPECTIONDATA#"

                Case "FMCSA Accident Posted"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailFMCSAAccidentPostedFromID, True)
                    txtSubject.Text = _settings.emailFMCSAAccidentPostedSubject
                    chkSendAsHTML.Checked = _settings.emailFMCSAAccidentPostedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailFMCSAAccidentPostedBody
                    Else
                        txtBody.Text = _settings.emailFMCSAAccidentPostedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME# #VEHICLE# #ACCIDENTDATA#"

                ' The field group is named emailFMCSASSPosted rather than spelling out the
                ' template name.
                Case "FMCSA Safety Score Posted"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailFMCSASSPostedFromID, True)
                    txtSubject.Text = _settings.emailFMCSASSPostedSubject
                    chkSendAsHTML.Checked = _settings.emailFMCSASSPostedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailFMCSASSPostedBody
                    Else
                        txtBody.Text = _settings.emailFMCSASSPostedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #SSDATA#"

                Case "Driver DACH Prohibited"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDACHProhibitedFromID, True)
                    txtSubject.Text = _settings.emailDACHProhibitedSubject
                    chkSendAsHTML.Checked = _settings.emailDACHProhibitedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDACHProhibitedBody
                    Else
                        txtBody.Text = _settings.emailDACHProhibitedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME#"

                Case "Driver DACH E-Consent Requested"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDACHEConsentRequestedFromID, True)
                    txtSubject.Text = _settings.emailDACHEConsentRequestedSubject
                    chkSendAsHTML.Checked = _settings.emailDACHEConsentRequestedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDACHEConsentRequestedBody
                    Else
                        txtBody.Text = _settings.emailDACHEConsentRequestedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME#"

                ' Offers the widest variable set, covering vehicle and service-item details.
                Case "Vehicle Maintenance"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailVehicleMaintenanceFromID, True)
                    txtSubject.Text = _settings.emailVehicleMaintenanceSubject
                    chkSendAsHTML.Checked = _settings.emailVehicleMaintenanceisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailVehicleMaintenanceBody
                    Else
                        txtBody.Text = _settings.emailVehicleMaintenanceBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #VEHICLEID# #VEHICLEUNIT# #VEHICLEYEAR# #VEHICLEMAKE# #VEHICLEMODEL# #VEHICLEVIN# #VEHICLELOCATION# #SERVICEITEMID# #DESCRIPTION# #NEXTSERVICEDATE# #SERVICETASK#"


                ' The assigned template offers #TRAININGLINK#, which the completed template below
                ' does not.
                Case "Driver Training Assigned"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDriverTrainingAssignedFromID, True)
                    txtSubject.Text = _settings.emailDriverTrainingAssignedSubject
                    chkSendAsHTML.Checked = _settings.emailDriverTrainingAssignedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDriverTrainingAssignedBody
                    Else
                        txtBody.Text = _settings.emailDriverTrainingAssignedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME# #TOPICNAME# #TRAININGLINK# #CLIENTLOGO#"

                Case "Driver Training Completed"
                    chkSend.Enabled = False
                    chkSend.Checked = True
                    ddlEmail.SelectId(_settings.emailDriverTrainingCompletedFromID, True)
                    txtSubject.Text = _settings.emailDriverTrainingCompletedSubject
                    chkSendAsHTML.Checked = _settings.emailDriverTrainingCompletedisHTML
                    If chkSendAsHTML.Checked Then
                        hecBody.Document.Body.InnerHtml = _settings.emailDriverTrainingCompletedBody
                    Else
                        txtBody.Text = _settings.emailDriverTrainingCompletedBody
                    End If
                    lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME# #TOPICNAME# #CLIENTLOGO#"

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Writes the controls back into the _settings group for the named template; a Nothing or
    ''' unknown name matches no Case and writes nothing. The body source follows chkSendAsHTML at
    ''' save time, not at load time: a body loaded into txtBody as plain text and then saved with
    ''' the box checked is read from hecBody, which the load left empty.
    ''' </summary>
    Private Sub _SaveEmail(name As String)
        Select Case name
            ' As on the load side, this template and the next take their body from hecBody only,
            ' whatever the HTML box says.
            Case "Client Portal Invite"
                _settings.emailClientPortalInviteisHTML = chkSendAsHTML.Checked
                _settings.emailClientPortalInviteFromID = ddlEmail.SelectedId
                _settings.emailClientPortalInviteSubject = txtSubject.Text
                _settings.emailClientPortalInviteBody = hecBody.Document.Body.InnerHtml
                _settings.emailClientPortalInviteisHTML = chkSendAsHTML.Checked

            Case "HTML Editor Test"
                _settings.emailHTMLEditorTestisHTML = chkSendAsHTML.Checked
                _settings.emailHTMLEditorTestFromID = ddlEmail.SelectedId
                _settings.emailHTMLEditorTestSubject = txtSubject.Text
                _settings.emailHTMLEditorTestBody = hecBody.Document.Body.InnerHtml
                _settings.emailHTMLEditorTestisHTML = chkSendAsHTML.Checked

            ' One of three cases that also store chkSend.Checked; the remaining cases store no
            ' send flag.
            Case "DPQ Complete"
                _settings.dpqCompleteSendEmail = chkSend.Checked
                _settings.dpqCompleteEmailFromID = ddlEmail.SelectedId
                _settings.dpqCompleteEmailSubject = txtSubject.Text
                ' Only the editor matching the HTML box is read, so text left in the other editor
                ' is not saved.
                If chkSendAsHTML.Checked Then
                    _settings.dpqCompleteEmailBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.dpqCompleteEmailBody = txtBody.Text
                End If
                ' The flag is written last, after it has already chosen the body source above.
                _settings.dpqCompleteEmailisHTML = chkSendAsHTML.Checked

            Case "DPQ Status"
                _settings.emailDPQStatusFromId = ddlEmail.SelectedId
                _settings.emailDPQStatusSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDPQStatusBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDPQStatusBody = txtBody.Text
                End If
                _settings.emailDPQStatusisHTML = chkSendAsHTML.Checked

            ' Positive Test and its Non-DOT counterpart are saved to separate field groups,
            ' mirroring the load side.
            Case "Positive Test"
                _settings.drugTestChangedSendEmail = chkSend.Checked
                _settings.drugTestChangedEmailFromID = ddlEmail.SelectedId
                _settings.drugTestChangedEmailSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.drugTestChangedEmailBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.drugTestChangedEmailBody = txtBody.Text
                End If
                _settings.drugTestChangedEmailisHTML = chkSendAsHTML.Checked
            Case "Positive Test - Non-DOT"
                _settings.drugTestChangedSendEmailNONDOT = chkSend.Checked
                _settings.drugTestChangedEmailFromIDNONDOT = ddlEmail.SelectedId
                _settings.drugTestChangedEmailSubjectNONDOT = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.drugTestChangedEmailBodyNONDOT = hecBody.Document.Body.InnerHtml
                Else
                    _settings.drugTestChangedEmailBodyNONDOT = txtBody.Text
                End If
                _settings.drugTestChangedEmailisHTMLNONDOT = chkSendAsHTML.Checked

            ' Every case from here down stores the same four values: sender id, subject, body from
            ' the editor matching the HTML box, and the HTML flag.
            Case "Drug Selection Summary"
                _settings.emailDrugSelectionSummaryFromID = ddlEmail.SelectedId
                _settings.emailDrugSelectionSummarySubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDrugSelectionSummaryBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDrugSelectionSummaryBody = txtBody.Text
                End If
                _settings.emailDrugSelectionSummaryisHTML = chkSendAsHTML.Checked

            Case "Drug Selection Details"
                _settings.emailDrugSelectionDetailsFromID = ddlEmail.SelectedId
                _settings.emailDrugSelectionDetailsSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDrugSelectionDetailsBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDrugSelectionDetailsBody = txtBody.Text
                End If
                _settings.emailDrugSelectionDetailsisHTML = chkSendAsHTML.Checked

            Case "Application Submission"
                _settings.emailWebAppSubmittedFromID = ddlEmail.SelectedId
                _settings.emailWebAppSubmittedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailWebAppSubmittedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailWebAppSubmittedBody = txtBody.Text
                End If
                _settings.emailWebAppSubmittedisHTML = chkSendAsHTML.Checked

            Case "SPH Request"
                _settings.emailSPHRequestFromID = ddlEmail.SelectedId
                _settings.emailSPHRequestSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailSPHRequestBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailSPHRequestBody = txtBody.Text
                End If
                _settings.emailSPHRequestisHTML = chkSendAsHTML.Checked

            Case "SPH Response Review"
                _settings.emailSPHResponseReviewFromID = ddlEmail.SelectedId
                _settings.emailSPHResponseReviewSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailSPHResponseReviewBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailSPHResponseReviewBody = txtBody.Text
                End If
                _settings.emailSPHResponseReviewisHTML = chkSendAsHTML.Checked

            Case "Contract Services Changed"
                _settings.emailContractServicesChangedFromID = ddlEmail.SelectedId
                _settings.emailContractServicesChangedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailContractServicesChangedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailContractServicesChangedBody = txtBody.Text
                End If
                _settings.emailContractServicesChangedisHTML = chkSendAsHTML.Checked

            Case "Contract Services Changed (BMS Increase)"
                _settings.emailContractServicesChangedBMSIncreaseFromID = ddlEmail.SelectedId
                _settings.emailContractServicesChangedBMSIncreaseSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailContractServicesChangedBMSIncreaseBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailContractServicesChangedBMSIncreaseBody = txtBody.Text
                End If
                _settings.emailContractServicesChangedBMSIncreaseisHTML = chkSendAsHTML.Checked

            Case "Contract Services Changed (BMS Decrease)"
                _settings.emailContractServicesChangedBMSDecreaseFromID = ddlEmail.SelectedId
                _settings.emailContractServicesChangedBMSDecreaseSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailContractServicesChangedBMSDecreaseBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailContractServicesChangedBMSDecreaseBody = txtBody.Text
                End If
                _settings.emailContractServicesChangedBMSDecreaseisHTML = chkSendAsHTML.Checked

            ' Written to the emailReassignDriver group, matching the load case of the same name.
            Case "Driver Moved to Contract"
                _settings.emailReassignDriverFromID = ddlEmail.SelectedId
                _settings.emailReassignDriverSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailReassignDriverBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailReassignDriverBody = txtBody.Text
                End If
                _settings.emailReassignDriverisHTML = chkSendAsHTML.Checked

            Case "Driver Signed Transfer"
                _settings.emailReassignedDriverFromID = ddlEmail.SelectedId
                _settings.emailReassignedDriverSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailReassignedDriverBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailReassignedDriverBody = txtBody.Text
                End If
                _settings.emailReassignedDriverisHTML = chkSendAsHTML.Checked

            Case "Drug Test Scheduled"
                _settings.emailDrugTestScheduledFromID = ddlEmail.SelectedId
                _settings.emailDrugTestScheduledSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDrugTestScheduledBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDrugTestScheduledBody = txtBody.Text
                End If
                _settings.emailDrugTestScheduledisHTML = chkSendAsHTML.Checked

            Case "Email Driver App Link"
                _settings.emailDriverAppLinkFromID = ddlEmail.SelectedId
                _settings.emailDriverAppLinkSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDriverAppLinkBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDriverAppLinkBody = txtBody.Text
                End If
                _settings.emailDriverAppLinkisHTML = chkSendAsHTML.Checked

            Case "New Driver"
                _settings.emailNewDriverFromID = ddlEmail.SelectedId
                _settings.emailNewDriverSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailNewDriverBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailNewDriverBody = txtBody.Text
                End If
                _settings.emailNewDriverisHTML = chkSendAsHTML.Checked

            Case "FMCSA Roadside Inspection Posted"
                _settings.emailFMCSARoadsideInspPostedFromID = ddlEmail.SelectedId
                _settings.emailFMCSARoadsideInspPostedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailFMCSARoadsideInspPostedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailFMCSARoadsideInspPostedBody = txtBody.Text
                End If
                _settings.emailFMCSARoadsideInspPostedisHTML = chkSendAsHTML.Checked

            Case "FMCSA Accident Posted"
                _settings.emailFMCSAAccidentPostedFromID = ddlEmail.SelectedId
                _settings.emailFMCSAAccidentPostedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailFMCSAAccidentPostedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailFMCSAAccidentPostedBody = txtBody.Text
                End If
                _settings.emailFMCSAAccidentPostedisHTML = chkSendAsHTML.Checked

            ' Saved to the emailFMCSASSPosted group, the same one the load case reads.
            Case "FMCSA Safety Score Posted"
                _settings.emailFMCSASSPostedFromID = ddlEmail.SelectedId
                _settings.emailFMCSASSPostedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailFMCSASSPostedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailFMCSASSPostedBody = txtBody.Text
                End If
                _settings.emailFMCSASSPostedisHTML = chkSendAsHTML.Checked

            Case "Driver DACH Prohibited"
                _settings.emailDACHProhibitedFromID = ddlEmail.SelectedId
                _settings.emailDACHProhibitedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDACHProhibitedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDACHProhibitedBody = txtBody.Text
                End If
                _settings.emailDACHProhibitedisHTML = chkSendAsHTML.Checked

            Case "Driver DACH E-Consent Requested"
                _settings.emailDACHEConsentRequestedFromID = ddlEmail.SelectedId
                _settings.emailDACHEConsentRequestedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDACHEConsentRequestedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDACHEConsentRequestedBody = txtBody.Text
                End If
                _settings.emailDACHEConsentRequestedisHTML = chkSendAsHTML.Checked

            Case "Vehicle Maintenance"
                _settings.emailVehicleMaintenanceFromID = ddlEmail.SelectedId
                _settings.emailVehicleMaintenanceSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailVehicleMaintenanceBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailVehicleMaintenanceBody = txtBody.Text
                End If
                _settings.emailVehicleMaintenanceisHTML = chkSendAsHTML.Checked

            Case "Driver Training Assigned"
                _settings.emailDriverTrainingAssignedFromID = ddlEmail.SelectedId
                _settings.emailDriverTrainingAssignedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDriverTrainingAssignedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDriverTrainingAssignedBody = txtBody.Text
                End If
                _settings.emailDriverTrainingAssignedisHTML = chkSendAsHTML.Checked

            Case "Driver Training Completed"
                _settings.emailDriverTrainingCompletedFromID = ddlEmail.SelectedId
                _settings.emailDriverTrainingCompletedSubject = txtSubject.Text
                If chkSendAsHTML.Checked Then
                    _settings.emailDriverTrainingCompletedBody = hecBody.Document.Body.InnerHtml
                Else
                    _settings.emailDriverTrainingCompletedBody = txtBody.Text
                End If
                _settings.emailDriverTrainingCompletedisHTML = chkSendAsHTML.Checked

        End Select
    End Sub

    Private Sub lblVariables_Click(sender As Object, e As EventArgs) Handles lblVariables.Click

    End Sub

    Private Sub CompanySettings_Emails_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Builds a test message from the current control values rather than from _settings, so unsaved
    ''' edits are included; nothing happens when the recipient box is empty.
    ''' </summary>
    Private Sub btnSendTest_Click(sender As Object, e As EventArgs) Handles btnSendTest.Click
        ' Only an exact empty string is rejected; a recipient made of spaces passes this check.
        If txtTestTo.Text <> "" Then
            Dim email As New AutomationServer_EmailsSent
            email.EmailFromId = ddlEmail.SelectedId
            email.EmailTo = txtTestTo.Text
            email.EmailSubject = txtSubject.Text
            email.KeepSubject = True
            ' IIf evaluates both branches, so hecBody's HTML is read every time. The HTML editor
            ' wins when the box is checked or txtBody is empty: unchecked with txtBody "Hi" sends
            ' "Hi", while unchecked with an empty txtBody sends hecBody's content.
            email.EmailBody = IIf(chkSendAsHTML.Checked OrElse txtBody.Text = "", hecBody.Document.Body.InnerHtml, txtBody.Text)
            ' The flag comes from the checkbox alone, so in the second example above hecBody
            ' content goes out with isHTML False.
            email.isHTML = chkSendAsHTML.Checked
            email.Create()
        End If
    End Sub

    ''' <summary>
    ''' Empties both editors but not _settings; the empty body reaches the current template only on
    ''' the next save, from a template switch or GetUserEdits.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        hecBody.Document.Body.InnerHtml = ""
        txtBody.Text = ""
    End Sub
End Class
