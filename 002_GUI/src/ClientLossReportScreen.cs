/*
 * Lets the user pick a contract specialist and opens a client loss report preview for that
 * specialist. When the form loads, the combo box is filled with the contract specialists from
 * Employee. Print packs the chosen specialist's id and the box's text into a report queue, runs it
 * and shows the queue window inside the main MDI window. Errors while loading or printing go to
 * HandleException with a message instead of being thrown.
 */
using System;
using Logic;
using Microsoft.VisualBasic;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using System.Data;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class ClientLossReportScreen : Form
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes sure the base form is still disposed even if disposing the
            // component container throws.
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
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ClientLossReportScreen));
            ddlSpecialists = new HintedComboBox();
            Label1 = new System.Windows.Forms.Label();
            btnPrint = new System.Windows.Forms.Button();
            btnExit = new System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // ddlSpecialists
            // 
            ddlSpecialists.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlSpecialists.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlSpecialists.FormattingEnabled = true;
            ddlSpecialists.Location = new System.Drawing.Point(73, 12);
            ddlSpecialists.Name = "ddlSpecialists";
            ddlSpecialists.Size = new System.Drawing.Size(248, 21);
            ddlSpecialists.Strict = true;
            ddlSpecialists.TabIndex = 0;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(55, 13);
            Label1.TabIndex = 1;
            Label1.Text = "Specialist:";
            // 
            // btnPrint
            // 
            btnPrint.Location = new System.Drawing.Point(165, 39);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 2;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Location = new System.Drawing.Point(246, 39);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 3;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // ClientLossReportScreen
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(333, 74);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(Label1);
            Controls.Add(ddlSpecialists);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            MinimumSize = new System.Drawing.Size(349, 113);
            Name = "ClientLossReportScreen";
            Text = "Client Loss Report";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual HintedComboBox ddlSpecialists { get; set; }
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        /// <summary>
        /// Setting this property moves the Click handler that runs btnPrint_Click onto the new
        /// button. The assignment in InitializeComponent is what wires up the Print click.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnPrint
        {
            get => _btnPrint;
            set
            {
                if (_btnPrint is not null)
                    _btnPrint.Click -= (s, e) => btnPrint_Click();
                _btnPrint = value;
                if (_btnPrint is not null)
                    _btnPrint.Click += (s, e) => btnPrint_Click();
            }
        }

        private System.Windows.Forms.Button _btnPrint;
        internal virtual System.Windows.Forms.Button btnExit
        {
            get => _btnExit;
            set
            {
                if (_btnExit is not null)
                    _btnExit.Click -= (s, e) => btnExit_Click();
                _btnExit = value;
                if (_btnExit is not null)
                    _btnExit.Click += (s, e) => btnExit_Click();
            }
        }

        private System.Windows.Forms.Button _btnExit;

        private void ClientLossReportScreen_Load()
        {
            {
                var withBlock = ddlSpecialists;
                try
                {
                    withBlock.Items.Clear();
                    // Each specialist pair becomes a ListItem with the value as display text and
                    // the key as the id that SelectedId later returns. Clearing the list first
                    // keeps a repeated load from doubling it.
                    withBlock.Items.AddRange(Enumerable.Select(Employee.ListContractSpecialists(), s => new ListItem(s.Value, s.Key)).ToArray());
                }
                catch (Exception ex)
                {
                    this.HandleException("Unable to load specialists.", ex);
                }
            }
        }

        public ClientLossReportScreen()
        {
            // Load is subscribed before InitializeComponent runs, but the list is only filled when
            // the form is about to be shown, by which point every control exists.
            Load += (s, e) => ClientLossReportScreen_Load();
            InitializeComponent();
        }

        private void btnExit_Click()
        {
            Close();
        }

        private void btnPrint_Click()
        {
            try
            {
                var ReportQueue = new ReportProcessQueue();
                ReportQueue.SetReport_Name("ClientLossReport");
                ReportQueue.SetReport_Setup(JR.CAMSReportingSetup);
                ReportQueue.SetReport_DataID(ddlSpecialists.SelectedId());
                // FilterText carries the specialist text as typed or selected in the box,
                // alongside the id set just above.
                ReportQueue.SetReport_ExtraParams(new Dictionary<string, object>() { { "FilterText", ddlSpecialists.Text } });
                ReportQueue.SetReport_Preview(true);
                ReportQueue.SetReport_ReturnObjectType(2);
                // The report is processed before the queue form is given its MDI parent and shown.
                ReportQueue.ProcessReport();
                ReportQueue.MdiParent = GUI.My.MyProject.Forms.MDI;
                ReportQueue.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error generating report.", ex);
            }
        }
    }
}
