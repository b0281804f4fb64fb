/*
 * Dialog form where the user picks an active drug randomizer profile and an as-of date, then
 * previews the "DrugPoolEligibilityReport". On Load, the profile combo box is filled from
 * DrugRandomizerProfile.ListActive and the date is set to today. The Print click reads both
 * controls, fills a ReportProcessQueue with them and shows that queue as a child of the MDI form.
 * The Print and Exit click handlers are attached in property setters, so they follow whichever
 * Button instance is assigned.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated()]
    public class DrugPoolEligibilityReportScreen : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer

        private System.ComponentModel.IContainer components;
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DrugPoolEligibilityReportScreen));
            ddlProfile = new HintedComboBox();
            dtDate = new System.Windows.Forms.DateTimePicker();
            btnPrint = new System.Windows.Forms.Button();
            btnExit = new System.Windows.Forms.Button();
            Label1 = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            SuspendLayout();
            // 
            // ddlProfile
            // 
            ddlProfile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlProfile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlProfile.FormattingEnabled = true;
            ddlProfile.Location = new System.Drawing.Point(90, 12);
            ddlProfile.Name = "ddlProfile";
            ddlProfile.Size = new System.Drawing.Size(248, 21);
            ddlProfile.Strict = true;
            ddlProfile.TabIndex = 0;
            // 
            // dtDate
            // 
            dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtDate.Location = new System.Drawing.Point(90, 39);
            dtDate.Name = "dtDate";
            dtDate.Size = new System.Drawing.Size(100, 20);
            dtDate.TabIndex = 1;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            btnPrint.Location = new System.Drawing.Point(182, 71);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 2;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(263, 71);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 3;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(72, 13);
            Label1.TabIndex = 4;
            Label1.Text = "Select Profile:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(22, 42);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(62, 13);
            Label2.TabIndex = 5;
            Label2.Text = "As Of Date:";
            // 
            // DrugPoolEligibilityReportScreen
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(350, 106);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(dtDate);
            Controls.Add(ddlProfile);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "DrugPoolEligibilityReportScreen";
            Text = "Drug Pool Eligibility Report";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual HintedComboBox ddlProfile { get; set; }
        internal virtual System.Windows.Forms.DateTimePicker dtDate { get; set; }
        internal virtual System.Windows.Forms.Button btnPrint
        {
            get
            {
                return _btnPrint;
            }

            // The old button's Click is unhooked before the new one is hooked, so reassigning the
            // button never leaves the handler on the old instance or attaches it twice.
            set
            {
                if (_btnPrint != null)
                    _btnPrint.Click -= btnPrint_Click;
                _btnPrint = value;
                if (_btnPrint != null)
                    _btnPrint.Click += btnPrint_Click;
            }
        }

        private System.Windows.Forms.Button _btnPrint;
        internal virtual System.Windows.Forms.Button btnExit
        {
            get
            {
                return _btnExit;
            }

            set
            {
                if (_btnExit != null)
                    _btnExit.Click -= btnExit_Click;
                _btnExit = value;
                if (_btnExit != null)
                    _btnExit.Click += btnExit_Click;
            }
        }

        private System.Windows.Forms.Button _btnExit;
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.Label Label2 { get; set; }
        public DrugPoolEligibilityReportScreen()
        {
            // Load is raised only when the form is shown, which is after InitializeComponent has
            // created the controls the handler uses.
            Load += DrugPoolEligibilityReportScreen_Load;
            InitializeComponent();
        }

        private void DrugPoolEligibilityReportScreen_Load(object sender, EventArgs e)
        {
            try
            {
                ddlProfile.Items.Clear();
                // Clearing first keeps a repeated Load from duplicating entries; each active
                // profile becomes a ListItem built from its Value and Key.
                ddlProfile.Items.AddRange(DrugRandomizerProfile.ListActive().Select(profile => new ListItem(profile.Value, profile.Key)).ToArray());
                dtDate.Value = DateAndTime.Today;
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to load contracts.", ex);
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                // A result of 0 is treated as no selection, so an error dialog is shown and
                // nothing is queued.
                int profile = ddlProfile.SelectedId();
                if (profile == 0)
                {
                    My.MyProject.Forms.MessageError.ShowDialog("Profile Required", "You must select a profile before printing.");
                    return;
                }

                var reportQueue = new ReportProcessQueue();
                reportQueue.SetReport_Name("DrugPoolEligibilityReport");
                reportQueue.SetReport_Setup(JR.CAMSReportingSetup);
                reportQueue.SetReport_CurrentUser(User.current.username);
                // The combo's displayed text goes along as ProfileName, while the numeric id is
                // passed separately as the DataID.
                reportQueue.SetReport_ExtraParams(new Dictionary<string, object>
                {
                    { "ProfileName", ddlProfile.Text }
                });

                reportQueue.SetReport_DataID(profile);
                // The picked date is rounded with RoundToDay(false) and then passed as a string
                // via Conversions.ToString.
                reportQueue.SetReport_StartDate(Conversions.ToString(dtDate.Value.RoundToDay(false)));
                reportQueue.SetReport_Preview(true);
                reportQueue.SetReport_ReturnObjectType(ReportProcessQueue.ReportResultsHandler.Results_ReportForm);
                reportQueue.ProcessReport();

                // ProcessReport runs first, and only then is the queue form attached to the MDI
                // parent and shown.
                reportQueue.MdiParent = My.MyProject.Forms.MDI;
                reportQueue.Show();
            }
            catch (Exception ex)
            {
                // Exceptions from any step, including building the report, show this message
                // instead of propagating out of the click handler.
                this.HandleException("Unable to print report.", ex);
            }
        }
    }
}
