/*
 * Lets the user choose one specialist or all of them, a visit date range and two output flags,
 * then previews the client management new report. The constructor lays out the controls and then
 * applies the current user's permissions, which may lock Hide Pricing on. On load, the start date
 * is set to the first day of the current quarter, and the specialist list is filled with an
 * all-specialists entry on top. Print hands the dates, the selected id and the pricing and export
 * flags to a report queue, processes it and shows it inside the MDI window.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class ClientManagementNewReportScreen : Form
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ClientManagementNewReportScreen));
            chkExport = new CheckBox();
            Label3 = new Label();
            Label2 = new Label();
            btnExit = new Button();
            btnPrint = new Button();
            chkHidePricing = new CheckBox();
            dtVisitEnd = new DateTimePicker();
            dtVisitStart = new DateTimePicker();
            Label1 = new Label();
            ddlSpecialist = new HintedComboBox();
            SuspendLayout();
            // 
            // chkExport
            // 
            chkExport.AutoSize = true;
            chkExport.Location = new Point(136, 87);
            chkExport.Name = "chkExport";
            chkExport.Size = new Size(95, 17);
            chkExport.TabIndex = 41;
            chkExport.Text = "Export Friendly";
            chkExport.UseVisualStyleBackColor = true;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(185, 38);
            Label3.Name = "Label3";
            Label3.Size = new Size(16, 13);
            Label3.TabIndex = 37;
            Label3.Text = "to";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(37, 38);
            Label2.Name = "Label2";
            Label2.Size = new Size(33, 13);
            Label2.TabIndex = 36;
            Label2.Text = "Date:";
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(271, 130);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 35;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnPrint.Location = new System.Drawing.Point(190, 130);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 34;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // chkHidePricing
            // 
            chkHidePricing.AutoSize = true;
            chkHidePricing.Checked = true;
            chkHidePricing.CheckState = CheckState.Checked;
            chkHidePricing.Location = new System.Drawing.Point(37, 87);
            chkHidePricing.Name = "chkHidePricing";
            chkHidePricing.Size = new System.Drawing.Size(83, 17);
            chkHidePricing.TabIndex = 32;
            chkHidePricing.Text = "Hide Pricing";
            chkHidePricing.UseVisualStyleBackColor = true;
            // 
            // dtVisitEnd
            // 
            dtVisitEnd.Format = DateTimePickerFormat.Short;
            dtVisitEnd.Location = new System.Drawing.Point(207, 35);
            dtVisitEnd.Name = "dtVisitEnd";
            dtVisitEnd.Size = new System.Drawing.Size(100, 20);
            dtVisitEnd.TabIndex = 31;
            // 
            // dtVisitStart
            // 
            dtVisitStart.Format = DateTimePickerFormat.Short;
            dtVisitStart.Location = new System.Drawing.Point(75, 35);
            dtVisitStart.Name = "dtVisitStart";
            dtVisitStart.Size = new System.Drawing.Size(100, 20);
            dtVisitStart.TabIndex = 30;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(13, 11);
            Label1.Name = "Label1";
            Label1.Size = new Size(55, 13);
            Label1.TabIndex = 43;
            Label1.Text = "Specialist:";
            // 
            // ddlSpecialist
            // 
            ddlSpecialist.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlSpecialist.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlSpecialist.FormattingEnabled = true;
            ddlSpecialist.Location = new Point(75, 8);
            ddlSpecialist.Name = "ddlSpecialist";
            ddlSpecialist.Size = new Size(248, 21);
            ddlSpecialist.Strict = true;
            ddlSpecialist.TabIndex = 42;
            // 
            // ClientManagementNewReportScreen
            // 
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(358, 165);
            Controls.Add(Label1);
            Controls.Add(ddlSpecialist);
            Controls.Add(chkExport);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(chkHidePricing);
            Controls.Add(dtVisitEnd);
            Controls.Add(dtVisitStart);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "ClientManagementNewReportScreen";
            Text = "Client Management New Report Screen";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual CheckBox chkExport { get; set; }
        internal virtual Label Label3 { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual Button btnExit
        {
            get => _btnExit;
            set
            {
                if (_btnExit is not null)
                    _btnExit.Click -= btnExit_Click;
                _btnExit = value;
                if (_btnExit is not null)
                    _btnExit.Click += btnExit_Click;
            }
        }

        private Button _btnExit;
        internal virtual Button btnPrint
        {
            get => _btnPrint;
            set
            {
                if (_btnPrint is not null)
                    _btnPrint.Click -= btnPrint_Click;
                _btnPrint = value;
                if (_btnPrint is not null)
                    _btnPrint.Click += btnPrint_Click;
            }
        }

        private Button _btnPrint;
        internal virtual CheckBox chkHidePricing { get; set; }
        internal virtual DateTimePicker dtVisitEnd { get; set; }
        internal virtual DateTimePicker dtVisitStart { get; set; }
        internal virtual Label Label1 { get; set; }
        internal virtual HintedComboBox ddlSpecialist { get; set; }

        /// <summary>
        /// Users without the financial-info report permission get Hide Pricing forced on and
        /// disabled, so the HidePricing parameter is always true for them. Users with the
        /// permission get the box enabled and keep its current state, which starts checked.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            if ((permFunc("Report - Client Management Report with Financial Info")))
                chkHidePricing.Enabled = true;
            else
            {
                chkHidePricing.Checked = true;
                chkHidePricing.Enabled = false;
            }
        }

        public ClientManagementNewReportScreen()
        {
            Load += new EventHandler(Me_Load);
            InitializeComponent();
            // This must run after InitializeComponent because it uses chkHidePricing, which does
            // not exist before then.
            Func<string, bool> permFunc = Logic.User.current.GeneratePermissionFunc();
            UpdatePerPermissions(permFunc);
        }

        private void Me_Load(object sender, EventArgs e)
        {
            var today = DateAndTime.Today;
            // Computes the zero-based quarter from the month. For May, (5 - 1) / 3.0 = 1.33, which
            // floors to 1, so the quarter's first month is 1 * 3 + 1 = 4 and the start date
            // becomes April 1.
            double qtr = System.Math.Floor(Conversion.Int(today.Month - 1) / 3.0d);
            double firstMonthOfQuarter = qtr * 3d + 1d;
            dtVisitStart.Value = new DateTime(today.Year, (int)System.Math.Round(firstMonthOfQuarter), 1);
            try
            {
                ddlSpecialist.Items.Clear();
                // The all-specialists entry with id 0 is placed ahead of the real specialists.
                // Selecting index 0 makes it the default, so Print sends id 0 unless the user
                // picks someone.
                ddlSpecialist.Items.AddRange(new[] { new ListItem("*** All Specialists ***", 0) }.Concat(Logic.User.ListContractSpecialists().Select(specialist => new ListItem(specialist.Value, specialist.Key))).ToArray());
                ddlSpecialist.SelectedIndex = 0;
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading specialists.", ex);
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                var extraParams = new Dictionary<string, object>() { { "HidePricing", chkHidePricing.Checked } };
                var ReportQueue = new ReportProcessQueue();
                ReportQueue.SetReport_Name("ClientMgmtNewReport");
                ReportQueue.SetReport_Setup(JR.CAMSReportingSetup);
                // Only the date part of each picker is sent, converted to a string with the Visual
                // Basic conversion rules.
                ReportQueue.SetReport_StartDate(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtVisitStart.Value.Date));
                ReportQueue.SetReport_EndDate(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(dtVisitEnd.Value.Date));
                ReportQueue.SetReport_DataID(ddlSpecialist.SelectedId());
                ReportQueue.SetReport_ExtraParams(extraParams);
                // The export flag comes straight from the Export Friendly box, while HidePricing
                // travels in the extra parameters set above.
                ReportQueue.SetReport_Export(chkExport.Checked);
                ReportQueue.SetReport_Preview(true);
                ReportQueue.SetReport_ReturnObjectType(2);
                ReportQueue.ProcessReport();
                ReportQueue.MdiParent = GUI.My.MyProject.Forms.MDI;
                ReportQueue.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing report", ex);
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
