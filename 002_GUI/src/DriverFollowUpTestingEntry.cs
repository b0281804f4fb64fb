/*
 * Edits one driver follow-up testing plan, stored as a row in DriverFollowUpTest, and shows that
 * driver's related drug and alcohol tests on a grid and their documents on a third tab. LoadItem
 * finds the plan by plan ID or by driver ID and fills the header fields. It then uses the driver
 * ID and contract ID it placed in the text boxes to fill the test grid through _RefreshGridView
 * and the documents control. SaveItem chooses between UPDATE and INSERT by whether txtID is empty.
 * After an insert it writes the new identity into txtID, so a later save on the same form updates
 * that row. The NotSaved flag is shared between these methods and the Exit button, which checks it
 * before closing.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [DesignerGenerated()]
    public class DriverFollowUpTestingEntry : System.Windows.Forms.Form
    {

        /// <summary>
        /// When true, the Exit button asks before closing. ClearForm, a successful SaveItem and a
        /// successful LoadItem all set it back to false.
        /// </summary>
        private bool NotSaved;
        public DriverFollowUpTestingEntry()
        {

            NotSaved = false;
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes base.Dispose run even if disposing the designer's component
            // container throws.
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

    

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new ComponentResourceManager(typeof(DriverFollowUpTestingEntry));
            var DataGridViewCellStyle1 = new DataGridViewCellStyle();
            var DataGridViewCellStyle2 = new DataGridViewCellStyle();
            var DataGridViewCellStyle3 = new DataGridViewCellStyle();
            var DataGridViewCellStyle4 = new DataGridViewCellStyle();
            var DataGridViewCellStyle5 = new DataGridViewCellStyle();
            var DataGridViewCellStyle6 = new DataGridViewCellStyle();
            txtDriverName = new TextBox();
            txtClient = new TextBox();
            txtContractID = new TextBox();
            txtID = new TextBox();
            dtPositiveTest = new DateTimePicker();
            Label2 = new Label();
            Label3 = new Label();
            Label4 = new Label();
            Label5 = new Label();
            Label6 = new Label();
            Label1 = new Label();
            txtDLStateNo = new TextBox();
            Label17 = new Label();
            txtDriverID = new TextBox();
            txtComplianceSpecialist = new TextBox();
            Label7 = new Label();
            txtFollowUpDrug = new TextBox();
            txtFollowUpAlcohol = new TextBox();
            txtSAP = new TextBox();
            Label8 = new Label();
            Label9 = new Label();
            Label10 = new Label();
            dtCompDate = new DateTimePicker();
            Label11 = new Label();
            chkComplete = new CheckBox();
            TabControl1 = new TabControl();
            TabPage1 = new TabPage();
            Label14 = new Label();
            dtDateReturnToDutyTest = new DateTimePicker();
            Label13 = new Label();
            txtEdited = new TextBox();
            Label12 = new Label();
            txtEntered = new TextBox();
            TabPage2 = new TabPage();
            gvDrugTests = new DataGridView();
            colId = new DataGridViewTextBoxColumn();
            colCollectionDate = new DataGridViewTextBoxColumn();
            colTestType = new DataGridViewTextBoxColumn();
            colBillable = new DataGridViewCheckBoxColumn();
            colStatus = new DataGridViewTextBoxColumn();
            colCompleted = new DataGridViewCheckBoxColumn();
            colCCF = new DataGridViewCheckBoxColumn();
            Column1 = new DataGridViewCheckBoxColumn();
            colTestResults = new DataGridViewCheckBoxColumn();
            colDueDate = new DataGridViewTextBoxColumn();
            colInvoice = new DataGridViewTextBoxColumn();
            colNotes = new DataGridViewTextBoxColumn();
            colEntered = new DataGridViewTextBoxColumn();
            colEdited = new DataGridViewTextBoxColumn();
            TabPage3 = new TabPage();
            docDriver = new DriverFollowUpDocuments();
            btnSave = new Button();
            btnExit = new Button();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            TabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)gvDrugTests).BeginInit();
            TabPage3.SuspendLayout();
            SuspendLayout();
            // 
            // txtDriverName
            // 
            txtDriverName.Enabled = false;
            txtDriverName.Location = new Point(132, 121);
            txtDriverName.Name = "txtDriverName";
            txtDriverName.Size = new Size(248, 20);
            txtDriverName.TabIndex = 119;
            // 
            // txtClient
            // 
            txtClient.Enabled = false;
            txtClient.Location = new Point(132, 43);
            txtClient.Name = "txtClient";
            txtClient.Size = new Size(248, 20);
            txtClient.TabIndex = 120;
            // 
            // txtContractID
            // 
            txtContractID.Enabled = false;
            txtContractID.Location = new Point(132, 69);
            txtContractID.Name = "txtContractID";
            txtContractID.Size = new Size(248, 20);
            txtContractID.TabIndex = 121;
            // 
            // txtID
            // 
            txtID.Enabled = false;
            txtID.Location = new Point(132, 17);
            txtID.Name = "txtID";
            txtID.Size = new Size(248, 20);
            txtID.TabIndex = 122;
            // 
            // dtPositiveTest
            // 
            dtPositiveTest.Format = DateTimePickerFormat.Short;
            dtPositiveTest.Location = new Point(653, 17);
            dtPositiveTest.Name = "dtPositiveTest";
            dtPositiveTest.Size = new Size(100, 20);
            dtPositiveTest.TabIndex = 123;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(57, 124);
            Label2.Name = "Label2";
            Label2.Size = new Size(69, 13);
            Label2.TabIndex = 124;
            Label2.Text = "Driver Name:";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(59, 46);
            Label3.Name = "Label3";
            Label3.Size = new Size(67, 13);
            Label3.TabIndex = 125;
            Label3.Text = "Client Name:";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new Point(62, 72);
            Label4.Name = "Label4";
            Label4.Size = new Size(64, 13);
            Label4.TabIndex = 126;
            Label4.Text = "Contract ID:";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new Point(105, 20);
            Label5.Name = "Label5";
            Label5.Size = new Size(21, 13);
            Label5.TabIndex = 127;
            Label5.Text = "ID:";
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new Point(512, 20);
            Label6.Name = "Label6";
            Label6.Size = new Size(135, 13);
            Label6.TabIndex = 128;
            Label6.Text = "Date of Positive Drug Test:";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(74, 98);
            Label1.Name = "Label1";
            Label1.Size = new Size(52, 13);
            Label1.TabIndex = 118;
            Label1.Text = "Driver ID:";
            // 
            // txtDLStateNo
            // 
            txtDLStateNo.Enabled = false;
            txtDLStateNo.Location = new Point(132, 173);
            txtDLStateNo.Name = "txtDLStateNo";
            txtDLStateNo.Size = new Size(248, 20);
            txtDLStateNo.TabIndex = 130;
            // 
            // Label17
            // 
            Label17.AutoSize = true;
            Label17.Location = new Point(52, 176);
            Label17.Name = "Label17";
            Label17.Size = new Size(74, 13);
            Label17.TabIndex = 129;
            Label17.Text = "DL State/No.:";
            // 
            // txtDriverID
            // 
            txtDriverID.Enabled = false;
            txtDriverID.Location = new Point(132, 95);
            txtDriverID.Name = "txtDriverID";
            txtDriverID.Size = new Size(100, 20);
            txtDriverID.TabIndex = 117;
            // 
            // txtComplianceSpecialist
            // 
            txtComplianceSpecialist.Enabled = false;
            txtComplianceSpecialist.Location = new Point(132, 147);
            txtComplianceSpecialist.Name = "txtComplianceSpecialist";
            txtComplianceSpecialist.Size = new Size(248, 20);
            txtComplianceSpecialist.TabIndex = 135;
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new Point(13, 150);
            Label7.Name = "Label7";
            Label7.Size = new Size(113, 13);
            Label7.TabIndex = 136;
            Label7.Text = "Compliance Specialist:";
            // 
            // txtFollowUpDrug
            // 
            txtFollowUpDrug.Location = new Point(653, 95);
            txtFollowUpDrug.Name = "txtFollowUpDrug";
            txtFollowUpDrug.Size = new Size(248, 20);
            txtFollowUpDrug.TabIndex = 137;
            // 
            // txtFollowUpAlcohol
            // 
            txtFollowUpAlcohol.Location = new Point(653, 121);
            txtFollowUpAlcohol.Name = "txtFollowUpAlcohol";
            txtFollowUpAlcohol.Size = new Size(248, 20);
            txtFollowUpAlcohol.TabIndex = 138;
            // 
            // txtSAP
            // 
            txtSAP.Location = new Point(653, 43);
            txtSAP.Name = "txtSAP";
            txtSAP.Size = new Size(248, 20);
            txtSAP.TabIndex = 139;
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new Point(446, 98);
            Label8.Name = "Label8";
            Label8.Size = new Size(201, 13);
            Label8.TabIndex = 140;
            Label8.Text = "Follow-Up Drug Tests Required Annually:";
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Location = new Point(434, 124);
            Label9.Name = "Label9";
            Label9.Size = new Size(213, 13);
            Label9.TabIndex = 141;
            Label9.Text = "Follow-Up Alcohol Tests Required Annually:";
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Location = new Point(463, 46);
            Label10.Name = "Label10";
            Label10.Size = new Size(184, 13);
            Label10.TabIndex = 142;
            Label10.Text = "Substance Abuse Professional (SAP):";
            // 
            // dtCompDate
            // 
            dtCompDate.Format = DateTimePickerFormat.Short;
            dtCompDate.Location = new Point(653, 147);
            dtCompDate.Name = "dtCompDate";
            dtCompDate.Size = new Size(100, 20);
            dtCompDate.TabIndex = 143;
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.Location = new Point(391, 150);
            Label11.Name = "Label11";
            Label11.Size = new Size(256, 13);
            Label11.TabIndex = 144;
            Label11.Text = "Follow-Up Testing Plan Anticipated Completion Date:";
            // 
            // chkComplete
            // 
            chkComplete.AutoSize = true;
            chkComplete.Location = new Point(579, 187);
            chkComplete.Name = "chkComplete";
            chkComplete.Size = new Size(188, 17);
            chkComplete.TabIndex = 145;
            chkComplete.Text = "Follow-Up Testing Plan Completed";
            chkComplete.UseVisualStyleBackColor = true;
            // 
            // TabControl1
            // 
            TabControl1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Controls.Add(TabPage3);
            TabControl1.Location = new Point(12, 41);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new Size(1101, 663);
            TabControl1.TabIndex = 146;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(Label14);
            TabPage1.Controls.Add(dtDateReturnToDutyTest);
            TabPage1.Controls.Add(Label13);
            TabPage1.Controls.Add(txtEdited);
            TabPage1.Controls.Add(Label12);
            TabPage1.Controls.Add(txtEntered);
            TabPage1.Controls.Add(txtID);
            TabPage1.Controls.Add(chkComplete);
            TabPage1.Controls.Add(txtDriverID);
            TabPage1.Controls.Add(dtCompDate);
            TabPage1.Controls.Add(Label17);
            TabPage1.Controls.Add(Label11);
            TabPage1.Controls.Add(txtDLStateNo);
            TabPage1.Controls.Add(txtFollowUpDrug);
            TabPage1.Controls.Add(Label1);
            TabPage1.Controls.Add(txtFollowUpAlcohol);
            TabPage1.Controls.Add(Label6);
            TabPage1.Controls.Add(txtSAP);
            TabPage1.Controls.Add(Label5);
            TabPage1.Controls.Add(Label8);
            TabPage1.Controls.Add(Label4);
            TabPage1.Controls.Add(Label9);
            TabPage1.Controls.Add(Label3);
            TabPage1.Controls.Add(Label10);
            TabPage1.Controls.Add(Label2);
            TabPage1.Controls.Add(txtComplianceSpecialist);
            TabPage1.Controls.Add(dtPositiveTest);
            TabPage1.Controls.Add(Label7);
            TabPage1.Controls.Add(txtContractID);
            TabPage1.Controls.Add(txtDriverName);
            TabPage1.Controls.Add(txtClient);
            TabPage1.Location = new Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new Padding(3);
            TabPage1.Size = new Size(1093, 637);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "Follow-Up Testing Plan";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // Label14
            // 
            Label14.AutoSize = true;
            Label14.Location = new Point(502, 72);
            Label14.Name = "Label14";
            Label14.Size = new Size(145, 13);
            Label14.TabIndex = 151;
            Label14.Text = "Date of Return-To-Duty Test:";
            // 
            // dtDateReturnToDutyTest
            // 
            dtDateReturnToDutyTest.Format = DateTimePickerFormat.Short;
            dtDateReturnToDutyTest.Location = new Point(653, 69);
            dtDateReturnToDutyTest.Name = "dtDateReturnToDutyTest";
            dtDateReturnToDutyTest.Size = new Size(100, 20);
            dtDateReturnToDutyTest.TabIndex = 150;
            // 
            // Label13
            // 
            Label13.AutoSize = true;
            Label13.Location = new Point(86, 257);
            Label13.Name = "Label13";
            Label13.Size = new Size(40, 13);
            Label13.TabIndex = 148;
            Label13.Text = "Edited:";
            // 
            // txtEdited
            // 
            txtEdited.Enabled = false;
            txtEdited.Location = new Point(132, 254);
            txtEdited.Name = "txtEdited";
            txtEdited.Size = new Size(248, 20);
            txtEdited.TabIndex = 149;
            // 
            // Label12
            // 
            Label12.AutoSize = true;
            Label12.Location = new Point(79, 231);
            Label12.Name = "Label12";
            Label12.Size = new Size(47, 13);
            Label12.TabIndex = 146;
            Label12.Text = "Entered:";
            // 
            // txtEntered
            // 
            txtEntered.Enabled = false;
            txtEntered.Location = new Point(132, 228);
            txtEntered.Name = "txtEntered";
            txtEntered.Size = new Size(248, 20);
            txtEntered.TabIndex = 147;
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(gvDrugTests);
            TabPage2.Location = new Point(4, 22);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new Padding(3);
            TabPage2.Size = new Size(1093, 637);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "Tests";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // gvDrugTests
            // 
            gvDrugTests.AllowUserToAddRows = false;
            gvDrugTests.AllowUserToDeleteRows = false;
            gvDrugTests.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvDrugTests.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvDrugTests.Columns.AddRange(new DataGridViewColumn[] { colId, colCollectionDate, colTestType, colBillable, colStatus, colCompleted, colCCF, Column1, colTestResults, colDueDate, colInvoice, colNotes, colEntered, colEdited });
            DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleCenter;
            DataGridViewCellStyle1.BackColor = SystemColors.Window;
            DataGridViewCellStyle1.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Regular, GraphicsUnit.Point, 0);
            DataGridViewCellStyle1.ForeColor = SystemColors.ControlText;
            DataGridViewCellStyle1.SelectionBackColor = SystemColors.Highlight;
            DataGridViewCellStyle1.SelectionForeColor = SystemColors.HighlightText;
            DataGridViewCellStyle1.WrapMode = DataGridViewTriState.False;
            gvDrugTests.DefaultCellStyle = DataGridViewCellStyle1;
            gvDrugTests.Location = new Point(3, 6);
            gvDrugTests.Name = "gvDrugTests";
            gvDrugTests.ReadOnly = true;
            gvDrugTests.Size = new Size(1084, 625);
            gvDrugTests.TabIndex = 15;
            gvDrugTests.CellContentClick += gvDrugTests_CellContentClick;
            gvDrugTests.CellDoubleClick += gvDrugTests_CellDoubleClick;
            // 
            // colId
            // 
            colId.HeaderText = "ID";
            colId.Name = "colId";
            colId.ReadOnly = true;
            // 
            // colCollectionDate
            // 
            DataGridViewCellStyle2.Format = "d";
            colCollectionDate.DefaultCellStyle = DataGridViewCellStyle2;
            colCollectionDate.HeaderText = "Collection Date";
            colCollectionDate.Name = "colCollectionDate";
            colCollectionDate.ReadOnly = true;
            // 
            // colTestType
            // 
            colTestType.HeaderText = "Test Type";
            colTestType.Name = "colTestType";
            colTestType.ReadOnly = true;
            // 
            // colBillable
            // 
            colBillable.HeaderText = "Billable";
            colBillable.Name = "colBillable";
            colBillable.ReadOnly = true;
            colBillable.Resizable = DataGridViewTriState.True;
            colBillable.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // colStatus
            // 
            colStatus.HeaderText = "Status";
            colStatus.Name = "colStatus";
            colStatus.ReadOnly = true;
            // 
            // colCompleted
            // 
            colCompleted.HeaderText = "Completed";
            colCompleted.Name = "colCompleted";
            colCompleted.ReadOnly = true;
            colCompleted.Resizable = DataGridViewTriState.True;
            colCompleted.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // colCCF
            // 
            colCCF.HeaderText = "CCF";
            colCCF.Name = "colCCF";
            colCCF.ReadOnly = true;
            colCCF.Resizable = DataGridViewTriState.True;
            colCCF.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // Column1
            // 
            Column1.HeaderText = "DPQ";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // colTestResults
            // 
            colTestResults.HeaderText = "Test Results";
            colTestResults.Name = "colTestResults";
            colTestResults.ReadOnly = true;
            colTestResults.Resizable = DataGridViewTriState.True;
            colTestResults.SortMode = DataGridViewColumnSortMode.Automatic;
            // 
            // colDueDate
            // 
            DataGridViewCellStyle3.Format = "d";
            colDueDate.DefaultCellStyle = DataGridViewCellStyle3;
            colDueDate.HeaderText = "Due Date";
            colDueDate.Name = "colDueDate";
            colDueDate.ReadOnly = true;
            // 
            // colInvoice
            // 
            colInvoice.HeaderText = "Invoice";
            colInvoice.Name = "colInvoice";
            colInvoice.ReadOnly = true;
            // 
            // colNotes
            // 
            DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleLeft;
            colNotes.DefaultCellStyle = DataGridViewCellStyle4;
            colNotes.HeaderText = "Notes";
            colNotes.MinimumWidth = 248;
            colNotes.Name = "colNotes";
            colNotes.ReadOnly = true;
            colNotes.Width = 248;
            // 
            // colEntered
            // 
            DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleLeft;
            colEntered.DefaultCellStyle = DataGridViewCellStyle5;
            colEntered.HeaderText = "Entered";
            colEntered.Name = "colEntered";
            colEntered.ReadOnly = true;
            // 
            // colEdited
            // 
            DataGridViewCellStyle6.Alignment = DataGridViewContentAlignment.MiddleLeft;
            colEdited.DefaultCellStyle = DataGridViewCellStyle6;
            colEdited.HeaderText = "Edited";
            colEdited.Name = "colEdited";
            colEdited.ReadOnly = true;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(docDriver);
            TabPage3.Location = new Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Size = new Size(1093, 637);
            TabPage3.TabIndex = 2;
            TabPage3.Text = "Documents";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // docDriver
            // 
            docDriver.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            docDriver.Location = new Point(3, 3);
            docDriver.Name = "docDriver";
            docDriver.Size = new Size(1087, 631);
            docDriver.TabIndex = 0;
            // 
            // btnSave
            // 
            btnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnSave.Location = new Point(953, 12);
            btnSave.Name = "btnSave";
            btnSave.Size = new Size(75, 23);
            btnSave.TabIndex = 147;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            btnSave.Click += btnSave_Click;
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExit.Location = new Point(1034, 12);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(75, 23);
            btnExit.TabIndex = 148;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            btnExit.Click += btnExit_Click;
            // 
            // DriverFollowUpTestingEntry
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1125, 716);
            Controls.Add(btnSave);
            Controls.Add(btnExit);
            Controls.Add(TabControl1);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "DriverFollowUpTestingEntry";
            Text = "Driver Follow Up Testing Entry/Edit";
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage1.PerformLayout();
            TabPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)gvDrugTests).EndInit();
            TabPage3.ResumeLayout(false);
            ResumeLayout(false);
        }

        internal virtual TextBox txtDriverName { get; set; }
        internal virtual TextBox txtClient { get; set; }
        internal virtual TextBox txtContractID { get; set; }
        internal virtual TextBox txtID { get; set; }
        internal virtual DateTimePicker dtPositiveTest { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual Label Label3 { get; set; }
        internal virtual Label Label4 { get; set; }
        internal virtual Label Label5 { get; set; }
        internal virtual Label Label6 { get; set; }
        internal virtual Label Label1 { get; set; }
        internal virtual TextBox txtDLStateNo { get; set; }
        internal virtual Label Label17 { get; set; }
        internal virtual TextBox txtDriverID { get; set; }
        internal virtual TextBox txtComplianceSpecialist { get; set; }
        internal virtual Label Label7 { get; set; }
        internal virtual TextBox txtFollowUpDrug { get; set; }
        internal virtual TextBox txtFollowUpAlcohol { get; set; }
        internal virtual TextBox txtSAP { get; set; }
        internal virtual Label Label8 { get; set; }
        internal virtual Label Label9 { get; set; }
        internal virtual Label Label10 { get; set; }
        internal virtual DateTimePicker dtCompDate { get; set; }
        internal virtual Label Label11 { get; set; }
        internal virtual CheckBox chkComplete { get; set; }
        internal virtual TabControl TabControl1 { get; set; }
        internal virtual TabPage TabPage1 { get; set; }
        internal virtual TabPage TabPage2 { get; set; }
        internal virtual TabPage TabPage3 { get; set; }
        internal virtual Button btnSave { get; set; }

        internal virtual Button btnExit { get; set; }

        internal virtual Label Label13 { get; set; }
        internal virtual TextBox txtEdited { get; set; }
        internal virtual Label Label12 { get; set; }
        internal virtual TextBox txtEntered { get; set; }
        internal virtual DataGridView gvDrugTests { get; set; }

        /// <summary>
        /// The grid adds rows by position, so the column order in the AddRange call in
        /// InitializeComponent must match the object array built in _RefreshGridView. Reordering
        /// either one puts values under the wrong headers.
        /// </summary>
        internal virtual DataGridViewTextBoxColumn colId { get; set; }
        internal virtual DataGridViewTextBoxColumn colCollectionDate { get; set; }
        internal virtual DataGridViewTextBoxColumn colTestType { get; set; }
        internal virtual DataGridViewCheckBoxColumn colBillable { get; set; }
        internal virtual DataGridViewTextBoxColumn colStatus { get; set; }
        internal virtual DataGridViewCheckBoxColumn colCompleted { get; set; }
        internal virtual DataGridViewCheckBoxColumn colCCF { get; set; }
        /// <summary>
        /// This is the column headed DPQ, at index 7, filled from the DPQ field.
        /// </summary>
        internal virtual DataGridViewCheckBoxColumn Column1 { get; set; }
        internal virtual DataGridViewCheckBoxColumn colTestResults { get; set; }
        internal virtual DataGridViewTextBoxColumn colDueDate { get; set; }
        internal virtual DataGridViewTextBoxColumn colInvoice { get; set; }
        internal virtual DataGridViewTextBoxColumn colNotes { get; set; }
        internal virtual DataGridViewTextBoxColumn colEntered { get; set; }
        internal virtual DataGridViewTextBoxColumn colEdited { get; set; }
        internal virtual Label Label14 { get; set; }
        internal virtual DateTimePicker dtDateReturnToDutyTest { get; set; }
        /// <summary>
        /// This control is filled only at the end of LoadItem, with the driver and contract IDs
        /// read into the text boxes.
        /// </summary>
        internal virtual DriverFollowUpDocuments docDriver { get; set; }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // Starting at No means the form closes at once when NotSaved is false, with no prompt.
            DialogResult PromptResult;
            PromptResult = DialogResult.No;
            if (NotSaved == true)
            {
                // MsgBoxResult and DialogResult share numeric values for Yes (6), No (7) and
                // Cancel (2), so the cast keeps the user's choice.
                PromptResult = (DialogResult)Interaction.MsgBox("You have not saved your changes, would you like to save them now?", MsgBoxStyle.YesNoCancel, "Item Not Saved");
            }

            // If they select yes, run the save code
            if (PromptResult == DialogResult.Yes)
            {
                // After a Yes the form stays open. A second Exit click then finds NotSaved false
                // and closes it.
                SaveItem();

                //Otherwise if the answer is no, exit the form
            }
            else if (PromptResult == DialogResult.No)
            {
                Close();
            }
            // Otherwise, if the answer is cancel, don't do anything.
        }

        /// <summary>
        /// Returns every field to an empty state, including the grid, which is reloaded for driver
        /// ID 0.
        /// </summary>
        private void ClearForm()
        {
            txtID.Text = "";
            txtClient.Text = "";
            txtContractID.Text = "";
            txtDriverID.Text = "";
            txtDriverName.Text = "";
            txtComplianceSpecialist.Text = "";
            txtDLStateNo.Text = "";
            // This is the same fixed date LoadItem assigns when ReturnToDutyTestDate is null. It
            // reads the same whether parsed month-first or day-first.
            dtPositiveTest.Value = Conversions.ToDate("9/9/9998");
            txtSAP.Text = "";
            dtDateReturnToDutyTest.Value = Conversions.ToDate("9/9/9998");
            txtFollowUpDrug.Text = "";
            txtFollowUpAlcohol.Text = "";
            dtCompDate.Value = Conversions.ToDate("9/9/9998");
            chkComplete.Checked = false;
            txtEntered.Text = "";
            txtEdited.Text = "";
            _RefreshGridView(0);
            NotSaved = false;
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            SaveItem();
        }

        /// <summary>
        /// Writes the form's plan fields to DriverFollowUpTest on one connection opened here and
        /// closed in the finally block. Errors are reported through HandleException and leave
        /// NotSaved unchanged.
        /// </summary>
        public void SaveItem()
        {
            var cmd = new SqlCommand();
            string sQuery;
            var con = new SqlConnection(Logic.Database.ConnectionString);
            try
            {
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                //Save command
                cmd.Connection = con;

                // Open Connection
                con.Open();
                // A binary comparison is used, so only a truly empty txtID counts as a new record.
                // Any other text, even spaces, takes the UPDATE path.
                if (Operators.CompareString(txtID.Text, "", false) != 0)
                {
                    // The UPDATE sets EditedDate from the server clock and leaves DriverID and the
                    // Entered fields as stored.
                    sQuery = "UPDATE DriverFollowUpTest SET PositiveTestDate=@PositiveTestDate, SAP=@SAP, ReturnToDutyTestDate=@ReturnToDutyTestDate,FollowUpDrug=@FollowUpDrug, FollowUpAlcohol=@FollowUpAlcohol, FollowUpCompDate=@FollowUpCompDate, FollowUpComplete=@FollowUpComplete, EditedDate=GETDATE(), EditedBy=@EditedBy WHERE ID=@ID";
                    cmd.Parameters.Add("ID", SqlDbType.BigInt).Value = txtID.Text;
                    cmd.CommandText = sQuery;
                }
                else
                {
                    // If item is new, we require getting the new ID, so we return the new ID from the insert command
                    sQuery = @"INSERT INTO DriverFollowUpTest (DriverID, PositiveTestDate,SAP,ReturnToDutyTestDate,FollowUpDrug,FollowUpAlcohol,FollowUpCompDate,FollowUpComplete, EnteredDate, EnteredBy, EditedDate, EditedBy)
                        VALUES(@DriverID, @PositiveTestDate,@SAP,@ReturnToDutyTestDate,@FollowUpDrug,@FollowUpAlcohol,@FollowUpCompDate,@FollowUpComplete, GETDATE(), @EditedBy, GETDATE(), @EditedBy);SELECT scope_identity();";
                    cmd.CommandText = sQuery;
                }

                // These parameters are added for both statements. In the INSERT, @EditedBy fills
                // both EnteredBy and EditedBy, while EnteredDate and EditedDate both come from
                // GETDATE().
                cmd.Parameters.Add("@DriverID", SqlDbType.BigInt).Value = txtDriverID.Text;
                cmd.Parameters.Add("@PositiveTestDate", SqlDbType.DateTime).Value = dtPositiveTest.Value;
                cmd.Parameters.Add("@SAP", SqlDbType.VarChar).Value = txtSAP.Text;
                cmd.Parameters.Add("@ReturnToDutyTestDate", SqlDbType.DateTime).Value = dtDateReturnToDutyTest.Value;
                cmd.Parameters.Add("@FollowUpDrug", SqlDbType.VarChar).Value = txtFollowUpDrug.Text;
                cmd.Parameters.Add("@FollowUpAlcohol", SqlDbType.VarChar).Value = txtFollowUpAlcohol.Text;
                // Unlike the other two dates, this one is sent as SqlDbType.Date, so its time of
                // day is not stored.
                cmd.Parameters.Add("@FollowUpCompDate", SqlDbType.Date).Value = dtCompDate.Value;
                cmd.Parameters.Add("@FollowUpComplete", SqlDbType.Bit).Value = chkComplete.Checked;
                cmd.Parameters.Add("@EditedBy", SqlDbType.VarChar).Value = Logic.User.current.username;
                // The same empty test as above chooses how to execute. For example, a new record
                // that receives identity 57 sets txtID to "57", and the next Save runs UPDATE ...
                // WHERE ID=57.
                if (Operators.CompareString(txtID.Text, "", false) != 0)
                    cmd.ExecuteNonQuery();
                else
                    txtID.Text = Conversions.ToString(cmd.ExecuteScalar());
                // These two resets run only if every statement above succeeded.
                NotSaved = false;
                System.Windows.Forms.Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("Error saving Follow Up Test.", ex);
            }

            finally
            {
                // This runs on both success and failure. Closing a SqlConnection that never opened
                // does nothing.
                con.Close();
            }
        }

        /// <summary>
        /// Pass a nonzero ID to load a plan by its ID, or pass 0 and a nonzero DriverID to load a
        /// driver who may not have a plan yet. A zero argument switches off its half of the WHERE
        /// clause. For example, LoadItem(0, 42) matches rows for driver 42.
        /// </summary>
        public void LoadItem(long ID, long DriverID)
        {
            var cmd = new SqlCommand();
            SqlDataReader dr;
            var con = new SqlConnection(Logic.Database.ConnectionString);
            string sQuery = "";
            try
            {
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                cmd.Connection = con;

                //Open Connection
                con.Open();

                //Select record based on passed ID
                sQuery = @"SELECT FUT.ID,C.Name AS ClientName,SC.ID AS ContractID,D.ID AS DriverID,D.LastName,D.FirstName,D.MiddleName,D.DLState,D.DLNumber,E.LastName + ', ' + E.FirstName AS Specialist, FUT.PositiveTestDate,FUT.SAP,FUT.FollowUpDrug,FUT.FollowUpAlcohol,FUT.FOllowUpCompDate,FUT.FollowUpComplete,FUT.EnteredBy,FUT.EnteredDate,FUT.EditedBy,FUT.EditedDate,FUT.ReturnToDutyTestDate
                        FROM Driver D LEFT JOIN DriverFollowUpTest FUT ON D.ID=FUT.DriverID LEFT JOIN ServiceContract SC ON D.ContractID=SC.ID LEFT JOIN Customer C ON SC.CustomerID=C.ID LEFT JOIN ContractLoad CL ON SC.ID=CL.ContractID LEFT JOIN Employee E ON CL.ContractSpecialistID=E.ID
                        WHERE (@ID<>0 AND FUT.ID=@ID) OR (@DriverID<>0 AND D.ID=@DriverID)";
                // Both parameters are always sent because the query text references both, even
                // when one of them is 0.
                cmd.Parameters.Add("@ID", SqlDbType.BigInt).Value = ID;
                cmd.Parameters.Add("@DriverID", SqlDbType.BigInt).Value = DriverID;
                cmd.CommandText = sQuery;
                // Only the first row is read. The left joins to DriverFollowUpTest and
                // ContractLoad can return several rows for one driver, and with no ORDER BY, which
                // row comes first is not fixed.
                dr = cmd.ExecuteReader();

                // Read the record
                if (dr.Read())
                {
                    txtClient.Text = Conversions.ToString(dr["ClientName"]);
                    txtContractID.Text = Conversions.ToString(dr["ContractID"]);
                    txtDriverID.Text = Conversions.ToString(dr["DriverID"]);
                    // The result has the form "Last, First". The middle name is selected but not
                    // shown.
                    txtDriverName.Text = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(dr["LastName"], ", "), dr["FirstName"]));
                    txtComplianceSpecialist.Text = Conversions.ToString(dr["Specialist"]);
                    txtDLStateNo.Text = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(dr["DLState"], " "), dr["DlNumber"]));

                    // May not have a FollowUpTest ID
                    if (dr["ID"] != DBNull.Value)
                    {
                        txtID.Text = Conversions.ToString(dr["ID"]);
                        dtPositiveTest.Value = Conversions.ToDate(dr["PositiveTestDate"]);
                        txtSAP.Text = Conversions.ToString(dr["SAP"]);
                        if (dr["ReturnToDutyTestDate"] != DBNull.Value)
                            dtDateReturnToDutyTest.Value = Conversions.ToDate(dr["ReturnToDutyTestDate"]);
                        else
                        {
                            dtDateReturnToDutyTest.Value = Conversions.ToDate("9/9/9998");
                        }

                        txtFollowUpDrug.Text = Conversions.ToString(dr["FollowUpDrug"]);
                        txtFollowUpAlcohol.Text = Conversions.ToString(dr["FollowUpAlcohol"]);
                        dtCompDate.Value = Conversions.ToDate(dr["FollowUpCompDate"]);
                        chkComplete.Checked = Conversions.ToBoolean(dr["FollowUpComplete"]);
                        // Both audit fields are shown as "user - date".
                        txtEntered.Text = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(dr["EnteredBy"], " - "), dr["EnteredDate"]));
                        txtEdited.Text = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(dr["EditedBy"], " - "), dr["EditedDate"]));
                    }
                }

                // Close Reader
                dr.Close();
                // The test grid is filled with the driver ID read from the record, not the
                // DriverID argument.
                _RefreshGridView(Conversions.ToLong(txtDriverID.Text));
                // By this point txtDriverID and txtContractID must hold numbers. If either is
                // empty, for example because no row was read, the conversion throws and the catch
                // below reports the error.
                docDriver.LoadDocuments(Conversions.ToLong(txtDriverID.Text), Conversions.ToLong(txtContractID.Text));
                NotSaved = false;
                System.Windows.Forms.Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading Follow Up Testing.", ex);
            }

            finally
            {
                // Close Connection
                con.Close();
            }
        }

        /// <summary>
        /// Rebuilds the test grid from DrugAlcoholTest for one driver, showing only follow-up or
        /// return-to-duty test types and tests whose status contains "Positive". The newest
        /// TestDate comes first, with ties ordered by test ID.
        /// </summary>
        public void _RefreshGridView(long DriverID)
        {
            try
            {
                // Rows are cleared before the query runs, so a refresh replaces the grid instead
                // of appending to it. If the query fails, the grid stays empty.
                gvDrugTests.Rows.Clear();
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor;
                using (var con = new SqlConnection(Logic.Database.ConnectionString))
                {
                    con.Open();
                    gvDrugTests.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells;
                    gvDrugTests.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells;
                    gvDrugTests.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    // Because of the OR in the filter, a positive test of any type is listed, even
                    // when its type matches neither name pattern.
                    var sql = new SqlCommand("SELECT test.*, type.Name TestType\r\n                    FROM DrugAlcoholTest test LEFT JOIN DrugAlcoholTestType type ON test.TestTypeID=type.ID\r\n                    WHERE DriverID=@DriverID\r\n                    AND ((type.Name LIKE '%Follow UP%' OR type.Name LIKE '%Return to Duty%') \r\n                    OR (test.Status LIKE '%Positive%'))\r\n                    ORDER BY TestDate DESC, test.ID", con);
                    sql.Parameters.AddRange(new[] { new SqlParameter("DriverID", DriverID) });

                    SqlDataReader dr = sql.ExecuteReader();
                    while (dr.Read())
                    {
                        // The Entered and Edited columns are built as "user - date", the same way
                        // LoadItem builds the plan's audit fields.
                        object entered = Operators.ConcatenateObject(Operators.ConcatenateObject(dr["EnteredBy"], " - "), dr["EnteredDate"]);
                        object edited = Operators.ConcatenateObject(Operators.ConcatenateObject(dr["EditedBy"], " - "), dr["EditedDate"]);
                        // The positions in this array follow the grid's column order. Index 0 is
                        // the test ID, which the double-click handler reads back.
                        object[] row = new object[] { dr["ID"], dr["TestDate"], dr["TestType"], dr["Billable"], dr["Status"], dr["Completed"], dr["CCF"], dr["DPQ"], dr["Results"], dr["DueDate"], dr["InvoiceID"], dr["Notes"], entered, edited };
                        gvDrugTests.Rows.Add(row);
                    }

                    gvDrugTests.AutoResizeCells(true);
                    gvDrugTests.AutoResizeColumns();
                    dr.Close();
                }
                System.Windows.Forms.Cursor.Current = Cursors.Default;
            }
            catch (Exception ex)
            {
                // Grid errors are shown as the full exception text in a message box, not through
                // HandleException as the other methods do.
                MessageBox.Show(ex.ToString());
            }
        }

        private void gvDrugTests_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {
        }

        private void gvDrugTests_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // A double-click on the column header row gives a RowIndex of -1 and is ignored.
            if (e.RowIndex<0)
        return;
    
            try
            {
                DataGridViewRow row = gvDrugTests.Rows[e.RowIndex];
                // The first cell holds the test ID from dr["ID"]. A DBNull in it becomes 0.
                int id = Conversions.ToInteger(Interaction.IIf(row.Cells[0].Value == DBNull.Value, 0, row.Cells[0].Value));
                // The test entry form is shown modally over this form's parent first, and only
                // then asked to load the selected test by its ID.
                My.MyProject.Forms.DrugAndAlcoholTestEntry_OBDAVIO.ShowModal(ParentForm);
                My.MyProject.Forms.DrugAndAlcoholTestEntry_OBDAVIO.LoadById(id);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening Test.", ex);
            }
        }
    }
}
