namespace GUI
{
    partial class DriverAnnualReviewForm
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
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

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DriverAnnualReviewForm));
            this.Label3 = new System.Windows.Forms.Label();
            this.txtId = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.ddlContract = new HintedComboBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.txtLicenseStatus = new System.Windows.Forms.TextBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.txtLicenseExpire = new System.Windows.Forms.TextBox();
            this.Label6 = new System.Windows.Forms.Label();
            this.txtMCStatus = new System.Windows.Forms.TextBox();
            this.Label7 = new System.Windows.Forms.Label();
            this.txtMCExpire = new System.Windows.Forms.TextBox();
            this.Label8 = new System.Windows.Forms.Label();
            this.txtViolations = new System.Windows.Forms.TextBox();
            this.lblAck = new System.Windows.Forms.Label();
            this.chkMeets = new System.Windows.Forms.CheckBox();
            this.chkDQ = new System.Windows.Forms.CheckBox();
            this.chkNotSafe = new System.Windows.Forms.CheckBox();
            this.Label10 = new System.Windows.Forms.Label();
            this.txtReviewedBy = new System.Windows.Forms.TextBox();
            this.btnExit = new System.Windows.Forms.Button();
            this.btnComplete = new System.Windows.Forms.Button();
            this.Label11 = new System.Windows.Forms.Label();
            this.txtDriverID = new System.Windows.Forms.TextBox();
            this.txtDriverName = new System.Windows.Forms.TextBox();
            this.Label12 = new System.Windows.Forms.Label();
            this.txtReviewDate = new System.Windows.Forms.TextBox();
            this.Label9 = new System.Windows.Forms.Label();
            this.txtReviewedByTitle = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(140, 15);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(21, 13);
            this.Label3.TabIndex = 11;
            this.Label3.Text = "ID:";
            // 
            // txtId
            // 
            this.txtId.Enabled = false;
            this.txtId.Location = new System.Drawing.Point(167, 12);
            this.txtId.Name = "txtId";
            this.txtId.Size = new System.Drawing.Size(100, 20);
            this.txtId.TabIndex = 10;
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(92, 94);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(69, 13);
            this.Label2.TabIndex = 9;
            this.Label2.Text = "Driver Name:";
            // 
            // ddlContract
            // 
            this.ddlContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContract.FormattingEnabled = true;
            this.ddlContract.Location = new System.Drawing.Point(167, 38);
            this.ddlContract.Name = "ddlContract";
            this.ddlContract.Size = new System.Drawing.Size(240, 21);
            this.ddlContract.Strict = true;
            this.ddlContract.TabIndex = 7;
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(111, 41);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(50, 13);
            this.Label1.TabIndex = 6;
            this.Label1.Text = "Contract:";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(81, 121);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(80, 13);
            this.Label4.TabIndex = 13;
            this.Label4.Text = "License Status:";
            // 
            // txtLicenseStatus
            // 
            this.txtLicenseStatus.Enabled = false;
            this.txtLicenseStatus.Location = new System.Drawing.Point(167, 118);
            this.txtLicenseStatus.Name = "txtLicenseStatus";
            this.txtLicenseStatus.Size = new System.Drawing.Size(240, 20);
            this.txtLicenseStatus.TabIndex = 12;
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(39, 147);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(122, 13);
            this.Label5.TabIndex = 15;
            this.Label5.Text = "License Expiration Date:";
            // 
            // txtLicenseExpire
            // 
            this.txtLicenseExpire.Enabled = false;
            this.txtLicenseExpire.Location = new System.Drawing.Point(167, 144);
            this.txtLicenseExpire.Name = "txtLicenseExpire";
            this.txtLicenseExpire.Size = new System.Drawing.Size(100, 20);
            this.txtLicenseExpire.TabIndex = 14;
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(31, 173);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(130, 13);
            this.Label6.TabIndex = 17;
            this.Label6.Text = "Medical Certificate Status:";
            // 
            // txtMCStatus
            // 
            this.txtMCStatus.Enabled = false;
            this.txtMCStatus.Location = new System.Drawing.Point(167, 170);
            this.txtMCStatus.Name = "txtMCStatus";
            this.txtMCStatus.Size = new System.Drawing.Size(240, 20);
            this.txtMCStatus.TabIndex = 16;
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(7, 199);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(154, 13);
            this.Label7.TabIndex = 19;
            this.Label7.Text = "Medical Certification Expiration:";
            // 
            // txtMCExpire
            // 
            this.txtMCExpire.Enabled = false;
            this.txtMCExpire.Location = new System.Drawing.Point(167, 196);
            this.txtMCExpire.Name = "txtMCExpire";
            this.txtMCExpire.Size = new System.Drawing.Size(100, 20);
            this.txtMCExpire.TabIndex = 18;
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(43, 225);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(118, 13);
            this.Label8.TabIndex = 21;
            this.Label8.Text = "Violation(s) Discovered:";
            // 
            // txtViolations
            // 
            this.txtViolations.Enabled = false;
            this.txtViolations.Location = new System.Drawing.Point(167, 222);
            this.txtViolations.Multiline = true;
            this.txtViolations.Name = "txtViolations";
            this.txtViolations.Size = new System.Drawing.Size(666, 196);
            this.txtViolations.TabIndex = 20;
            // 
            // lblAck
            // 
            this.lblAck.AutoSize = true;
            this.lblAck.Location = new System.Drawing.Point(31, 434);
            this.lblAck.Name = "lblAck";
            this.lblAck.Size = new System.Drawing.Size(708, 13);
            this.lblAck.TabIndex = 22;
            this.lblAck.Text = "I have hereby reviewed the motor vehicle record of driver [ENTER DRIVER NAME FROM MVR] in accordance with §391.25 and find that the driver:";
            // 
            // chkMeets
            // 
            this.chkMeets.AutoSize = true;
            this.chkMeets.Location = new System.Drawing.Point(167, 460);
            this.chkMeets.Name = "chkMeets";
            this.chkMeets.Size = new System.Drawing.Size(254, 17);
            this.chkMeets.TabIndex = 23;
            this.chkMeets.Text = "Meets the minimum requirements for safe driving.";
            this.chkMeets.UseVisualStyleBackColor = true;
            // 
            // chkDQ
            // 
            this.chkDQ.AutoSize = true;
            this.chkDQ.Location = new System.Drawing.Point(167, 483);
            this.chkDQ.Name = "chkDQ";
            this.chkDQ.Size = new System.Drawing.Size(359, 17);
            this.chkDQ.TabIndex = 24;
            this.chkDQ.Text = "Is disqualified to drive a commercial motor vehicle pursuant to §391.15.";
            this.chkDQ.UseVisualStyleBackColor = true;
            // 
            // chkNotSafe
            // 
            this.chkNotSafe.AutoSize = true;
            this.chkNotSafe.Location = new System.Drawing.Point(167, 506);
            this.chkNotSafe.Name = "chkNotSafe";
            this.chkNotSafe.Size = new System.Drawing.Size(328, 17);
            this.chkNotSafe.TabIndex = 25;
            this.chkNotSafe.Text = "Does not adequately meet satisfactory safe driving performance.";
            this.chkNotSafe.UseVisualStyleBackColor = true;
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(57, 541);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(104, 13);
            this.Label10.TabIndex = 27;
            this.Label10.Text = "Reviewed By Name:";
            // 
            // txtReviewedBy
            // 
            this.txtReviewedBy.Location = new System.Drawing.Point(167, 538);
            this.txtReviewedBy.Name = "txtReviewedBy";
            this.txtReviewedBy.Size = new System.Drawing.Size(240, 20);
            this.txtReviewedBy.TabIndex = 0;
            // 
            // btnExit
            // 
            this.btnExit.Location = new System.Drawing.Point(758, 587);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(75, 23);
            this.btnExit.TabIndex = 4;
            this.btnExit.Text = "Cancel";
            this.btnExit.UseVisualStyleBackColor = true;
            this.btnExit.Click += new System.EventHandler(this.btnExit_Click);
            // 
            // btnComplete
            // 
            this.btnComplete.Location = new System.Drawing.Point(570, 587);
            this.btnComplete.Name = "btnComplete";
            this.btnComplete.Size = new System.Drawing.Size(182, 23);
            this.btnComplete.TabIndex = 3;
            this.btnComplete.Text = "Complete Annual Review Form";
            this.btnComplete.UseVisualStyleBackColor = true;
            this.btnComplete.Click += new System.EventHandler(this.btnComplete_Click);
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(109, 68);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(52, 13);
            this.Label11.TabIndex = 31;
            this.Label11.Text = "Driver ID:";
            // 
            // txtDriverID
            // 
            this.txtDriverID.Enabled = false;
            this.txtDriverID.Location = new System.Drawing.Point(167, 65);
            this.txtDriverID.Name = "txtDriverID";
            this.txtDriverID.Size = new System.Drawing.Size(100, 20);
            this.txtDriverID.TabIndex = 30;
            // 
            // txtDriverName
            // 
            this.txtDriverName.Enabled = false;
            this.txtDriverName.Location = new System.Drawing.Point(167, 91);
            this.txtDriverName.Name = "txtDriverName";
            this.txtDriverName.Size = new System.Drawing.Size(240, 20);
            this.txtDriverName.TabIndex = 32;
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(77, 593);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(84, 13);
            this.Label12.TabIndex = 34;
            this.Label12.Text = "Reviewed Date:";
            // 
            // txtReviewDate
            // 
            this.txtReviewDate.Enabled = false;
            this.txtReviewDate.Location = new System.Drawing.Point(167, 590);
            this.txtReviewDate.Name = "txtReviewDate";
            this.txtReviewDate.Size = new System.Drawing.Size(240, 20);
            this.txtReviewDate.TabIndex = 2;
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(131, 567);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(30, 13);
            this.Label9.TabIndex = 36;
            this.Label9.Text = "Title:";
            // 
            // txtReviewedByTitle
            // 
            this.txtReviewedByTitle.Location = new System.Drawing.Point(167, 564);
            this.txtReviewedByTitle.Name = "txtReviewedByTitle";
            this.txtReviewedByTitle.Size = new System.Drawing.Size(240, 20);
            this.txtReviewedByTitle.TabIndex = 1;
            // 
            // DriverAnnualReviewForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(842, 624);
            this.Controls.Add(this.Label9);
            this.Controls.Add(this.txtReviewedByTitle);
            this.Controls.Add(this.Label12);
            this.Controls.Add(this.txtReviewDate);
            this.Controls.Add(this.txtDriverName);
            this.Controls.Add(this.Label11);
            this.Controls.Add(this.txtDriverID);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.btnComplete);
            this.Controls.Add(this.Label10);
            this.Controls.Add(this.txtReviewedBy);
            this.Controls.Add(this.chkNotSafe);
            this.Controls.Add(this.chkDQ);
            this.Controls.Add(this.chkMeets);
            this.Controls.Add(this.lblAck);
            this.Controls.Add(this.Label8);
            this.Controls.Add(this.txtViolations);
            this.Controls.Add(this.Label7);
            this.Controls.Add(this.txtMCExpire);
            this.Controls.Add(this.Label6);
            this.Controls.Add(this.txtMCStatus);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.txtLicenseExpire);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.txtLicenseStatus);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.txtId);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.ddlContract);
            this.Controls.Add(this.Label1);
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.Name = "DriverAnnualReviewForm";
            this.Text = "Annual Review Form";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.TextBox txtId;
        internal System.Windows.Forms.Label Label2;
        internal HintedComboBox ddlContract;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.TextBox txtLicenseStatus;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.TextBox txtLicenseExpire;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.TextBox txtMCStatus;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.TextBox txtMCExpire;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.TextBox txtViolations;
        internal System.Windows.Forms.Label lblAck;
        internal System.Windows.Forms.CheckBox chkMeets;
        internal System.Windows.Forms.CheckBox chkDQ;
        internal System.Windows.Forms.CheckBox chkNotSafe;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.TextBox txtReviewedBy;
        internal System.Windows.Forms.Button btnExit;
        internal System.Windows.Forms.Button btnComplete;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.TextBox txtDriverID;
        internal System.Windows.Forms.TextBox txtDriverName;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.TextBox txtReviewDate;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.TextBox txtReviewedByTitle;
    }
}
