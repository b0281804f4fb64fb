namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class GoogleEmailAPITest : global::System.Windows.Forms.Form
    {
        // Required by the Windows Form Designer
        private global::System.ComponentModel.IContainer components;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            btnResetPerms = new global::System.Windows.Forms.Button();
            btnConnect = new global::System.Windows.Forms.Button();
            txtResults = new global::System.Windows.Forms.TextBox();
            btnGetEmails = new global::System.Windows.Forms.Button();
            txtEmail = new global::System.Windows.Forms.TextBox();
            dtStart = new global::System.Windows.Forms.DateTimePicker();
            Label1 = new global::System.Windows.Forms.Label();
            dtEnd = new global::System.Windows.Forms.DateTimePicker();
            btnConnectDB = new global::System.Windows.Forms.Button();
            Label2 = new global::System.Windows.Forms.Label();
            ddlEmployee = new HintedComboBox();
            btnSend = new global::System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // btnResetPerms
            // 
            btnResetPerms.Location = new global::System.Drawing.Point(12, 3);
            btnResetPerms.Name = "btnResetPerms";
            btnResetPerms.Size = new global::System.Drawing.Size(74, 37);
            btnResetPerms.TabIndex = 15;
            btnResetPerms.Text = "Reset Perms";
            btnResetPerms.UseVisualStyleBackColor = true;
            // 
            // btnConnect
            // 
            btnConnect.Location = new global::System.Drawing.Point(92, 3);
            btnConnect.Name = "btnConnect";
            btnConnect.Size = new global::System.Drawing.Size(74, 37);
            btnConnect.TabIndex = 14;
            btnConnect.Text = "Connect";
            btnConnect.UseVisualStyleBackColor = true;
            // 
            // txtResults
            // 
            txtResults.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            txtResults.Location = new global::System.Drawing.Point(7, 115);
            txtResults.Multiline = true;
            txtResults.Name = "txtResults";
            txtResults.Size = new global::System.Drawing.Size(837, 468);
            txtResults.TabIndex = 13;
            // 
            // btnGetEmails
            // 
            btnGetEmails.Location = new global::System.Drawing.Point(377, 3);
            btnGetEmails.Name = "btnGetEmails";
            btnGetEmails.Size = new global::System.Drawing.Size(154, 37);
            btnGetEmails.TabIndex = 12;
            btnGetEmails.Text = "Get Emails";
            btnGetEmails.UseVisualStyleBackColor = true;
            // 
            // txtEmail
            // 
            txtEmail.Location = new global::System.Drawing.Point(120, 80);
            txtEmail.Name = "txtEmail";
            txtEmail.Size = new global::System.Drawing.Size(304, 20);
            txtEmail.TabIndex = 16;
            txtEmail.Text = "user@company.example";
            // 
            // dtStart
            // 
            dtStart.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            dtStart.Location = new global::System.Drawing.Point(582, 46);
            dtStart.Name = "dtStart";
            dtStart.Size = new global::System.Drawing.Size(95, 20);
            dtStart.TabIndex = 17;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new global::System.Drawing.Point(683, 48);
            Label1.Name = "Label1";
            Label1.Size = new global::System.Drawing.Size(16, 13);
            Label1.TabIndex = 18;
            Label1.Text = "to";
            // 
            // dtEnd
            // 
            dtEnd.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            dtEnd.Location = new global::System.Drawing.Point(705, 46);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new global::System.Drawing.Size(95, 20);
            dtEnd.TabIndex = 19;
            // 
            // btnConnectDB
            // 
            btnConnectDB.Location = new global::System.Drawing.Point(172, 3);
            btnConnectDB.Name = "btnConnectDB";
            btnConnectDB.Size = new global::System.Drawing.Size(74, 37);
            btnConnectDB.TabIndex = 20;
            btnConnectDB.Text = "Connect DB";
            btnConnectDB.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new global::System.Drawing.Point(30, 49);
            Label2.Name = "Label2";
            Label2.Size = new global::System.Drawing.Size(56, 13);
            Label2.TabIndex = 22;
            Label2.Text = "Employee:";
            // 
            // ddlEmployee
            // 
            ddlEmployee.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlEmployee.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlEmployee.FormattingEnabled = true;
            ddlEmployee.Location = new global::System.Drawing.Point(92, 46);
            ddlEmployee.Name = "ddlEmployee";
            ddlEmployee.Size = new global::System.Drawing.Size(248, 21);
            ddlEmployee.Strict = true;
            ddlEmployee.TabIndex = 21;
            // 
            // btnSend
            // 
            btnSend.Location = new global::System.Drawing.Point(464, 65);
            btnSend.Name = "btnSend";
            btnSend.Size = new global::System.Drawing.Size(92, 34);
            btnSend.TabIndex = 23;
            btnSend.Text = "send";
            btnSend.UseVisualStyleBackColor = true;
            // 
            // GoogleEmailAPITest
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new global::System.Drawing.Size(856, 595);
            Controls.Add(btnSend);
            Controls.Add(Label2);
            Controls.Add(ddlEmployee);
            Controls.Add(btnConnectDB);
            Controls.Add(dtEnd);
            Controls.Add(Label1);
            Controls.Add(dtStart);
            Controls.Add(txtEmail);
            Controls.Add(btnResetPerms);
            Controls.Add(btnConnect);
            Controls.Add(txtResults);
            Controls.Add(btnGetEmails);
            Name = "GoogleEmailAPITest";
            Text = "GoogleEmailAPITest";
            ResumeLayout(false);
            PerformLayout();
        }

        private global::System.Windows.Forms.Button _btnResetPerms;

        internal virtual global::System.Windows.Forms.Button btnResetPerms
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnResetPerms;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = this.btnResetPerms_Click;
                if (_btnResetPerms is not null)
                {
                    _btnResetPerms.Click -= value_Click;
                }

                _btnResetPerms = value;
                if (_btnResetPerms is not null)
                {
                    _btnResetPerms.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.Button _btnConnect;

        internal virtual global::System.Windows.Forms.Button btnConnect
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnConnect;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = this.btnConnect_Click;
                if (_btnConnect is not null)
                {
                    _btnConnect.Click -= value_Click;
                }

                _btnConnect = value;
                if (_btnConnect is not null)
                {
                    _btnConnect.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtResults;

        internal virtual global::System.Windows.Forms.TextBox txtResults
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtResults;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtResults = value;
            }
        }

        private global::System.Windows.Forms.Button _btnGetEmails;

        internal virtual global::System.Windows.Forms.Button btnGetEmails
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnGetEmails;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = this.btnGetEmails_Click;
                if (_btnGetEmails is not null)
                {
                    _btnGetEmails.Click -= value_Click;
                }

                _btnGetEmails = value;
                if (_btnGetEmails is not null)
                {
                    _btnGetEmails.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtEmail;

        internal virtual global::System.Windows.Forms.TextBox txtEmail
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtEmail;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail = value;
            }
        }

        private global::System.Windows.Forms.DateTimePicker _dtStart;

        internal virtual global::System.Windows.Forms.DateTimePicker dtStart
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dtStart;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtStart = value;
            }
        }

        private global::System.Windows.Forms.Label _Label1;

        internal virtual global::System.Windows.Forms.Label Label1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private global::System.Windows.Forms.DateTimePicker _dtEnd;

        internal virtual global::System.Windows.Forms.DateTimePicker dtEnd
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dtEnd;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtEnd = value;
            }
        }

        private global::System.Windows.Forms.Button _btnConnectDB;

        internal virtual global::System.Windows.Forms.Button btnConnectDB
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnConnectDB;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = this.btnConnectDB_Click;
                if (_btnConnectDB is not null)
                {
                    _btnConnectDB.Click -= value_Click;
                }

                _btnConnectDB = value;
                if (_btnConnectDB is not null)
                {
                    _btnConnectDB.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label2;

        internal virtual global::System.Windows.Forms.Label Label2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label2;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private HintedComboBox _ddlEmployee;

        internal virtual HintedComboBox ddlEmployee
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlEmployee;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlEmployee = value;
            }
        }

        private global::System.Windows.Forms.Button _btnSend;

        internal virtual global::System.Windows.Forms.Button btnSend
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnSend;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnSend = value;
            }
        }
    }
}
