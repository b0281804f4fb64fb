namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class BillingNavigator_LiveMVR : global::System.Windows.Forms.Form
    {
        
        //Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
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
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(BillingNavigator_LiveMVR));
            dgItems = new System.Windows.Forms.DataGridView();
            GroupBox1 = new System.Windows.Forms.GroupBox();
            btnExit = new System.Windows.Forms.Button();
            btnCreateContacts = new System.Windows.Forms.Button();
            dtInvoice = new System.Windows.Forms.DateTimePicker();
            Label2 = new System.Windows.Forms.Label();
            btnRefresh = new System.Windows.Forms.Button();
            dtEnd = new System.Windows.Forms.DateTimePicker();
            Label1 = new System.Windows.Forms.Label();
            dtStart = new System.Windows.Forms.DateTimePicker();
            ((System.ComponentModel.ISupportInitialize)dgItems).BeginInit();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // dgItems
            // 
            dgItems.AllowUserToAddRows = false;
            dgItems.AllowUserToDeleteRows = false;
            dgItems.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dgItems.Location = new System.Drawing.Point(6, 19);
            dgItems.Name = "dgItems";
            dgItems.Size = new System.Drawing.Size(1029, 329);
            dgItems.TabIndex = 2;
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            GroupBox1.Controls.Add(dgItems);
            GroupBox1.Location = new System.Drawing.Point(12, 41);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(1041, 354);
            GroupBox1.TabIndex = 23;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Selection";
            // 
            // btnExit
            // 
            btnExit.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            btnExit.Location = new System.Drawing.Point(978, 12);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 22;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnCreateContacts
            // 
            btnCreateContacts.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            btnCreateContacts.Location = new System.Drawing.Point(872, 12);
            btnCreateContacts.Name = "btnCreateContacts";
            btnCreateContacts.Size = new System.Drawing.Size(100, 23);
            btnCreateContacts.TabIndex = 21;
            btnCreateContacts.Text = "Create Contacts";
            btnCreateContacts.UseVisualStyleBackColor = true;
            // 
            // dtInvoice
            // 
            dtInvoice.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            dtInvoice.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtInvoice.Location = new System.Drawing.Point(598, 12);
            dtInvoice.Name = "dtInvoice";
            dtInvoice.Size = new System.Drawing.Size(100, 20);
            dtInvoice.TabIndex = 18;
            // 
            // Label2
            // 
            Label2.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(524, 15);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(73, 13);
            Label2.TabIndex = 17;
            Label2.Text = "Contact Date:";
            // 
            // btnRefresh
            // 
            btnRefresh.Location = new System.Drawing.Point(246, 12);
            btnRefresh.Name = "btnRefresh";
            btnRefresh.Size = new System.Drawing.Size(75, 23);
            btnRefresh.TabIndex = 15;
            btnRefresh.Text = "Refresh";
            btnRefresh.UseVisualStyleBackColor = true;
            // 
            // dtEnd
            // 
            dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtEnd.Location = new System.Drawing.Point(140, 12);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new System.Drawing.Size(100, 20);
            dtEnd.TabIndex = 14;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(118, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(16, 13);
            Label1.TabIndex = 13;
            Label1.Text = "to";
            // 
            // dtStart
            // 
            dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtStart.Location = new System.Drawing.Point(12, 12);
            dtStart.Name = "dtStart";
            dtStart.Size = new System.Drawing.Size(100, 20);
            dtStart.TabIndex = 12;
            // 
            // BillingNavigator_LiveMVR
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0F, 13.0F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1065, 407);
            Controls.Add(GroupBox1);
            Controls.Add(btnExit);
            Controls.Add(btnCreateContacts);
            Controls.Add(dtInvoice);
            Controls.Add(Label2);
            Controls.Add(btnRefresh);
            Controls.Add(dtEnd);
            Controls.Add(Label1);
            Controls.Add(dtStart);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "BillingNavigator_LiveMVR";
            Text = "Billing Navigator LiveMVR Monitoring Enrollment";
            ((System.ComponentModel.ISupportInitialize)dgItems).EndInit();
            GroupBox1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.DataGridView dgItems
        {
            get
            {
                return _dgItems;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.DataGridViewCellEventHandler value1 = new global::System.Windows.Forms.DataGridViewCellEventHandler(dgItems_CellContentClick);
                var value2 = new global::System.Windows.Forms.KeyEventHandler(dgItems_KeyDown);
                if (_dgItems != null)
                {
                    _dgItems.CellContentClick -= value1;
                    _dgItems.KeyDown -= value2;
                }

                _dgItems = value;
                if (_dgItems != null)
                {
                    _dgItems.CellContentClick += value1;
                    _dgItems.KeyDown += value2;
                }
            }
        }

        private System.Windows.Forms.DataGridView _dgItems;

        internal virtual System.Windows.Forms.GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        private System.Windows.Forms.GroupBox _GroupBox1;

        internal virtual System.Windows.Forms.Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new global::System.EventHandler(btnExit_Click);
                if (_btnExit != null)
                {
                    _btnExit.Click -= value1;
                }

                _btnExit = value;
                if (_btnExit != null)
                {
                    _btnExit.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Button _btnExit;

        internal virtual System.Windows.Forms.Button btnCreateContacts
        {
            get
            {
                return _btnCreateContacts;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new global::System.EventHandler(btnCreateContacts_Click);
                if (_btnCreateContacts != null)
                {
                    _btnCreateContacts.Click -= value1;
                }

                _btnCreateContacts = value;
                if (_btnCreateContacts != null)
                {
                    _btnCreateContacts.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Button _btnCreateContacts;

        internal virtual System.Windows.Forms.DateTimePicker dtInvoice
        {
            get
            {
                return _dtInvoice;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtInvoice = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtInvoice;

        internal virtual System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Button btnRefresh
        {
            get
            {
                return _btnRefresh;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var value1 = new global::System.EventHandler(btnSearch_Click);
                if (_btnRefresh != null)
                {
                    _btnRefresh.Click -= value1;
                }

                _btnRefresh = value;
                if (_btnRefresh != null)
                {
                    _btnRefresh.Click += value1;
                }
            }
        }

        private System.Windows.Forms.Button _btnRefresh;

        internal virtual System.Windows.Forms.DateTimePicker dtEnd
        {
            get
            {
                return _dtEnd;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtEnd = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtEnd;

        internal virtual System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.DateTimePicker dtStart
        {
            get
            {
                return _dtStart;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtStart = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtStart;
    }
}
