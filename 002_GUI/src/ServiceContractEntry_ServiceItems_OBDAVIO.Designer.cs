namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ServiceContractEntry_ServiceItems_OBDAVIO : System.Windows.Forms.UserControl
    {
        //UserControl overrides dispose to clean up the component list.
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

        // Warning: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var DataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            _tabs = new System.Windows.Forms.TabControl();
            _TabPage1 = new System.Windows.Forms.TabPage();
            tabContractServiceItems_Contents = new ServiceContractEntry_ContractServiceItems_OBDAVIO();
            _TabPage2 = new System.Windows.Forms.TabPage();
            _tabNewClientSetup_Contents = new ServiceContractEntry_NewClientSetup_OBDAVIO();
            _TabPage3 = new System.Windows.Forms.TabPage();
            btnSave = new PermissionButton();
            gvWebUsers = new System.Windows.Forms.DataGridView();
            _colId = new System.Windows.Forms.DataGridViewTextBoxColumn();
            _colUsername = new System.Windows.Forms.DataGridViewTextBoxColumn();
            _colFirstName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            _colLastName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            _colLastLogin = new System.Windows.Forms.DataGridViewTextBoxColumn();
            _Label1 = new System.Windows.Forms.Label();
            _cblContractSpecialist = new System.Windows.Forms.CheckedListBox();
            _Label39 = new System.Windows.Forms.Label();
            _TabPage4 = new System.Windows.Forms.TabPage();
            _tabClientCancellation_Contents = new ServiceContractEntry_ClientCancellation();
            _tabs.SuspendLayout();
            _TabPage1.SuspendLayout();
            _TabPage2.SuspendLayout();
            _TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)_gvWebUsers).BeginInit();
            _TabPage4.SuspendLayout();
            SuspendLayout();
            // 
            // tabs
            // 
            _tabs.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            _tabs.Controls.Add(_TabPage1);
            _tabs.Controls.Add(_TabPage2);
            _tabs.Controls.Add(_TabPage3);
            _tabs.Controls.Add(_TabPage4);
            _tabs.Location = new System.Drawing.Point(3, 3);
            _tabs.Name = "tabs";
            _tabs.SelectedIndex = 0;
            _tabs.Size = new System.Drawing.Size(994, 617);
            _tabs.TabIndex = 0;
            // 
            // TabPage1
            // 
            _TabPage1.Controls.Add(_tabContractServiceItems_Contents);
            _TabPage1.Location = new System.Drawing.Point(4, 22);
            _TabPage1.Name = "TabPage1";
            _TabPage1.Padding = new System.Windows.Forms.Padding(3);
            _TabPage1.Size = new System.Drawing.Size(986, 591);
            _TabPage1.TabIndex = 0;
            _TabPage1.Text = "Contract Service Items";
            _TabPage1.UseVisualStyleBackColor = true;
            // 
            // tabContractServiceItems_Contents
            // 
            _tabContractServiceItems_Contents.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            _tabContractServiceItems_Contents.Location = new System.Drawing.Point(6, 6);
            _tabContractServiceItems_Contents.Name = "tabContractServiceItems_Contents";
            _tabContractServiceItems_Contents.Size = new System.Drawing.Size(974, 579);
            _tabContractServiceItems_Contents.TabIndex = 0;
            // 
            // TabPage2
            // 
            _TabPage2.Controls.Add(_tabNewClientSetup_Contents);
            _TabPage2.Location = new System.Drawing.Point(4, 22);
            _TabPage2.Name = "TabPage2";
            _TabPage2.Padding = new System.Windows.Forms.Padding(3);
            _TabPage2.Size = new System.Drawing.Size(986, 591);
            _TabPage2.TabIndex = 1;
            _TabPage2.Text = "New Client Setup";
            _TabPage2.UseVisualStyleBackColor = true;
            // 
            // tabNewClientSetup_Contents
            // 
            _tabNewClientSetup_Contents.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            _tabNewClientSetup_Contents.Location = new System.Drawing.Point(6, 6);
            _tabNewClientSetup_Contents.Name = "tabNewClientSetup_Contents";
            _tabNewClientSetup_Contents.Size = new System.Drawing.Size(971, 579);
            _tabNewClientSetup_Contents.TabIndex = 0;
            // 
            // TabPage3
            // 
            _TabPage3.Controls.Add(_btnSave);
            _TabPage3.Controls.Add(_gvWebUsers);
            _TabPage3.Controls.Add(_Label1);
            _TabPage3.Controls.Add(_cblContractSpecialist);
            _TabPage3.Controls.Add(_Label39);
            _TabPage3.Location = new System.Drawing.Point(4, 22);
            _TabPage3.Name = "TabPage3";
            _TabPage3.Padding = new System.Windows.Forms.Padding(3);
            _TabPage3.Size = new System.Drawing.Size(986, 591);
            _TabPage3.TabIndex = 2;
            _TabPage3.Text = "User Access to Contract";
            _TabPage3.UseVisualStyleBackColor = true;
            // 
            // btnSave
            // 
            _btnSave.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            _btnSave.HasPermission = true;
            _btnSave.Location = new System.Drawing.Point(762, 6);
            _btnSave.Name = "btnSave";
            _btnSave.Size = new System.Drawing.Size(75, 23);
            _btnSave.TabIndex = 406;
            _btnSave.Text = "Save";
            _btnSave.UseVisualStyleBackColor = true;
            // 
            // gvWebUsers
            // 
            _gvWebUsers.AllowUserToAddRows = false;
            _gvWebUsers.AllowUserToDeleteRows = false;
            _gvWebUsers.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            _gvWebUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            _gvWebUsers.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { _colId, _colUsername, _colFirstName, _colLastName, _colLastLogin });
            _gvWebUsers.Location = new System.Drawing.Point(315, 19);
            _gvWebUsers.Name = "gvWebUsers";
            _gvWebUsers.ReadOnly = true;
            _gvWebUsers.Size = new System.Drawing.Size(441, 481);
            _gvWebUsers.TabIndex = 185;
            // 
            // colId
            // 
            _colId.HeaderText = "Id";
            _colId.Name = "colId";
            _colId.ReadOnly = true;
            _colId.Visible = false;
            // 
            // colUsername
            // 
            _colUsername.HeaderText = "Username";
            _colUsername.Name = "colUsername";
            _colUsername.ReadOnly = true;
            // 
            // colFirstName
            // 
            _colFirstName.HeaderText = "First Name";
            _colFirstName.Name = "colFirstName";
            _colFirstName.ReadOnly = true;
            // 
            // colLastName
            // 
            _colLastName.HeaderText = "Last Name";
            _colLastName.Name = "colLastName";
            _colLastName.ReadOnly = true;
            // 
            // colLastLogin
            // 
            DataGridViewCellStyle1.Format = "G";
            DataGridViewCellStyle1.NullValue = null;
            _colLastLogin.DefaultCellStyle = DataGridViewCellStyle1;
            _colLastLogin.HeaderText = "Last Login";
            _colLastLogin.Name = "colLastLogin";
            _colLastLogin.ReadOnly = true;
            // 
            // Label1
            // 
            _Label1.AutoSize = true;
            _Label1.Location = new System.Drawing.Point(312, 3);
            _Label1.Name = "Label1";
            _Label1.Size = new System.Drawing.Size(196, 13);
            _Label1.TabIndex = 184;
            _Label1.Text = "Web Accounts with Access to Contract:";
            // 
            // cblContractSpecialist
            // 
            _cblContractSpecialist.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left;
            _cblContractSpecialist.FormattingEnabled = true;
            _cblContractSpecialist.IntegralHeight = false;
            _cblContractSpecialist.Location = new System.Drawing.Point(9, 19);
            _cblContractSpecialist.Name = "cblContractSpecialist";
            _cblContractSpecialist.Size = new System.Drawing.Size(300, 481);
            _cblContractSpecialist.TabIndex = 183;
            // 
            // Label39
            // 
            _Label39.AutoSize = true;
            _Label39.Location = new System.Drawing.Point(6, 3);
            _Label39.Name = "Label39";
            _Label39.Size = new System.Drawing.Size(170, 13);
            _Label39.TabIndex = 182;
            _Label39.Text = "Specialist with Access to Contract:";
            // 
            // TabPage4
            // 
            _TabPage4.Controls.Add(_tabClientCancellation_Contents);
            _TabPage4.Location = new System.Drawing.Point(4, 22);
            _TabPage4.Name = "TabPage4";
            _TabPage4.Size = new System.Drawing.Size(986, 591);
            _TabPage4.TabIndex = 3;
            _TabPage4.Text = "Client Cancellation";
            _TabPage4.UseVisualStyleBackColor = true;
            // 
            // tabClientCancellation_Contents
            // 
            _tabClientCancellation_Contents.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            _tabClientCancellation_Contents.Location = new System.Drawing.Point(3, 3);
            _tabClientCancellation_Contents.Name = "tabClientCancellation_Contents";
            _tabClientCancellation_Contents.Size = new System.Drawing.Size(983, 585);
            _tabClientCancellation_Contents.TabIndex = 0;
            // 
            // ServiceContractEntry_ServiceItems_OBDAVIO
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0F, 13.0F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(_tabs);
            MinimumSize = new System.Drawing.Size(857, 538);
            Name = "ServiceContractEntry_ServiceItems_OBDAVIO";
            Size = new System.Drawing.Size(1000, 639);
            _tabs.ResumeLayout(false);
            _TabPage1.ResumeLayout(false);
            _TabPage2.ResumeLayout(false);
            _TabPage3.ResumeLayout(false);
            _TabPage3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)_gvWebUsers).EndInit();
            _TabPage4.ResumeLayout(false);
            ResumeLayout(false);
        }

        private System.Windows.Forms.TabControl _tabs;
        private System.Windows.Forms.TabPage _TabPage1;
        private System.Windows.Forms.TabPage _TabPage2;
        private ServiceContractEntry_ContractServiceItems_OBDAVIO _tabContractServiceItems_Contents;
        private ServiceContractEntry_NewClientSetup_OBDAVIO _tabNewClientSetup_Contents;
        private System.Windows.Forms.TabPage _TabPage3;
        private System.Windows.Forms.CheckedListBox _cblContractSpecialist;
        private System.Windows.Forms.Label _Label39;
        private System.Windows.Forms.DataGridView _gvWebUsers;
        private System.Windows.Forms.Label _Label1;
        private System.Windows.Forms.DataGridViewTextBoxColumn _colId;
        private System.Windows.Forms.DataGridViewTextBoxColumn _colUsername;
        private System.Windows.Forms.DataGridViewTextBoxColumn _colFirstName;
        private System.Windows.Forms.DataGridViewTextBoxColumn _colLastName;
        private System.Windows.Forms.DataGridViewTextBoxColumn _colLastLogin;
        private PermissionButton _btnSave;
        private System.Windows.Forms.TabPage _TabPage4;
        private ServiceContractEntry_ClientCancellation _tabClientCancellation_Contents;

        internal virtual System.Windows.Forms.TabControl tabs
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _tabs;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _tabs = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        internal virtual ServiceContractEntry_ContractServiceItems_OBDAVIO tabContractServiceItems_Contents
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _tabContractServiceItems_Contents;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var handler = new System.EventHandler(tabContractServiceItems_Contents_Load);
                if (_tabContractServiceItems_Contents != null)
                {
                    _tabContractServiceItems_Contents.Load -= handler;
                }

                _tabContractServiceItems_Contents = value;
                if (_tabContractServiceItems_Contents != null)
                {
                    _tabContractServiceItems_Contents.Load += handler;
                }
            }
        }

        internal virtual ServiceContractEntry_NewClientSetup_OBDAVIO tabNewClientSetup_Contents
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _tabNewClientSetup_Contents;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _tabNewClientSetup_Contents = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage3;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckedListBox cblContractSpecialist
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cblContractSpecialist;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cblContractSpecialist = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label39
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label39;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label39 = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridView gvWebUsers
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _gvWebUsers;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var handler = new System.Windows.Forms.DataGridViewCellEventHandler(gvWebUsers_CellDoubleClick);
                if (_gvWebUsers != null)
                {
                    _gvWebUsers.CellDoubleClick -= handler;
                }

                _gvWebUsers = value;
                if (_gvWebUsers != null)
                {
                    _gvWebUsers.CellDoubleClick += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colId
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colId;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colId = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colUsername
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colUsername;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colUsername = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colFirstName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colFirstName;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colFirstName = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLastName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colLastName;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colLastName = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLastLogin
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colLastLogin;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colLastLogin = value;
            }
        }

        internal virtual PermissionButton btnSave
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnSave;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var handler = new System.EventHandler(btnSave_Click);
                if (_btnSave != null)
                {
                    _btnSave.Click -= handler;
                }

                _btnSave = value;
                if (_btnSave != null)
                {
                    _btnSave.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage4;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        internal virtual ServiceContractEntry_ClientCancellation tabClientCancellation_Contents
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _tabClientCancellation_Contents;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _tabClientCancellation_Contents = value;
            }
        }
    }
}
