namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class DriverDetailReportScreen : System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSelectAll")]
        private System.Windows.Forms.Button _btnSelectAll;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSelectNone")]
        private System.Windows.Forms.Button _btnSelectNone;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnCopy")]
        private System.Windows.Forms.Button _btnCopy;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnPrint")]
        private System.Windows.Forms.Button _btnPrint;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnExit")]
        private System.Windows.Forms.Button _btnExit;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label1")]
        private System.Windows.Forms.Label _Label1;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("lstContracts")]
        private System.Windows.Forms.CheckedListBox _lstContracts;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("gvCopy")]
        private System.Windows.Forms.DataGridView _gvCopy;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colContract")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colContract;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colName")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colName;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colAddress")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colAddress;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colPhone")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colPhone;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colEmail")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colEmail;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colDOB")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colDOB;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colSSN")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colSSN;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colEndorsements")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colEndorsements;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colDLNumber")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colDLNumber;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colDLExpire")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colDLExpire;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colMCExpire")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colMCExpire;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colMVRExpire")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colMVRExpire;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colCOVExpire")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colCOVExpire;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colPreEmp")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colPreEmp;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colHireDate")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colHireDate;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colSuspended")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colSuspended;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colLocation")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colLocation;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colHAZMATExpire")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colHAZMATExpire;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colTWICExpire")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colTWICExpire;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colTermDate")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colTermDate;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colIntraInter")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colIntraInter;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colRestrictions")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colRestrictions;
        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("colLogsRequired")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colLogsRequired;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DriverDetailReportScreen));
            btnSelectAll = new System.Windows.Forms.Button();
            btnSelectNone = new System.Windows.Forms.Button();
            btnCopy = new System.Windows.Forms.Button();
            btnPrint = new System.Windows.Forms.Button();
            btnExit = new System.Windows.Forms.Button();
            Label1 = new System.Windows.Forms.Label();
            lstContracts = new System.Windows.Forms.CheckedListBox();
            gvCopy = new System.Windows.Forms.DataGridView();
            colContract = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colAddress = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colPhone = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEmail = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colDOB = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colSSN = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEndorsements = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colDLNumber = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colDLExpire = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colMCExpire = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colMVRExpire = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colCOVExpire = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colPreEmp = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colHireDate = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colSuspended = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colLocation = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colHAZMATExpire = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colTWICExpire = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colTermDate = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colIntraInter = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colRestrictions = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colLogsRequired = new System.Windows.Forms.DataGridViewTextBoxColumn();
            ((System.ComponentModel.ISupportInitialize)gvCopy).BeginInit();
            SuspendLayout();
            // 
            // btnSelectAll
            // 
            btnSelectAll.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left;
            btnSelectAll.Location = new System.Drawing.Point(73, 112);
            btnSelectAll.Name = "btnSelectAll";
            btnSelectAll.Size = new System.Drawing.Size(75, 23);
            btnSelectAll.TabIndex = 1;
            btnSelectAll.Text = "Select All";
            btnSelectAll.UseVisualStyleBackColor = true;
            // 
            // btnSelectNone
            // 
            btnSelectNone.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            btnSelectNone.Location = new System.Drawing.Point(245, 112);
            btnSelectNone.Name = "btnSelectNone";
            btnSelectNone.Size = new System.Drawing.Size(75, 23);
            btnSelectNone.TabIndex = 2;
            btnSelectNone.Text = "Select None";
            btnSelectNone.UseVisualStyleBackColor = true;
            // 
            // btnCopy
            // 
            btnCopy.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            btnCopy.Location = new System.Drawing.Point(73, 147);
            btnCopy.Name = "btnCopy";
            btnCopy.Size = new System.Drawing.Size(75, 23);
            btnCopy.TabIndex = 3;
            btnCopy.Text = "Copy";
            btnCopy.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            btnPrint.Location = new System.Drawing.Point(160, 147);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 4;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(245, 147);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 5;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(55, 13);
            Label1.TabIndex = 6;
            Label1.Text = "Contracts:";
            // 
            // lstContracts
            // 
            lstContracts.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            lstContracts.FormattingEnabled = true;
            lstContracts.Location = new System.Drawing.Point(73, 12);
            lstContracts.Name = "lstContracts";
            lstContracts.Size = new System.Drawing.Size(247, 94);
            lstContracts.TabIndex = 0;
            // 
            // gvCopy
            // 
            gvCopy.AllowUserToAddRows = false;
            gvCopy.AllowUserToDeleteRows = false;
            gvCopy.AllowUserToResizeColumns = false;
            gvCopy.AllowUserToResizeRows = false;
            gvCopy.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText;
            gvCopy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvCopy.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { colContract, colName, colAddress, colPhone, colEmail, colDOB, colSSN, colEndorsements, colDLNumber, colDLExpire, colMCExpire, colMVRExpire, colCOVExpire, colPreEmp, colHireDate, colSuspended, colLocation, colHAZMATExpire, colTWICExpire, colTermDate, colIntraInter, colRestrictions, colLogsRequired });
            gvCopy.Location = new System.Drawing.Point(12, 112);
            gvCopy.Name = "gvCopy";
            gvCopy.ReadOnly = true;
            gvCopy.Size = new System.Drawing.Size(55, 58);
            gvCopy.TabIndex = 7;
            gvCopy.TabStop = false;
            gvCopy.Visible = false;
            // 
            // colContract
            // 
            colContract.HeaderText = "Contract";
            colContract.Name = "colContract";
            colContract.ReadOnly = true;
            // 
            // colName
            // 
            colName.HeaderText = "Name";
            colName.Name = "colName";
            colName.ReadOnly = true;
            // 
            // colAddress
            // 
            colAddress.HeaderText = "Address";
            colAddress.Name = "colAddress";
            colAddress.ReadOnly = true;
            // 
            // colPhone
            // 
            colPhone.HeaderText = "Phone";
            colPhone.Name = "colPhone";
            colPhone.ReadOnly = true;
            // 
            // colEmail
            // 
            colEmail.HeaderText = "Email";
            colEmail.Name = "colEmail";
            colEmail.ReadOnly = true;
            // 
            // colDOB
            // 
            colDOB.HeaderText = "DOB";
            colDOB.Name = "colDOB";
            colDOB.ReadOnly = true;
            // 
            // colSSN
            // 
            colSSN.HeaderText = "SSN";
            colSSN.Name = "colSSN";
            colSSN.ReadOnly = true;
            // 
            // colEndorsements
            // 
            colEndorsements.HeaderText = "Endorsements";
            colEndorsements.Name = "colEndorsements";
            colEndorsements.ReadOnly = true;
            // 
            // colDLNumber
            // 
            colDLNumber.HeaderText = "DL Number";
            colDLNumber.Name = "colDLNumber";
            colDLNumber.ReadOnly = true;
            // 
            // colDLExpire
            // 
            colDLExpire.HeaderText = "DL Expire";
            colDLExpire.Name = "colDLExpire";
            colDLExpire.ReadOnly = true;
            // 
            // colMCExpire
            // 
            colMCExpire.HeaderText = "MC Expire";
            colMCExpire.Name = "colMCExpire";
            colMCExpire.ReadOnly = true;
            // 
            // colMVRExpire
            // 
            colMVRExpire.HeaderText = "MVR Expire";
            colMVRExpire.Name = "colMVRExpire";
            colMVRExpire.ReadOnly = true;
            // 
            // colCOVExpire
            // 
            colCOVExpire.HeaderText = "COV Expire";
            colCOVExpire.Name = "colCOVExpire";
            colCOVExpire.ReadOnly = true;
            // 
            // colPreEmp
            // 
            colPreEmp.HeaderText = "PreEmp";
            colPreEmp.Name = "colPreEmp";
            colPreEmp.ReadOnly = true;
            // 
            // colHireDate
            // 
            colHireDate.HeaderText = "Hire Date";
            colHireDate.Name = "colHireDate";
            colHireDate.ReadOnly = true;
            // 
            // colSuspended
            // 
            colSuspended.HeaderText = "Suspended";
            colSuspended.Name = "colSuspended";
            colSuspended.ReadOnly = true;
            // 
            // colLocation
            // 
            colLocation.HeaderText = "Location";
            colLocation.Name = "colLocation";
            colLocation.ReadOnly = true;
            // 
            // colHAZMATExpire
            // 
            colHAZMATExpire.HeaderText = "HAZMAT Expire";
            colHAZMATExpire.Name = "colHAZMATExpire";
            colHAZMATExpire.ReadOnly = true;
            // 
            // colTWICExpire
            // 
            colTWICExpire.HeaderText = "TWIC Expire";
            colTWICExpire.Name = "colTWICExpire";
            colTWICExpire.ReadOnly = true;
            // 
            // colTermDate
            // 
            colTermDate.HeaderText = "Term Date";
            colTermDate.Name = "colTermDate";
            colTermDate.ReadOnly = true;
            // 
            // colIntraInter
            // 
            colIntraInter.HeaderText = "Intra/Inter";
            colIntraInter.Name = "colIntraInter";
            colIntraInter.ReadOnly = true;
            // 
            // colRestrictions
            // 
            colRestrictions.HeaderText = "Restrictions";
            colRestrictions.Name = "colRestrictions";
            colRestrictions.ReadOnly = true;
            // 
            // colLogsRequired
            // 
            colLogsRequired.HeaderText = "Log Required";
            colLogsRequired.Name = "colLogsRequired";
            colLogsRequired.ReadOnly = true;
            // 
            // DriverDetailReportScreen
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(332, 182);
            Controls.Add(gvCopy);
            Controls.Add(Label1);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(btnCopy);
            Controls.Add(btnSelectNone);
            Controls.Add(btnSelectAll);
            Controls.Add(lstContracts);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "DriverDetailReportScreen";
            Text = "Driver Detail Report";
            ((System.ComponentModel.ISupportInitialize)gvCopy).EndInit();
            ResumeLayout(false);
            PerformLayout();

        }

        internal virtual System.Windows.Forms.Button btnSelectAll
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnSelectAll;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_1 = btnSelectAll_Click;
                if (_btnSelectAll != null)
                    _btnSelectAll.Click -= value_1;
                _btnSelectAll = value;
                if (_btnSelectAll != null)
                    _btnSelectAll.Click += value_1;
            }
        }

        internal virtual System.Windows.Forms.Button btnSelectNone
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnSelectNone;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_1 = btnSelectNone_Click;
                if (_btnSelectNone != null)
                    _btnSelectNone.Click -= value_1;
                _btnSelectNone = value;
                if (_btnSelectNone != null)
                    _btnSelectNone.Click += value_1;
            }
        }

        internal virtual System.Windows.Forms.Button btnCopy
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnCopy;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_1 = btnCopy_Click;
                if (_btnCopy != null)
                    _btnCopy.Click -= value_1;
                _btnCopy = value;
                if (_btnCopy != null)
                    _btnCopy.Click += value_1;
            }
        }

        internal virtual System.Windows.Forms.Button btnPrint
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnPrint;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_1 = btnPrint_Click;
                if (_btnPrint != null)
                    _btnPrint.Click -= value_1;
                _btnPrint = value;
                if (_btnPrint != null)
                    _btnPrint.Click += value_1;
            }
        }

        internal virtual System.Windows.Forms.Button btnExit
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnExit;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_1 = btnExit_Click;
                if (_btnExit != null)
                    _btnExit.Click -= value_1;
                _btnExit = value;
                if (_btnExit != null)
                    _btnExit.Click += value_1;
            }
        }

        internal virtual System.Windows.Forms.Label Label1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        internal virtual System.Windows.Forms.CheckedListBox lstContracts
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _lstContracts;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lstContracts = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridView gvCopy
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _gvCopy;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _gvCopy = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colContract
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colContract;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colContract = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colName
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colName;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colName = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colAddress
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colAddress;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colAddress = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colPhone
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colPhone;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colPhone = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEmail
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colEmail;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colEmail = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDOB
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colDOB;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDOB = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colSSN
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colSSN;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colSSN = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEndorsements
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colEndorsements;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colEndorsements = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDLNumber
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colDLNumber;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDLNumber = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDLExpire
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colDLExpire;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDLExpire = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colMCExpire
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colMCExpire;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colMCExpire = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colMVRExpire
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colMVRExpire;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colMVRExpire = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colCOVExpire
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colCOVExpire;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colCOVExpire = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colPreEmp
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colPreEmp;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colPreEmp = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colHireDate
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colHireDate;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colHireDate = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colSuspended
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colSuspended;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colSuspended = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLocation
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colLocation;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colLocation = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colHAZMATExpire
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colHAZMATExpire;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colHAZMATExpire = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colTWICExpire
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colTWICExpire;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colTWICExpire = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colTermDate
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colTermDate;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colTermDate = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colIntraInter
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colIntraInter;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colIntraInter = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colRestrictions
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colRestrictions;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colRestrictions = value;
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLogsRequired
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _colLogsRequired;
            }

            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colLogsRequired = value;
            }
        }
    }
}
