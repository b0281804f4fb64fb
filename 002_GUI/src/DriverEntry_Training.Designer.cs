namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class DriverEntry_Training : System.Windows.Forms.UserControl
    {

        // UserControl overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var gvTraining_CellStyle_ColTrainingDate = new System.Windows.Forms.DataGridViewCellStyle();
            var gvTraining_CellStyle_ColExpires = new System.Windows.Forms.DataGridViewCellStyle();
            this.txtId = new System.Windows.Forms.TextBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.txtSpecific = new System.Windows.Forms.TextBox();
            this.lblSpecific = new System.Windows.Forms.Label();
            this.dtTraining = new System.Windows.Forms.DateTimePicker();
            this.dtExpires = new System.Windows.Forms.DateTimePicker();
            this.Label4 = new System.Windows.Forms.Label();
            this.chkExpires = new System.Windows.Forms.CheckBox();
            this.txtNotes = new System.Windows.Forms.TextBox();
            this.lblNotes = new System.Windows.Forms.Label();
            this.gvTraining = new System.Windows.Forms.DataGridView();
            this.colId = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colTopicId = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colTopic = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colSpecific = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDate = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colExpires = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colNotes = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colEntered = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colEdited = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.grpItemInfo = new System.Windows.Forms.GroupBox();
            this.btnNew = new GUI.PermissionButton();
            this.btnDocs = new GUI.PermissionButton();
            this.ddlTopic = new GUI.HintedComboBox();
            this.btnDelete = new GUI.PermissionButton();
            this.btnSave = new GUI.PermissionButton();
            this.validator = new GUI.Validator();
            ((System.ComponentModel.ISupportInitialize)(this.gvTraining)).BeginInit();
            this.grpItemInfo.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.validator)).BeginInit();
            this.SuspendLayout();
            // 
            // txtId
            // 
            this.txtId.Enabled = false;
            this.txtId.Location = new System.Drawing.Point(90, 19);
            this.txtId.Name = "txtId";
            this.txtId.Size = new System.Drawing.Size(100, 20);
            this.txtId.TabIndex = 0;
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(22, 22);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(62, 13);
            this.Label1.TabIndex = 2;
            this.Label1.Text = "Training ID:";
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(6, 48);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(78, 13);
            this.Label2.TabIndex = 3;
            this.Label2.Text = "Training Topic:";
            // 
            // txtSpecific
            // 
            this.txtSpecific.Location = new System.Drawing.Point(90, 72);
            this.txtSpecific.MaxLength = 250;
            this.txtSpecific.Name = "txtSpecific";
            this.txtSpecific.Size = new System.Drawing.Size(248, 20);
            this.txtSpecific.TabIndex = 4;
            // 
            // lblSpecific
            // 
            this.lblSpecific.AutoSize = true;
            this.lblSpecific.Location = new System.Drawing.Point(6, 75);
            this.lblSpecific.Name = "lblSpecific";
            this.lblSpecific.Size = new System.Drawing.Size(78, 13);
            this.lblSpecific.TabIndex = 5;
            this.lblSpecific.Text = "Specific Topic:";
            // 
            // dtTraining
            // 
            this.dtTraining.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.dtTraining.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtTraining.Location = new System.Drawing.Point(499, 45);
            this.dtTraining.Name = "dtTraining";
            this.dtTraining.Size = new System.Drawing.Size(100, 20);
            this.dtTraining.TabIndex = 6;
            // 
            // dtExpires
            // 
            this.dtExpires.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.dtExpires.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtExpires.Location = new System.Drawing.Point(499, 72);
            this.dtExpires.Name = "dtExpires";
            this.dtExpires.Size = new System.Drawing.Size(100, 20);
            this.dtExpires.TabIndex = 7;
            // 
            // Label4
            // 
            this.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(419, 48);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(74, 13);
            this.Label4.TabIndex = 8;
            this.Label4.Text = "Training Date:";
            // 
            // chkExpires
            // 
            this.chkExpires.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.chkExpires.AutoSize = true;
            this.chkExpires.Location = new System.Drawing.Point(392, 74);
            this.chkExpires.Name = "chkExpires";
            this.chkExpires.Size = new System.Drawing.Size(104, 17);
            this.chkExpires.TabIndex = 9;
            this.chkExpires.Text = "Training Expires:";
            this.chkExpires.UseVisualStyleBackColor = true;
            // 
            // txtNotes
            // 
            this.txtNotes.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.txtNotes.Location = new System.Drawing.Point(50, 98);
            this.txtNotes.Multiline = true;
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Size = new System.Drawing.Size(549, 74);
            this.txtNotes.TabIndex = 10;
            // 
            // lblNotes
            // 
            this.lblNotes.AutoSize = true;
            this.lblNotes.Location = new System.Drawing.Point(6, 101);
            this.lblNotes.Name = "lblNotes";
            this.lblNotes.Size = new System.Drawing.Size(38, 13);
            this.lblNotes.TabIndex = 11;
            this.lblNotes.Text = "Notes:";
            // 
            // gvTraining
            // 
            this.gvTraining.AllowUserToAddRows = false;
            this.gvTraining.AllowUserToDeleteRows = false;
            this.gvTraining.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.gvTraining.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gvTraining.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { this.colId, this.colTopicId, this.colTopic, this.colSpecific, this.colDate, this.colExpires, this.colNotes, this.colEntered, this.colEdited });
            this.gvTraining.Location = new System.Drawing.Point(3, 216);
            this.gvTraining.Name = "gvTraining";
            this.gvTraining.ReadOnly = true;
            this.gvTraining.Size = new System.Drawing.Size(759, 173);
            this.gvTraining.TabIndex = 14;
            // 
            // colId
            // 
            this.colId.HeaderText = "ID";
            this.colId.Name = "colId";
            this.colId.ReadOnly = true;
            // 
            // colTopicId
            // 
            this.colTopicId.HeaderText = "TopicId";
            this.colTopicId.Name = "colTopicId";
            this.colTopicId.ReadOnly = true;
            this.colTopicId.Visible = false;
            // 
            // colTopic
            // 
            this.colTopic.HeaderText = "Topic";
            this.colTopic.Name = "colTopic";
            this.colTopic.ReadOnly = true;
            // 
            // colSpecific
            // 
            this.colSpecific.HeaderText = "Specific";
            this.colSpecific.Name = "colSpecific";
            this.colSpecific.ReadOnly = true;
            // 
            // colDate
            // 
            gvTraining_CellStyle_ColTrainingDate.Format = "d";
            gvTraining_CellStyle_ColTrainingDate.NullValue = null;
            this.colDate.DefaultCellStyle = gvTraining_CellStyle_ColTrainingDate;
            this.colDate.HeaderText = "Date";
            this.colDate.Name = "colDate";
            this.colDate.ReadOnly = true;
            // 
            // colExpires
            // 
            gvTraining_CellStyle_ColExpires.Format = "d";
            this.colExpires.DefaultCellStyle = gvTraining_CellStyle_ColExpires;
            this.colExpires.HeaderText = "Expires";
            this.colExpires.Name = "colExpires";
            this.colExpires.ReadOnly = true;
            // 
            // colNotes
            // 
            this.colNotes.HeaderText = "Notes";
            this.colNotes.Name = "colNotes";
            this.colNotes.ReadOnly = true;
            // 
            // colEntered
            // 
            this.colEntered.HeaderText = "Entered";
            this.colEntered.Name = "colEntered";
            this.colEntered.ReadOnly = true;
            // 
            // colEdited
            // 
            this.colEdited.HeaderText = "Edited";
            this.colEdited.Name = "colEdited";
            this.colEdited.ReadOnly = true;
            // 
            // grpItemInfo
            // 
            this.grpItemInfo.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.grpItemInfo.Controls.Add(this.btnNew);
            this.grpItemInfo.Controls.Add(this.btnDocs);
            this.grpItemInfo.Controls.Add(this.txtId);
            this.grpItemInfo.Controls.Add(this.ddlTopic);
            this.grpItemInfo.Controls.Add(this.btnDelete);
            this.grpItemInfo.Controls.Add(this.Label1);
            this.grpItemInfo.Controls.Add(this.btnSave);
            this.grpItemInfo.Controls.Add(this.Label2);
            this.grpItemInfo.Controls.Add(this.lblNotes);
            this.grpItemInfo.Controls.Add(this.txtSpecific);
            this.grpItemInfo.Controls.Add(this.txtNotes);
            this.grpItemInfo.Controls.Add(this.lblSpecific);
            this.grpItemInfo.Controls.Add(this.chkExpires);
            this.grpItemInfo.Controls.Add(this.dtTraining);
            this.grpItemInfo.Controls.Add(this.Label4);
            this.grpItemInfo.Controls.Add(this.dtExpires);
            this.grpItemInfo.Location = new System.Drawing.Point(3, 3);
            this.grpItemInfo.MaximumSize = new System.Drawing.Size(1024, 207);
            this.grpItemInfo.MinimumSize = new System.Drawing.Size(599, 207);
            this.grpItemInfo.Name = "grpItemInfo";
            this.grpItemInfo.Size = new System.Drawing.Size(605, 207);
            this.grpItemInfo.TabIndex = 15;
            this.grpItemInfo.TabStop = false;
            this.grpItemInfo.Text = "Training Item:";
            // 
            // btnNew
            // 
            this.btnNew.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            this.btnNew.HasPermission = true;
            this.btnNew.Location = new System.Drawing.Point(362, 178);
            this.btnNew.Name = "btnNew";
            this.btnNew.Size = new System.Drawing.Size(75, 23);
            this.btnNew.TabIndex = 21;
            this.btnNew.Text = "New";
            this.btnNew.UseVisualStyleBackColor = true;
            // 
            // btnDocs
            // 
            this.btnDocs.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            this.btnDocs.HasPermission = true;
            this.btnDocs.Location = new System.Drawing.Point(524, 178);
            this.btnDocs.Name = "btnDocs";
            this.btnDocs.Size = new System.Drawing.Size(75, 23);
            this.btnDocs.TabIndex = 23;
            this.btnDocs.Text = "Docs";
            this.btnDocs.UseVisualStyleBackColor = true;
            // 
            // ddlTopic
            // 
            this.ddlTopic.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlTopic.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlTopic.FormattingEnabled = true;
            this.ddlTopic.Location = new System.Drawing.Point(90, 45);
            this.ddlTopic.Name = "ddlTopic";
            this.ddlTopic.Size = new System.Drawing.Size(248, 21);
            this.ddlTopic.Strict = true;
            this.ddlTopic.TabIndex = 1;
            // 
            // btnDelete
            // 
            this.btnDelete.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            this.btnDelete.HasPermission = true;
            this.btnDelete.Location = new System.Drawing.Point(443, 178);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new System.Drawing.Size(75, 23);
            this.btnDelete.TabIndex = 22;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            // 
            // btnSave
            // 
            this.btnSave.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            this.btnSave.HasPermission = true;
            this.btnSave.Location = new System.Drawing.Point(281, 178);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(75, 23);
            this.btnSave.TabIndex = 20;
            this.btnSave.Text = "Save";
            this.btnSave.UseVisualStyleBackColor = true;
            // 
            // validator
            // 
            this.validator.ContainerControl = this;
            this.validator.Enabled = true;
            // 
            // DriverEntry_Training
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.grpItemInfo);
            this.Controls.Add(this.gvTraining);
            this.Name = "DriverEntry_Training";
            this.Size = new System.Drawing.Size(765, 392);
            ((System.ComponentModel.ISupportInitialize)(this.gvTraining)).EndInit();
            this.grpItemInfo.ResumeLayout(false);
            this.grpItemInfo.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.validator)).EndInit();
            this.ResumeLayout(false);
        }

        internal virtual HintedComboBox ddlTopic
        {
            get
            {
                return _ddlTopic;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(ddlTopic_SelectedIndexChanged);
                if (_ddlTopic != null)
                {
                    _ddlTopic.SelectedIndexChanged -= eventHandler;
                }

                _ddlTopic = value;
                if (_ddlTopic != null)
                {
                    _ddlTopic.SelectedIndexChanged += eventHandler;
                }
            }
        }

        private HintedComboBox _ddlTopic;
        internal virtual System.Windows.Forms.TextBox txtId
        {
            get
            {
                return _txtId;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtId = value;
            }
        }

        private System.Windows.Forms.TextBox _txtId;
        internal virtual System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private System.Windows.Forms.Label _Label1;
        internal virtual System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private System.Windows.Forms.Label _Label2;
        internal virtual System.Windows.Forms.TextBox txtSpecific
        {
            get
            {
                return _txtSpecific;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSpecific = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSpecific;
        internal virtual System.Windows.Forms.Label lblSpecific
        {
            get
            {
                return _lblSpecific;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblSpecific = value;
            }
        }

        private System.Windows.Forms.Label _lblSpecific;
        internal virtual System.Windows.Forms.DateTimePicker dtTraining
        {
            get
            {
                return _dtTraining;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtTraining = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtTraining;
        internal virtual System.Windows.Forms.DateTimePicker dtExpires
        {
            get
            {
                return _dtExpires;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtExpires = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtExpires;
        internal virtual System.Windows.Forms.Label Label4
        {
            get
            {
                return _Label4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        private System.Windows.Forms.Label _Label4;
        internal virtual System.Windows.Forms.CheckBox chkExpires
        {
            get
            {
                return _chkExpires;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler((object a0, System.EventArgs a1) => chkExpires_CheckedChanged());
                if (_chkExpires != null)
                {
                    _chkExpires.CheckedChanged -= eventHandler;
                }

                _chkExpires = value;
                if (_chkExpires != null)
                {
                    _chkExpires.CheckedChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.CheckBox _chkExpires;
        internal virtual System.Windows.Forms.TextBox txtNotes
        {
            get
            {
                return _txtNotes;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNotes = value;
            }
        }

        private System.Windows.Forms.TextBox _txtNotes;
        internal virtual System.Windows.Forms.Label lblNotes
        {
            get
            {
                return _lblNotes;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblNotes = value;
            }
        }

        private System.Windows.Forms.Label _lblNotes;
        internal virtual PermissionButton btnSave
        {
            get
            {
                return _btnSave;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(btnSave_Click);
                if (_btnSave != null)
                {
                    _btnSave.Click -= eventHandler;
                }

                _btnSave = value;
                if (_btnSave != null)
                {
                    _btnSave.Click += eventHandler;
                }
            }
        }

        private PermissionButton _btnSave;
        internal virtual System.Windows.Forms.DataGridView gvTraining
        {
            get
            {
                return _gvTraining;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(gvTraining_SelectionChanged);
                var cellEventHandler = new System.Windows.Forms.DataGridViewCellEventHandler(gvTraining_CellContentClick);
                if (_gvTraining != null)
                {
                    _gvTraining.SelectionChanged -= eventHandler;
                    _gvTraining.CellContentClick -= cellEventHandler;
                }

                _gvTraining = value;
                if (_gvTraining != null)
                {
                    _gvTraining.SelectionChanged += eventHandler;
                    _gvTraining.CellContentClick += cellEventHandler;
                }
            }
        }

        private System.Windows.Forms.DataGridView _gvTraining;
        internal virtual System.Windows.Forms.GroupBox grpItemInfo
        {
            get
            {
                return _grpItemInfo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grpItemInfo = value;
            }
        }

        private System.Windows.Forms.GroupBox _grpItemInfo;
        internal virtual PermissionButton btnDocs
        {
            get
            {
                return _btnDocs;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(btnDocs_Click);
                if (_btnDocs != null)
                {
                    _btnDocs.Click -= eventHandler;
                }

                _btnDocs = value;
                if (_btnDocs != null)
                {
                    _btnDocs.Click += eventHandler;
                }
            }
        }

        private PermissionButton _btnDocs;
        internal virtual PermissionButton btnDelete
        {
            get
            {
                return _btnDelete;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(btnDelete_Click);
                if (_btnDelete != null)
                {
                    _btnDelete.Click -= eventHandler;
                }

                _btnDelete = value;
                if (_btnDelete != null)
                {
                    _btnDelete.Click += eventHandler;
                }
            }
        }

        private PermissionButton _btnDelete;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colId
        {
            get
            {
                return _colId;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colId = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colId;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colTopicId
        {
            get
            {
                return _colTopicId;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colTopicId = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colTopicId;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colTopic
        {
            get
            {
                return _colTopic;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colTopic = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colTopic;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colSpecific
        {
            get
            {
                return _colSpecific;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colSpecific = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colSpecific;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDate
        {
            get
            {
                return _colDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDate = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDate;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colExpires
        {
            get
            {
                return _colExpires;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colExpires = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colExpires;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colNotes
        {
            get
            {
                return _colNotes;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colNotes = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colNotes;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEntered
        {
            get
            {
                return _colEntered;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colEntered = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colEntered;
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEdited
        {
            get
            {
                return _colEdited;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colEdited = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colEdited;
        internal virtual PermissionButton btnNew
        {
            get
            {
                return _btnNew;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(btnNew_Click);
                if (_btnNew != null)
                {
                    _btnNew.Click -= eventHandler;
                }

                _btnNew = value;
                if (_btnNew != null)
                {
                    _btnNew.Click += eventHandler;
                }
            }
        }

        private PermissionButton _btnNew;
        internal virtual Validator validator
        {
            get
            {
                return _validator;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _validator = value;
            }
        }

        private Validator _validator;
    }
}
