using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{

    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class GoogleAPISync : System.Windows.Forms.Form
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

        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(GoogleAPISync));
            Label2 = new System.Windows.Forms.Label();
            ddlEmployee = new HintedComboBox();
            dtEnd = new System.Windows.Forms.DateTimePicker();
            Label1 = new System.Windows.Forms.Label();
            dtStart = new System.Windows.Forms.DateTimePicker();
            txtResults = new System.Windows.Forms.TextBox();
            btnGetEmails = new System.Windows.Forms.Button();
            btnSycnCalendar = new System.Windows.Forms.Button();
            btnExit = new System.Windows.Forms.Button();
            Label3 = new System.Windows.Forms.Label();
            txtID = new System.Windows.Forms.TextBox();
            txtUserName = new System.Windows.Forms.TextBox();
            txtEmail = new System.Windows.Forms.TextBox();
            txtCredentials = new System.Windows.Forms.TextBox();
            Label4 = new System.Windows.Forms.Label();
            Label5 = new System.Windows.Forms.Label();
            Label6 = new System.Windows.Forms.Label();
            Label7 = new System.Windows.Forms.Label();
            txtLastCalendarSync = new System.Windows.Forms.TextBox();
            txtLastEmailSync = new System.Windows.Forms.TextBox();
            Label8 = new System.Windows.Forms.Label();
            SuspendLayout();
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(11, 15);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(56, 13);
            Label2.TabIndex = 29;
            Label2.Text = "Employee:";
            // 
            // ddlEmployee
            // 
            ddlEmployee.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlEmployee.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlEmployee.FormattingEnabled = true;
            ddlEmployee.Location = new System.Drawing.Point(80, 12);
            ddlEmployee.Name = "ddlEmployee";
            ddlEmployee.Size = new System.Drawing.Size(248, 21);
            ddlEmployee.Strict = true;
            ddlEmployee.TabIndex = 28;
            // 
            // dtEnd
            // 
            dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtEnd.Location = new System.Drawing.Point(465, 12);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new System.Drawing.Size(95, 20);
            dtEnd.TabIndex = 27;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(445, 14);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(16, 13);
            Label1.TabIndex = 26;
            Label1.Text = "to";
            // 
            // dtStart
            // 
            dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtStart.Location = new System.Drawing.Point(344, 12);
            dtStart.Name = "dtStart";
            dtStart.Size = new System.Drawing.Size(95, 20);
            dtStart.TabIndex = 25;
            // 
            // txtResults
            // 
            txtResults.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            txtResults.Location = new System.Drawing.Point(12, 169);
            txtResults.Multiline = true;
            txtResults.Name = "txtResults";
            txtResults.Size = new System.Drawing.Size(868, 460);
            txtResults.TabIndex = 24;
            // 
            // btnGetEmails
            // 
            btnGetEmails.Location = new System.Drawing.Point(577, 12);
            btnGetEmails.Name = "btnGetEmails";
            btnGetEmails.Size = new System.Drawing.Size(97, 30);
            btnGetEmails.TabIndex = 23;
            btnGetEmails.Text = "Sync Emails";
            btnGetEmails.UseVisualStyleBackColor = true;
            // 
            // btnSycnCalendar
            // 
            btnSycnCalendar.Location = new System.Drawing.Point(680, 12);
            btnSycnCalendar.Name = "btnSycnCalendar";
            btnSycnCalendar.Size = new System.Drawing.Size(97, 30);
            btnSycnCalendar.TabIndex = 30;
            btnSycnCalendar.Text = "Sync Calendar";
            btnSycnCalendar.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Location = new System.Drawing.Point(783, 12);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(97, 30);
            btnExit.TabIndex = 31;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(11, 42);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(21, 13);
            Label3.TabIndex = 32;
            Label3.Text = "ID:";
            // 
            // txtID
            // 
            txtID.Enabled = false;
            txtID.Location = new System.Drawing.Point(80, 39);
            txtID.Name = "txtID";
            txtID.Size = new System.Drawing.Size(248, 20);
            txtID.TabIndex = 33;
            // 
            // txtUserName
            // 
            txtUserName.Enabled = false;
            txtUserName.Location = new System.Drawing.Point(80, 65);
            txtUserName.Name = "txtUserName";
            txtUserName.Size = new System.Drawing.Size(248, 20);
            txtUserName.TabIndex = 34;
            // 
            // txtEmail
            // 
            txtEmail.Enabled = false;
            txtEmail.Location = new System.Drawing.Point(80, 91);
            txtEmail.Name = "txtEmail";
            txtEmail.Size = new System.Drawing.Size(248, 20);
            txtEmail.TabIndex = 35;
            // 
            // txtCredentials
            // 
            txtCredentials.Enabled = false;
            txtCredentials.Location = new System.Drawing.Point(80, 117);
            txtCredentials.Multiline = true;
            txtCredentials.Name = "txtCredentials";
            txtCredentials.Size = new System.Drawing.Size(800, 20);
            txtCredentials.TabIndex = 36;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(12, 68);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(63, 13);
            Label4.TabIndex = 37;
            Label4.Text = "User Name:";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(12, 94);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(35, 13);
            Label5.TabIndex = 38;
            Label5.Text = "Email:";
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(12, 120);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(62, 13);
            Label6.TabIndex = 39;
            Label6.Text = "Credentials:";
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(12, 145);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(102, 13);
            Label7.TabIndex = 40;
            Label7.Text = "Last Calendar Sync:";
            // 
            // txtLastCalendarSync
            // 
            txtLastCalendarSync.Enabled = false;
            txtLastCalendarSync.Location = new System.Drawing.Point(120, 143);
            txtLastCalendarSync.Name = "txtLastCalendarSync";
            txtLastCalendarSync.Size = new System.Drawing.Size(248, 20);
            txtLastCalendarSync.TabIndex = 41;
            // 
            // txtLastEmailSync
            // 
            txtLastEmailSync.Enabled = false;
            txtLastEmailSync.Location = new System.Drawing.Point(478, 143);
            txtLastEmailSync.Name = "txtLastEmailSync";
            txtLastEmailSync.Size = new System.Drawing.Size(248, 20);
            txtLastEmailSync.TabIndex = 42;
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Enabled = false;
            Label8.Location = new System.Drawing.Point(387, 146);
            Label8.Name = "Label8";
            Label8.Size = new System.Drawing.Size(85, 13);
            Label8.TabIndex = 43;
            Label8.Text = "Last Email Sync:";
            // 
            // GoogleAPISync
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(892, 641);
            Controls.Add(Label8);
            Controls.Add(txtLastEmailSync);
            Controls.Add(txtLastCalendarSync);
            Controls.Add(Label7);
            Controls.Add(Label6);
            Controls.Add(Label5);
            Controls.Add(Label4);
            Controls.Add(txtCredentials);
            Controls.Add(txtEmail);
            Controls.Add(txtUserName);
            Controls.Add(txtID);
            Controls.Add(Label3);
            Controls.Add(btnExit);
            Controls.Add(btnSycnCalendar);
            Controls.Add(Label2);
            Controls.Add(ddlEmployee);
            Controls.Add(dtEnd);
            Controls.Add(Label1);
            Controls.Add(dtStart);
            Controls.Add(txtResults);
            Controls.Add(btnGetEmails);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "GoogleAPISync";
            Text = "Google API Sync";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.Label Label2 { get; set; }
        private HintedComboBox _ddlEmployee;

        internal virtual HintedComboBox ddlEmployee
        {
            get
            {
                return _ddlEmployee;
            }

            set
            {
                if (_ddlEmployee != null)
                    _ddlEmployee.SelectedIndexChanged -= ddlEmployee_SelectedIndexChanged;
                _ddlEmployee = value;
                if (_ddlEmployee != null)
                    _ddlEmployee.SelectedIndexChanged += ddlEmployee_SelectedIndexChanged;
            }
        }

        internal virtual System.Windows.Forms.DateTimePicker dtEnd { get; set; }
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.DateTimePicker dtStart { get; set; }
        internal virtual System.Windows.Forms.TextBox txtResults { get; set; }
        private System.Windows.Forms.Button _btnGetEmails;

        internal virtual System.Windows.Forms.Button btnGetEmails
        {
            get
            {
                return _btnGetEmails;
            }

            set
            {
                if (_btnGetEmails != null)
                    _btnGetEmails.Click -= btnGetEmails_Click;
                _btnGetEmails = value;
                if (_btnGetEmails != null)
                    _btnGetEmails.Click += btnGetEmails_Click;
            }
        }

        private System.Windows.Forms.Button _btnSycnCalendar;

        internal virtual System.Windows.Forms.Button btnSycnCalendar
        {
            get
            {
                return _btnSycnCalendar;
            }

            set
            {
                if (_btnSycnCalendar != null)
                    _btnSycnCalendar.Click -= btnSycnCalendar_Click;
                _btnSycnCalendar = value;
                if (_btnSycnCalendar != null)
                    _btnSycnCalendar.Click += btnSycnCalendar_Click;
            }
        }

        private System.Windows.Forms.Button _btnExit;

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

        internal virtual System.Windows.Forms.Label Label3 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtID { get; set; }
        internal virtual System.Windows.Forms.TextBox txtUserName { get; set; }
        internal virtual System.Windows.Forms.TextBox txtEmail { get; set; }
        internal virtual System.Windows.Forms.TextBox txtCredentials { get; set; }
        internal virtual System.Windows.Forms.Label Label4 { get; set; }
        internal virtual System.Windows.Forms.Label Label5 { get; set; }
        internal virtual System.Windows.Forms.Label Label6 { get; set; }
        internal virtual System.Windows.Forms.Label Label7 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLastCalendarSync { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLastEmailSync { get; set; }
        internal virtual System.Windows.Forms.Label Label8 { get; set; }
    }
}
