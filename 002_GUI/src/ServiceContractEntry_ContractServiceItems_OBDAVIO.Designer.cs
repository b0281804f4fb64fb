namespace GUI
{
    public partial class ServiceContractEntry_ContractServiceItems_OBDAVIO : global::System.Windows.Forms.UserControl
    {
        // UserControl overrides dispose to clean up the component list.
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

        private global::System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer.
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            GroupBox1 = new global::System.Windows.Forms.GroupBox();
            Label21 = new global::System.Windows.Forms.Label();
            Label20 = new global::System.Windows.Forms.Label();
            Label18 = new global::System.Windows.Forms.Label();
            Label17 = new global::System.Windows.Forms.Label();
            Label16 = new global::System.Windows.Forms.Label();
            Label15 = new global::System.Windows.Forms.Label();
            Label14 = new global::System.Windows.Forms.Label();
            Label13 = new global::System.Windows.Forms.Label();
            Label12 = new global::System.Windows.Forms.Label();
            txtCollaborator2AccessLevel = new global::System.Windows.Forms.TextBox();
            txtCollaborator2Email = new global::System.Windows.Forms.TextBox();
            txtCollaborator1AccessLevel = new global::System.Windows.Forms.TextBox();
            txtCollaborator1Email = new global::System.Windows.Forms.TextBox();
            txtSuperVisionClientId = new global::System.Windows.Forms.TextBox();
            Label1 = new global::System.Windows.Forms.Label();
            txtGTag = new global::System.Windows.Forms.TextBox();
            Label2 = new global::System.Windows.Forms.Label();
            btnSave = new PermissionButton();
            lstServiceItems = new ServiceItemsList();
            ddlOnlineFilesAccess = new HintedComboBox();
            ddlOvernightBillable = new HintedComboBox();
            ddlOvernightNeeded = new HintedComboBox();
            ddlCamsInstallBillable = new HintedComboBox();
            ddlClientCamsAccess = new HintedComboBox();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            GroupBox1.Controls.Add(lstServiceItems);
            GroupBox1.Location = new global::System.Drawing.Point(3, 3);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new global::System.Drawing.Size(332, 494);
            GroupBox1.TabIndex = 2;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Contract Service Items";
            // 
            // Label21
            // 
            Label21.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label21.AutoSize = true;
            Label21.Location = new global::System.Drawing.Point(377, 52);
            Label21.Name = "Label21";
            Label21.Size = new global::System.Drawing.Size(92, 13);
            Label21.TabIndex = 19;
            Label21.Text = "Overnight Billable:";
            // 
            // Label20
            // 
            Label20.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label20.AutoSize = true;
            Label20.Location = new global::System.Drawing.Point(372, 25);
            Label20.Name = "Label20";
            Label20.Size = new global::System.Drawing.Size(97, 13);
            Label20.TabIndex = 18;
            Label20.Text = "Overnight Needed:";
            // 
            // Label18
            // 
            Label18.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label18.AutoSize = true;
            Label18.Location = new global::System.Drawing.Point(363, 424);
            Label18.Name = "Label18";
            Label18.Size = new global::System.Drawing.Size(106, 13);
            Label18.TabIndex = 16;
            Label18.Text = "CAMS Install Billable:";
            Label18.Visible = false;
            // 
            // Label17
            // 
            Label17.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label17.AutoSize = true;
            Label17.Location = new global::System.Drawing.Point(350, 397);
            Label17.Name = "Label17";
            Label17.Size = new global::System.Drawing.Size(119, 13);
            Label17.TabIndex = 15;
            Label17.Text = "Client Access to CAMS:";
            Label17.Visible = false;
            // 
            // Label16
            // 
            Label16.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label16.AutoSize = true;
            Label16.Location = new global::System.Drawing.Point(395, 371);
            Label16.Name = "Label16";
            Label16.Size = new global::System.Drawing.Size(74, 13);
            Label16.TabIndex = 14;
            Label16.Text = "Access Level:";
            Label16.Visible = false;
            // 
            // Label15
            // 
            Label15.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label15.AutoSize = true;
            Label15.Location = new global::System.Drawing.Point(366, 344);
            Label15.Name = "Label15";
            Label15.Size = new global::System.Drawing.Size(103, 13);
            Label15.TabIndex = 13;
            Label15.Text = "Collaborator 2 Email:";
            Label15.Visible = false;
            // 
            // Label14
            // 
            Label14.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label14.AutoSize = true;
            Label14.Location = new global::System.Drawing.Point(395, 318);
            Label14.Name = "Label14";
            Label14.Size = new global::System.Drawing.Size(74, 13);
            Label14.TabIndex = 12;
            Label14.Text = "Access Level:";
            Label14.Visible = false;
            // 
            // Label13
            // 
            Label13.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label13.AutoSize = true;
            Label13.Location = new global::System.Drawing.Point(366, 290);
            Label13.Name = "Label13";
            Label13.Size = new global::System.Drawing.Size(103, 13);
            Label13.TabIndex = 11;
            Label13.Text = "Collaborator 1 Email:";
            Label13.Visible = false;
            // 
            // Label12
            // 
            Label12.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label12.AutoSize = true;
            Label12.ForeColor = global::System.Drawing.Color.Crimson;
            Label12.Location = new global::System.Drawing.Point(355, 263);
            Label12.Name = "Label12";
            Label12.Size = new global::System.Drawing.Size(114, 13);
            Label12.TabIndex = 10;
            Label12.Text = "Access to Online Files:";
            Label12.Visible = false;
            // 
            // txtCollaborator2AccessLevel
            // 
            txtCollaborator2AccessLevel.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            txtCollaborator2AccessLevel.Location = new global::System.Drawing.Point(475, 368);
            txtCollaborator2AccessLevel.MaxLength = 250;
            txtCollaborator2AccessLevel.Name = "txtCollaborator2AccessLevel";
            txtCollaborator2AccessLevel.Size = new global::System.Drawing.Size(100, 20);
            txtCollaborator2AccessLevel.TabIndex = 4;
            txtCollaborator2AccessLevel.Visible = false;
            // 
            // txtCollaborator2Email
            // 
            txtCollaborator2Email.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            txtCollaborator2Email.Location = new global::System.Drawing.Point(475, 341);
            txtCollaborator2Email.MaxLength = 250;
            txtCollaborator2Email.Name = "txtCollaborator2Email";
            txtCollaborator2Email.Size = new global::System.Drawing.Size(248, 20);
            txtCollaborator2Email.TabIndex = 3;
            txtCollaborator2Email.Visible = false;
            // 
            // txtCollaborator1AccessLevel
            // 
            txtCollaborator1AccessLevel.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            txtCollaborator1AccessLevel.Location = new global::System.Drawing.Point(475, 314);
            txtCollaborator1AccessLevel.MaxLength = 250;
            txtCollaborator1AccessLevel.Name = "txtCollaborator1AccessLevel";
            txtCollaborator1AccessLevel.Size = new global::System.Drawing.Size(100, 20);
            txtCollaborator1AccessLevel.TabIndex = 2;
            txtCollaborator1AccessLevel.Visible = false;
            // 
            // txtCollaborator1Email
            // 
            txtCollaborator1Email.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            txtCollaborator1Email.Location = new global::System.Drawing.Point(475, 287);
            txtCollaborator1Email.MaxLength = 250;
            txtCollaborator1Email.Name = "txtCollaborator1Email";
            txtCollaborator1Email.Size = new global::System.Drawing.Size(248, 20);
            txtCollaborator1Email.TabIndex = 1;
            txtCollaborator1Email.Visible = false;
            // 
            // txtSuperVisionClientId
            // 
            txtSuperVisionClientId.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            txtSuperVisionClientId.Location = new global::System.Drawing.Point(475, 76);
            txtSuperVisionClientId.MaxLength = 50;
            txtSuperVisionClientId.Name = "txtSuperVisionClientId";
            txtSuperVisionClientId.Size = new global::System.Drawing.Size(100, 20);
            txtSuperVisionClientId.TabIndex = 20;
            // 
            // Label1
            // 
            Label1.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label1.AutoSize = true;
            Label1.Location = new global::System.Drawing.Point(363, 79);
            Label1.Name = "Label1";
            Label1.Size = new global::System.Drawing.Size(106, 13);
            Label1.TabIndex = 21;
            Label1.Text = "SuperVision ClientID:";
            // 
            // txtGTag
            // 
            txtGTag.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            txtGTag.Location = new global::System.Drawing.Point(475, 102);
            txtGTag.MaxLength = 50;
            txtGTag.Name = "txtGTag";
            txtGTag.Size = new global::System.Drawing.Size(100, 20);
            txtGTag.TabIndex = 22;
            // 
            // Label2
            // 
            Label2.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            Label2.AutoSize = true;
            Label2.Location = new global::System.Drawing.Point(350, 105);
            Label2.Name = "Label2";
            Label2.Size = new global::System.Drawing.Size(119, 13);
            Label2.TabIndex = 23;
            Label2.Text = "Google Analytics GTag:";
            // 
            // btnSave
            // 
            btnSave.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            btnSave.HasPermission = true;
            btnSave.Location = new global::System.Drawing.Point(645, 3);
            btnSave.Name = "btnSave";
            btnSave.Size = new global::System.Drawing.Size(75, 23);
            btnSave.TabIndex = 406;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // lstServiceItems
            // 
            lstServiceItems.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right;
            lstServiceItems.Location = new global::System.Drawing.Point(6, 19);
            lstServiceItems.Name = "lstServiceItems";
            lstServiceItems.Size = new global::System.Drawing.Size(320, 469);
            lstServiceItems.TabIndex = 0;
            // 
            // ddlOnlineFilesAccess
            // 
            ddlOnlineFilesAccess.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            ddlOnlineFilesAccess.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlOnlineFilesAccess.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlOnlineFilesAccess.FormattingEnabled = true;
            ddlOnlineFilesAccess.Items.AddRange(new object[] { " ", "Yes", "No" });
            ddlOnlineFilesAccess.Location = new global::System.Drawing.Point(475, 260);
            ddlOnlineFilesAccess.Name = "ddlOnlineFilesAccess";
            ddlOnlineFilesAccess.Size = new global::System.Drawing.Size(121, 21);
            ddlOnlineFilesAccess.Strict = true;
            ddlOnlineFilesAccess.TabIndex = 0;
            ddlOnlineFilesAccess.Visible = false;
            // 
            // ddlOvernightBillable
            // 
            ddlOvernightBillable.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            ddlOvernightBillable.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlOvernightBillable.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlOvernightBillable.FormattingEnabled = true;
            ddlOvernightBillable.Items.AddRange(new object[] { " ", "Yes", "No" });
            ddlOvernightBillable.Location = new global::System.Drawing.Point(475, 49);
            ddlOvernightBillable.Name = "ddlOvernightBillable";
            ddlOvernightBillable.Size = new global::System.Drawing.Size(121, 21);
            ddlOvernightBillable.Strict = true;
            ddlOvernightBillable.TabIndex = 9;
            // 
            // ddlOvernightNeeded
            // 
            ddlOvernightNeeded.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            ddlOvernightNeeded.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlOvernightNeeded.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlOvernightNeeded.FormattingEnabled = true;
            ddlOvernightNeeded.Items.AddRange(new object[] { " ", "Yes", "No" });
            ddlOvernightNeeded.Location = new global::System.Drawing.Point(475, 22);
            ddlOvernightNeeded.Name = "ddlOvernightNeeded";
            ddlOvernightNeeded.Size = new global::System.Drawing.Size(121, 21);
            ddlOvernightNeeded.Strict = true;
            ddlOvernightNeeded.TabIndex = 8;
            // 
            // ddlCamsInstallBillable
            // 
            ddlCamsInstallBillable.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            ddlCamsInstallBillable.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlCamsInstallBillable.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlCamsInstallBillable.FormattingEnabled = true;
            ddlCamsInstallBillable.Items.AddRange(new object[] { " ", "Yes", "No" });
            ddlCamsInstallBillable.Location = new global::System.Drawing.Point(475, 421);
            ddlCamsInstallBillable.Name = "ddlCamsInstallBillable";
            ddlCamsInstallBillable.Size = new global::System.Drawing.Size(121, 21);
            ddlCamsInstallBillable.Strict = true;
            ddlCamsInstallBillable.TabIndex = 6;
            ddlCamsInstallBillable.Visible = false;
            // 
            // ddlClientCamsAccess
            // 
            ddlClientCamsAccess.Anchor = global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right;
            ddlClientCamsAccess.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlClientCamsAccess.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlClientCamsAccess.FormattingEnabled = true;
            ddlClientCamsAccess.Items.AddRange(new object[] { " ", "Yes", "No" });
            ddlClientCamsAccess.Location = new global::System.Drawing.Point(475, 394);
            ddlClientCamsAccess.Name = "ddlClientCamsAccess";
            ddlClientCamsAccess.Size = new global::System.Drawing.Size(121, 21);
            ddlClientCamsAccess.Strict = true;
            ddlClientCamsAccess.TabIndex = 5;
            ddlClientCamsAccess.Visible = false;
            // 
            // ServiceContractEntry_ContractServiceItems_OBDAVIO
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(btnSave);
            Controls.Add(Label2);
            Controls.Add(txtGTag);
            Controls.Add(Label1);
            Controls.Add(txtSuperVisionClientId);
            Controls.Add(Label21);
            Controls.Add(Label20);
            Controls.Add(GroupBox1);
            Controls.Add(ddlOnlineFilesAccess);
            Controls.Add(Label18);
            Controls.Add(txtCollaborator1Email);
            Controls.Add(Label17);
            Controls.Add(ddlOvernightBillable);
            Controls.Add(txtCollaborator1AccessLevel);
            Controls.Add(ddlOvernightNeeded);
            Controls.Add(Label16);
            Controls.Add(txtCollaborator2Email);
            Controls.Add(ddlCamsInstallBillable);
            Controls.Add(Label15);
            Controls.Add(ddlClientCamsAccess);
            Controls.Add(txtCollaborator2AccessLevel);
            Controls.Add(Label14);
            Controls.Add(Label12);
            Controls.Add(Label13);
            Name = "ServiceContractEntry_ContractServiceItems_OBDAVIO";
            Size = new global::System.Drawing.Size(723, 500);
            GroupBox1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        internal global::System.Windows.Forms.GroupBox GroupBox1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GroupBox1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        private global::System.Windows.Forms.GroupBox _GroupBox1;
        internal global::System.Windows.Forms.Label Label21
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label21;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label21;
        internal global::System.Windows.Forms.Label Label20
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label20;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label20;
        internal global::System.Windows.Forms.Label Label18
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label18;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label18;
        internal global::System.Windows.Forms.Label Label17
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label17;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label17;
        internal global::System.Windows.Forms.Label Label16
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label16;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label16;
        internal global::System.Windows.Forms.Label Label15
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label15;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label15;
        internal global::System.Windows.Forms.Label Label14
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label14;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label14;
        internal global::System.Windows.Forms.Label Label13
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label13;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label13;
        internal global::System.Windows.Forms.Label Label12
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label12;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label12;

        internal HintedComboBox ddlOvernightBillable
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlOvernightBillable;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlOvernightBillable = value;
            }
        }

        private HintedComboBox _ddlOvernightBillable;

        internal HintedComboBox ddlOvernightNeeded
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlOvernightNeeded;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlOvernightNeeded = value;
            }
        }

        private HintedComboBox _ddlOvernightNeeded;

        internal HintedComboBox ddlCamsInstallBillable
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlCamsInstallBillable;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlCamsInstallBillable = value;
            }
        }

        private HintedComboBox _ddlCamsInstallBillable;

        internal HintedComboBox ddlClientCamsAccess
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlClientCamsAccess;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlClientCamsAccess = value;
            }
        }

        private HintedComboBox _ddlClientCamsAccess;
        internal global::System.Windows.Forms.TextBox txtCollaborator2AccessLevel
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCollaborator2AccessLevel;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCollaborator2AccessLevel = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCollaborator2AccessLevel;
        internal global::System.Windows.Forms.TextBox txtCollaborator2Email
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCollaborator2Email;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCollaborator2Email = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCollaborator2Email;
        internal global::System.Windows.Forms.TextBox txtCollaborator1AccessLevel
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCollaborator1AccessLevel;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCollaborator1AccessLevel = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCollaborator1AccessLevel;
        internal global::System.Windows.Forms.TextBox txtCollaborator1Email
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCollaborator1Email;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCollaborator1Email = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCollaborator1Email;

        internal HintedComboBox ddlOnlineFilesAccess
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlOnlineFilesAccess;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlOnlineFilesAccess = value;
            }
        }

        private HintedComboBox _ddlOnlineFilesAccess;
        internal global::System.Windows.Forms.TextBox txtSuperVisionClientId
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSuperVisionClientId;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSuperVisionClientId = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtSuperVisionClientId;
        internal global::System.Windows.Forms.Label Label1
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

        private global::System.Windows.Forms.Label _Label1;

        internal ServiceItemsList lstServiceItems
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lstServiceItems;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lstServiceItems = value;
            }
        }

        private ServiceItemsList _lstServiceItems;
        internal global::System.Windows.Forms.TextBox txtGTag
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtGTag;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtGTag = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtGTag;
        internal global::System.Windows.Forms.Label Label2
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

        private global::System.Windows.Forms.Label _Label2;

        internal PermissionButton btnSave
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnSave;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSave is not null)
                {
                    _btnSave.Click -= btnSave_Click;
                }

                _btnSave = value;
                if (_btnSave is not null)
                {
                    _btnSave.Click += btnSave_Click;
                }
            }
        }

        private PermissionButton _btnSave;
    }
}
