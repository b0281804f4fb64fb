/*
 * Lets the user edit, for each kind of notification, the sender address, subject, body and send
 * flag of an outgoing email, all held in one Logic.CompanySettings object. SetValues fills the
 * sender dropdown from the CompanyEmails table, takes the settings object and selects the first
 * template; that selection raises the list's SelectedIndexChanged event, and the handler does the
 * loading. On each selection change, the handler first writes the controls back into the settings
 * for the template shown before, which _previousName tracks. It then loads the newly selected
 * template, so edits survive moving between templates. GetUserEdits writes back the template on
 * screen, and the settings object is changed in place; this code writes nothing to the database.
 * The names in lstTemplates must match the case labels of _LoadEmail and _SaveEmail exactly.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
    /// <summary>
    /// One set of editor controls serves every template; which settings fields the controls stand
    /// for depends only on the name selected in lstTemplates.
    /// </summary>
    [DesignerGenerated]
    public class CompanySettings_Emails : UserControl
    {
        /// <summary>
        /// _previousName is set before InitializeComponent hooks the selection handler, so that the
        /// first selection change finds an empty name that matches no case in _SaveEmail and saves
        /// nothing.
        /// </summary>
        public CompanySettings_Emails()
        {
            _previousName = "";
            InitializeComponent();
        }

        //UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // InitializeComponent here creates no container, so components stays null and only
                // base.Dispose runs.
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                // In a finally block, so that the base control is disposed even if disposing the
                // container throws.
                base.Dispose(disposing);
            }
        }

        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Creates and lays out the controls and hooks the list's SelectedIndexChanged handler. The
        /// template names added to lstTemplates are the exact strings that _LoadEmail and
        /// _SaveEmail switch on. If a name here is changed without changing both switches, that
        /// template loads and saves nothing and the controls keep whatever was shown before.
        /// txtSubject is capped at 255 characters.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            lstTemplates = new ListBox();
            lstTemplates.SelectedIndexChanged += new EventHandler(lstTemplates_SelectedIndexChanged);
            chkSend = new CheckBox();
            lblVariables = new Label();
            lblVariables.Click += new EventHandler(lblVariables_Click);
            Label2 = new Label();
            Label1 = new Label();
            txtBody = new TextBox();
            txtSubject = new TextBox();
            Label3 = new Label();
            ddlEmail = new HintedComboBox();
            SuspendLayout();
            // 
            // lstTemplates
            // 
            lstTemplates.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            lstTemplates.FormattingEnabled = true;
            lstTemplates.IntegralHeight = false;
            lstTemplates.Items.AddRange(new object[] {"DPQ Complete", "Positive Test", "Drug Selection Summary", "Drug Selection Details", "Application Submission", "Contract Services Changed", "Driver Moved to Contract", "Driver Signed Transfer", "Drug Test Scheduled", "Email Driver App Link", "New Driver", "SPH Request", "SPH Response Review", "FMCSA Roadside Inspection Posted", "FMCSA Accident Posted", "FMCSA Safety Score Posted", "Driver DACH Prohibited", "Driver DACH E-Consent Requested"});
            lstTemplates.Location = new System.Drawing.Point(3, 3);
            lstTemplates.Name = "lstTemplates";
            lstTemplates.Size = new System.Drawing.Size(201, 290);
            lstTemplates.TabIndex = 0;
            // 
            // chkSend
            // 
            chkSend.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            chkSend.AutoSize = true;
            chkSend.Location = new System.Drawing.Point(552, 3);
            chkSend.Name = "chkSend";
            chkSend.Size = new System.Drawing.Size(79, 17);
            chkSend.TabIndex = 4;
            chkSend.Text = "Send Email";
            chkSend.UseVisualStyleBackColor = true;
            // 
            // lblVariables
            // 
            lblVariables.Anchor = AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            lblVariables.Location = new System.Drawing.Point(227, 261);
            lblVariables.Name = "lblVariables";
            lblVariables.Size = new System.Drawing.Size(404, 32);
            lblVariables.TabIndex = 4;
            lblVariables.Text = "Use the following variables:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(224, 58);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(62, 13);
            Label2.TabIndex = 3;
            Label2.Text = "Email Body:";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(212, 32);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(74, 13);
            Label1.TabIndex = 2;
            Label1.Text = "Email Subject:";
            // 
            // txtBody
            // 
            txtBody.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtBody.Location = new System.Drawing.Point(292, 56);
            txtBody.Multiline = true;
            txtBody.Name = "txtBody";
            txtBody.Size = new System.Drawing.Size(338, 202);
            txtBody.TabIndex = 3;
            // 
            // txtSubject
            // 
            txtSubject.Location = new System.Drawing.Point(292, 30);
            txtSubject.MaxLength = 255;
            txtSubject.Name = "txtSubject";
            txtSubject.Size = new System.Drawing.Size(234, 20);
            txtSubject.TabIndex = 2;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(210, 6);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(76, 13);
            Label3.TabIndex = 6;
            Label3.Text = "Email Address:";
            // 
            // ddlEmail
            // 
            ddlEmail.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlEmail.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlEmail.FormattingEnabled = true;
            ddlEmail.Location = new System.Drawing.Point(292, 3);
            ddlEmail.Name = "ddlEmail";
            ddlEmail.Size = new System.Drawing.Size(234, 21);
            ddlEmail.Strict = true;
            ddlEmail.TabIndex = 1;
            // 
            // CompanySettings_Emails
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0F, 13.0F);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(ddlEmail);
            Controls.Add(Label3);
            Controls.Add(lblVariables);
            Controls.Add(Label2);
            Controls.Add(chkSend);
            Controls.Add(Label1);
            Controls.Add(lstTemplates);
            Controls.Add(txtBody);
            Controls.Add(txtSubject);
            Name = "CompanySettings_Emails";
            Size = new System.Drawing.Size(634, 296);
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Its selection decides which template the controls show; every change of selection saves
        /// the old template and loads the new one.
        /// </summary>
        internal virtual ListBox lstTemplates { get; set; }
        /// <summary>
        /// The user can toggle this only for "DPQ Complete" and "Positive Test"; every other
        /// template disables it and shows it checked.
        /// </summary>
        internal virtual CheckBox chkSend { get; set; }
        /// <summary>
        /// Each load replaces its text with the placeholders valid for that template, such as
        /// #DRIVERNAME#.
        /// </summary>
        internal virtual Label lblVariables { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual Label Label1 { get;  set; }
        /// <summary>
        /// Multiline; its whole text is stored as the template body, line breaks included.
        /// </summary>
        internal virtual TextBox txtBody { get;  set; }
        internal virtual TextBox txtSubject { get;  set; }
        internal virtual Label Label3 { get; set; }
        /// <summary>
        /// Holds one ListItem per CompanyEmails row; SelectId and SelectedId convert between a
        /// template's stored FromId and the entry selected here.
        /// </summary>
        internal virtual HintedComboBox ddlEmail { get;  set; }

        /// <summary>
        /// Writes the controls into _settings for the template selected now. Templates visited
        /// earlier were already written on each selection change, so after this call _settings
        /// holds all edits. With no selection, the name is empty or null and no case in _SaveEmail
        /// matches, so nothing is written.
        /// </summary>
        public void GetUserEdits()
        {
            _SaveEmail(Conversions.ToString(lstTemplates.SelectedItem));
        }

        /// <summary>
        /// Must run before the user picks a template, because it sets the _settings that every load
        /// and save reads. It can be called again with another settings object; the steps below
        /// stop the old template's controls from being saved into the new object.
        /// </summary>
        public void SetValues(Logic.CompanySettings settings)
        {
            // Cleared first so that calling SetValues again does not add every address a second
            // time.
            ddlEmail.Items.Clear();
            using (var connection = new SqlConnection(Logic.Database.ConnectionString))
            {
                connection.Open();
                // Rows come back sorted by Address, so the dropdown is alphabetical; columns are
                // read by position below, 0 as id and 1 as Address.
                var command = new SqlCommand("SELECT id,Address FROM CompanyEmails ORDER BY Address", connection);
                var rs = command.ExecuteReader();
                while (rs.Read())
                {
                    // Each entry shows the address text and carries the row's integer id; a
                    // template whose FromId is 7 selects the entry built from the row with id 7.
                    ddlEmail.Items.Add(new ListItem(Conversions.ToString(rs[1]), Conversions.ToInteger(rs[0])));
                }
            }

            _settings = settings;
            // Forget the template shown before, so its controls are not saved into these settings.
            _previousName = "";
            // If a template was selected, this raises SelectedIndexChanged: _SaveEmail gets the
            // empty name and writes nothing, _LoadEmail gets a null item and changes nothing, and
            // _previousName becomes null. The next assignment then again saves nothing, because
            // null matches no case.
            lstTemplates.SelectedIndex = -1;
            // This assignment raises SelectedIndexChanged, which loads the first template into the
            // controls. That is why _settings must be assigned just above it: _LoadEmail reads
            // from _settings and would throw on null. The handler saves nothing first, because
            // the selection was cleared just above.
            lstTemplates.SelectedIndex = 0;
        }

        /// <summary>
        /// Order matters: saving must come before loading, or the load would overwrite the controls
        /// and the edits would be lost. _previousName is updated last, so the next change saves
        /// under this template's name. For example, moving from "DPQ Complete" to "New Driver"
        /// writes the controls into the dpqComplete fields, loads the emailNewDriver fields and
        /// stores "New Driver".
        /// </summary>
        private void lstTemplates_SelectedIndexChanged(object sender, EventArgs e)
        {
            _SaveEmail(Conversions.ToString(_previousName));
            _LoadEmail(Conversions.ToString(lstTemplates.SelectedItem));
            _previousName = lstTemplates.SelectedItem;
        }

        /// <summary>
        /// Copies the sender id, subject and body of the named template from _settings into the
        /// controls, and sets the checkbox and the placeholder hint. A null, empty or unknown name
        /// matches no case, so the controls keep their previous contents.
        /// </summary>
        private void _LoadEmail(string name)
        {
            switch (name ?? "")
            {
                // "DPQ Complete" and "Positive Test" are the only templates with a stored send
                // flag, so only they enable the checkbox and load its value.
                case "DPQ Complete":
                    {
                        chkSend.Enabled = true;
                        chkSend.Checked = _settings.dpqCompleteSendEmail;
                        ddlEmail.SelectId(_settings.dpqCompleteEmailFromId, true);
                        txtSubject.Text = _settings.dpqCompleteEmailSubject;
                        txtBody.Text = _settings.dpqCompleteEmailBody;
                        lblVariables.Text = "Use the following variables: #DRIVERNAME# #SSN# #DOB# #DL#";
                        break;
                    }

                // The list name "Positive Test" maps to the drugTestChanged fields, so a search
                // for the list name will not find these fields.
                case "Positive Test":
                    {
                        chkSend.Enabled = true;
                        chkSend.Checked = _settings.drugTestChangedSendEmail;
                        ddlEmail.SelectId(_settings.drugTestChangedEmailFromId, true);
                        txtSubject.Text = _settings.drugTestChangedEmailSubject;
                        txtBody.Text = _settings.drugTestChangedEmailBody;
                        lblVariables.Text = "Use the following variables: #DRIVERNAME# #SSN# #DOB# #TEST# #RESULT#";
                        break;
                    }

                // This template has no send-flag field, so the checkbox is disabled and forced to
                // checked; it only shows that this email is always sent.
                case "Drug Selection Summary":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailDrugSelectionSummaryFromId, true);
                        txtSubject.Text = _settings.emailDrugSelectionSummarySubject;
                        txtBody.Text = _settings.emailDrugSelectionSummaryBody;
                        lblVariables.Text = "Use the following variables: #DERNAME#";
                        break;
                    }

                case "Drug Selection Details":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailDrugSelectionDetailsFromId, true);
                        txtSubject.Text = _settings.emailDrugSelectionDetailsSubject;
                        txtBody.Text = _settings.emailDrugSelectionDetailsBody;
                        lblVariables.Text = "Use the following variables: #DERNAME#";
                        break;
                    }

                // The list name "Application Submission" maps to the emailWebAppSubmitted fields.
                case "Application Submission":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailWebAppSubmittedFromId, true);
                        txtSubject.Text = _settings.emailWebAppSubmittedSubject;
                        txtBody.Text = _settings.emailWebAppSubmittedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #APPLICANTNAME#";
                        break;
                    }

                // "SPH Request" and "SPH Response Review" offer the same placeholders but are
                // stored in separate emailSPHRequest and emailSPHResponseReview fields.
                case "SPH Request":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailSPHRequestFromId, true);
                        txtSubject.Text = _settings.emailSPHRequestSubject;
                        txtBody.Text = _settings.emailSPHRequestBody;
                        lblVariables.Text = "Use the following variables: #APPLICANTNAME# #PREVEMPLOYERNAME# #PROSEMPLOYERNAME# #REQUESTDATE# #LINK#";
                        break;
                    }

                case "SPH Response Review":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailSPHResponseReviewFromId, true);
                        txtSubject.Text = _settings.emailSPHResponseReviewSubject;
                        txtBody.Text = _settings.emailSPHResponseReviewBody;
                        lblVariables.Text = "Use the following variables: #APPLICANTNAME# #PREVEMPLOYERNAME# #PROSEMPLOYERNAME# #REQUESTDATE# #LINK#";
                        break;
                    }

                case "Contract Services Changed":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailContractServicesChangedFromId, true);
                        txtSubject.Text = _settings.emailContractServicesChangedSubject;
                        txtBody.Text = _settings.emailContractServicesChangedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #MANAGERNAME# #ENDDATECHANGE# #BMSCHANGE# #ADDEDITEMS# #REMOVEDITEMS#";
                        break;
                    }

                // "Driver Moved to Contract" uses the emailReassignDriver fields, while "Driver
                // Signed Transfer" below uses emailReassignedDriver; the field names differ by
                // only the letters "ed".
                case "Driver Moved to Contract":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailReassignDriverFromId, true);
                        txtSubject.Text = _settings.emailReassignDriverSubject;
                        txtBody.Text = _settings.emailReassignDriverBody;
                        lblVariables.Text = "Use the following variables: #OLD_CUSTOMERNAME# #NEW_CUSTOMERNAME# #DRIVERNAME# #LINK#";
                        break;
                    }

                case "Driver Signed Transfer":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailReassignedDriverFromId, true);
                        txtSubject.Text = _settings.emailReassignedDriverSubject;
                        txtBody.Text = _settings.emailReassignedDriverBody;
                        lblVariables.Text = "Use the following variables: #OLD_CUSTOMERNAME# #NEW_CUSTOMERNAME# #DRIVERNAME#";
                        break;
                    }

                case "Drug Test Scheduled":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailDrugTestScheduledFromId, true);
                        txtSubject.Text = _settings.emailDrugTestScheduledSubject;
                        txtBody.Text = _settings.emailDrugTestScheduledBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #TESTID# #DRIVERNAME# #SCHEDULEURL#";
                        break;
                    }

                case "Email Driver App Link":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailDriverAppLinkFromId, true);
                        txtSubject.Text = _settings.emailDriverAppLinkSubject;
                        txtBody.Text = _settings.emailDriverAppLinkBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERNAME# #STARTURL#";
                        break;
                    }

                case "New Driver":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailNewDriverFromId, true);
                        txtSubject.Text = _settings.emailNewDriverSubject;
                        txtBody.Text = _settings.emailNewDriverBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME#";
                        break;
                    }

                // The FMCSA cases follow the same pattern; each one adds its own data placeholder,
                // such as #INSPECTIONDATA#, #ACCIDENTDATA# or #SSDATA#.
                case "FMCSA Roadside Inspection Posted":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailFMCSARoadsideInspPostedFromId, true);
                        txtSubject.Text = _settings.emailFMCSARoadsideInspPostedSubject;
                        txtBody.Text = _settings.emailFMCSARoadsideInspPostedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME# #VEHICLE# #INSPECTIONDATA#";
                        break;
                    }

                case "FMCSA Accident Posted":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailFMCSAAccidentPostedFromId, true);
                        txtSubject.Text = _settings.emailFMCSAAccidentPostedSubject;
                        txtBody.Text = _settings.emailFMCSAAccidentPostedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME# #VEHICLE# #ACCIDENTDATA#";
                        break;
                    }

                case "FMCSA Safety Score Posted":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailFMCSASSPostedFromId, true);
                        txtSubject.Text = _settings.emailFMCSASSPostedSubject;
                        txtBody.Text = _settings.emailFMCSASSPostedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #SSDATA#";
                        break;
                    }

                // The two DACH templates show the same placeholders but load from separate
                // emailDACHProhibited and emailDACHEConsentRequested fields.
                case "Driver DACH Prohibited":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailDACHProhibitedFromId, true);
                        txtSubject.Text = _settings.emailDACHProhibitedSubject;
                        txtBody.Text = _settings.emailDACHProhibitedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME#";
                        break;
                    }

                case "Driver DACH E-Consent Requested":
                    {
                        chkSend.Enabled = false;
                        chkSend.Checked = true;
                        ddlEmail.SelectId(_settings.emailDACHEConsentRequestedFromId, true);
                        txtSubject.Text = _settings.emailDACHEConsentRequestedSubject;
                        txtBody.Text = _settings.emailDACHEConsentRequestedBody;
                        lblVariables.Text = "Use the following variables: #CONTRACTID# #CUSTOMERNAME# #DRIVERID# #DRIVERNAME#";
                        break;
                    }
            }
        }

        /// <summary>
        /// Mirrors _LoadEmail: it writes the controls into the _settings fields of the named
        /// template. A null or empty name writes nothing, and that is how the first selection
        /// change and the clearing in SetValues avoid saving into the wrong template.
        /// </summary>
        private void _SaveEmail(string name)
        {
            switch (name ?? "")
            {
                // Only this case and "Positive Test" store the checkbox, because they are the only
                // templates that _LoadEmail lets the user toggle.
                case "DPQ Complete":
                    {
                        _settings.dpqCompleteSendEmail = chkSend.Checked;
                        // SelectedId turns the dropdown selection back into the CompanyEmails id
                        // that _LoadEmail passed to SelectId.
                        _settings.dpqCompleteEmailFromId = ddlEmail.SelectedId();
                        _settings.dpqCompleteEmailSubject = txtSubject.Text;
                        _settings.dpqCompleteEmailBody = txtBody.Text;
                        break;
                    }

                case "Positive Test":
                    {
                        _settings.drugTestChangedSendEmail = chkSend.Checked;
                        _settings.drugTestChangedEmailFromId = ddlEmail.SelectedId();
                        _settings.drugTestChangedEmailSubject = txtSubject.Text;
                        _settings.drugTestChangedEmailBody = txtBody.Text;
                        break;
                    }

                // This case stores no send flag; the checkbox was forced to checked and has no
                // field to receive it.
                case "Drug Selection Summary":
                    {
                        _settings.emailDrugSelectionSummaryFromId = ddlEmail.SelectedId();
                        _settings.emailDrugSelectionSummarySubject = txtSubject.Text;
                        _settings.emailDrugSelectionSummaryBody = txtBody.Text;
                        break;
                    }

                case "Drug Selection Details":
                    {
                        _settings.emailDrugSelectionDetailsFromId = ddlEmail.SelectedId();
                        _settings.emailDrugSelectionDetailsSubject = txtSubject.Text;
                        _settings.emailDrugSelectionDetailsBody = txtBody.Text;
                        break;
                    }

                case "Application Submission":
                    {
                        _settings.emailWebAppSubmittedFromId = ddlEmail.SelectedId();
                        _settings.emailWebAppSubmittedSubject = txtSubject.Text;
                        _settings.emailWebAppSubmittedBody = txtBody.Text;
                        break;
                    }

                case "SPH Request":
                    {
                        _settings.emailSPHRequestFromId = ddlEmail.SelectedId();
                        _settings.emailSPHRequestSubject = txtSubject.Text;
                        _settings.emailSPHRequestBody = txtBody.Text;
                        break;
                    }

                case "SPH Response Review":
                    {
                        _settings.emailSPHResponseReviewFromId = ddlEmail.SelectedId();
                        _settings.emailSPHResponseReviewSubject = txtSubject.Text;
                        _settings.emailSPHResponseReviewBody = txtBody.Text;
                        break;
                    }

                case "Contract Services Changed":
                    {
                        _settings.emailContractServicesChangedFromId = ddlEmail.SelectedId();
                        _settings.emailContractServicesChangedSubject = txtSubject.Text;
                        _settings.emailContractServicesChangedBody = txtBody.Text;
                        break;
                    }

                // Must write the same fields that _LoadEmail reads for this name
                // (emailReassignDriver), or edits would be stored where they are never loaded
                // back.
                case "Driver Moved to Contract":
                    {
                        _settings.emailReassignDriverFromId = ddlEmail.SelectedId();
                        _settings.emailReassignDriverSubject = txtSubject.Text;
                        _settings.emailReassignDriverBody = txtBody.Text;
                        break;
                    }

                // Writes the emailReassignedDriver fields, matching the "Driver Signed Transfer"
                // case of _LoadEmail.
                case "Driver Signed Transfer":
                    {
                        _settings.emailReassignedDriverFromId = ddlEmail.SelectedId();
                        _settings.emailReassignedDriverSubject = txtSubject.Text;
                        _settings.emailReassignedDriverBody = txtBody.Text;
                        break;
                    }

                case "Drug Test Scheduled":
                    {
                        _settings.emailDrugTestScheduledFromId = ddlEmail.SelectedId();
                        _settings.emailDrugTestScheduledSubject = txtSubject.Text;
                        _settings.emailDrugTestScheduledBody = txtBody.Text;
                        break;
                    }

                case "Email Driver App Link":
                    {
                        _settings.emailDriverAppLinkFromId = ddlEmail.SelectedId();
                        _settings.emailDriverAppLinkSubject = txtSubject.Text;
                        _settings.emailDriverAppLinkBody = txtBody.Text;
                        break;
                    }

                case "New Driver":
                    {
                        _settings.emailNewDriverFromId = ddlEmail.SelectedId();
                        _settings.emailNewDriverSubject = txtSubject.Text;
                        _settings.emailNewDriverBody = txtBody.Text;
                        break;
                    }

                case "FMCSA Roadside Inspection Posted":
                    {
                        _settings.emailFMCSARoadsideInspPostedFromId = ddlEmail.SelectedId();
                        _settings.emailFMCSARoadsideInspPostedSubject = txtSubject.Text;
                        _settings.emailFMCSARoadsideInspPostedBody = txtBody.Text;
                        break;
                    }

                case "FMCSA Accident Posted":
                    {
                        _settings.emailFMCSAAccidentPostedFromId = ddlEmail.SelectedId();
                        _settings.emailFMCSAAccidentPostedSubject = txtSubject.Text;
                        _settings.emailFMCSAAccidentPostedBody = txtBody.Text;
                        break;
                    }

                case "FMCSA Safety Score Posted":
                    {
                        _settings.emailFMCSASSPostedFromId = ddlEmail.SelectedId();
                        _settings.emailFMCSASSPostedSubject = txtSubject.Text;
                        _settings.emailFMCSASSPostedBody = txtBody.Text;
                        break;
                    }

                case "Driver DACH Prohibited":
                    {
                        _settings.emailDACHProhibitedFromId = ddlEmail.SelectedId();
                        _settings.emailDACHProhibitedSubject = txtSubject.Text;
                        _settings.emailDACHProhibitedBody = txtBody.Text;
                        break;
                    }

                case "Driver DACH E-Consent Requested":
                    {
                        // The last case, like every case here, must stay paired with a case of the
                        // same name in _LoadEmail and an entry in lstTemplates.
                        _settings.emailDACHEConsentRequestedFromId = ddlEmail.SelectedId();
                        _settings.emailDACHEConsentRequestedSubject = txtSubject.Text;
                        _settings.emailDACHEConsentRequestedBody = txtBody.Text;
                        break;
                    }
            }
        }

        private void lblVariables_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Set by SetValues and null until then; every named case in _LoadEmail and _SaveEmail
        /// reads it, so SetValues must run before any template is selected.
        /// </summary>
        private Logic.CompanySettings _settings;
        // used when the user selects a new email, to save edits to the previous email
        private object _previousName;
    }
}
