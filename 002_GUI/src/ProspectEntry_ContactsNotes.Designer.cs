using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ProspectEntry_ContactsNotes : System.Windows.Forms.UserControl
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
            colId = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEmployee = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colStart = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEnd = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colType = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colTravelTime = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colShortDesc = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colLocation = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colStatus = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEntered = new System.Windows.Forms.DataGridViewTextBoxColumn();
            colEdited = new System.Windows.Forms.DataGridViewTextBoxColumn();
            gvContacts = new System.Windows.Forms.DataGridView();
            btnAdd = new PermissionButton();
            btnEdit = new PermissionButton();
            btnDelete = new PermissionButton();
            btnDocs = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)gvContacts).BeginInit();
            SuspendLayout();
            // 
            // gvContacts
            // 
            gvContacts.AllowUserToAddRows = false;
            gvContacts.AllowUserToDeleteRows = false;
            gvContacts.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            gvContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvContacts.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { colId, colEmployee, colStart, colEnd, colType, colTravelTime, colShortDesc, colLocation, colStatus, colEntered, colEdited });
            var dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            gvContacts.DefaultCellStyle = dataGridViewCellStyle1;
            gvContacts.Location = new System.Drawing.Point(84, 3);
            gvContacts.Name = "gvContacts";
            gvContacts.ReadOnly = true;
            gvContacts.Size = new System.Drawing.Size(242, 128);
            gvContacts.TabIndex = 0;
            // 
            // btnAdd
            // 
            btnAdd.HasPermission = true;
            btnAdd.Location = new System.Drawing.Point(3, 3);
            btnAdd.Name = "btnAdd";
            btnAdd.Size = new System.Drawing.Size(75, 23);
            btnAdd.TabIndex = 1;
            btnAdd.Text = "Add";
            btnAdd.UseVisualStyleBackColor = true;
            // 
            // btnEdit
            // 
            btnEdit.HasPermission = true;
            btnEdit.Location = new System.Drawing.Point(3, 32);
            btnEdit.Name = "btnEdit";
            btnEdit.Size = new System.Drawing.Size(75, 23);
            btnEdit.TabIndex = 2;
            btnEdit.Text = "Edit";
            btnEdit.UseVisualStyleBackColor = true;
            // 
            // btnDelete
            // 
            btnDelete.HasPermission = true;
            btnDelete.Location = new System.Drawing.Point(3, 61);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new System.Drawing.Size(75, 23);
            btnDelete.TabIndex = 3;
            btnDelete.Text = "Delete";
            btnDelete.UseVisualStyleBackColor = true;
            // 
            // btnDocs
            // 
            btnDocs.Location = new System.Drawing.Point(3, 90);
            btnDocs.Name = "btnDocs";
            btnDocs.Size = new System.Drawing.Size(75, 23);
            btnDocs.TabIndex = 4;
            btnDocs.Text = "Docs";
            btnDocs.UseVisualStyleBackColor = true;
            // 
            // colId
            // 
            colId.HeaderText = "ID";
            colId.Name = "colId";
            colId.ReadOnly = true;
            // 
            // colEmployee
            // 
            colEmployee.HeaderText = "Employee";
            colEmployee.Name = "colEmployee";
            colEmployee.ReadOnly = true;
            // 
            // colStart
            // 
            var dataGridViewCellStyle2 = new System.Windows.Forms.DataGridViewCellStyle();
            dataGridViewCellStyle2.Format = "g";
            dataGridViewCellStyle2.NullValue = null;
            colStart.DefaultCellStyle = dataGridViewCellStyle2;
            colStart.HeaderText = "Start";
            colStart.Name = "colStart";
            colStart.ReadOnly = true;
            // 
            // colEnd
            // 
            var dataGridViewCellStyle3 = new System.Windows.Forms.DataGridViewCellStyle();
            dataGridViewCellStyle3.Format = "g";
            dataGridViewCellStyle3.NullValue = null;
            colEnd.DefaultCellStyle = dataGridViewCellStyle3;
            colEnd.HeaderText = "End";
            colEnd.Name = "colEnd";
            colEnd.ReadOnly = true;
            // 
            // colType
            // 
            colType.HeaderText = "Type";
            colType.Name = "colType";
            colType.ReadOnly = true;
            // 
            // colTravelTime
            // 
            colTravelTime.HeaderText = "TravelTime";
            colTravelTime.Name = "colTravelTime";
            colTravelTime.ReadOnly = true;
            // 
            // colShortDesc
            // 
            colShortDesc.HeaderText = "Short Desc.";
            colShortDesc.Name = "colShortDesc";
            colShortDesc.ReadOnly = true;
            // 
            // colLocation
            // 
            colLocation.HeaderText = "Location";
            colLocation.Name = "colLocation";
            colLocation.ReadOnly = true;
            // 
            // colStatus
            // 
            colStatus.HeaderText = "Status";
            colStatus.Name = "colStatus";
            colStatus.ReadOnly = true;
            // 
            // colEntered
            // 
            var dataGridViewCellStyle4 = new System.Windows.Forms.DataGridViewCellStyle();
            dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            colEntered.DefaultCellStyle = dataGridViewCellStyle4;
            colEntered.HeaderText = "Entered";
            colEntered.Name = "colEntered";
            colEntered.ReadOnly = true;
            // 
            // colEdited
            // 
            var dataGridViewCellStyle5 = new System.Windows.Forms.DataGridViewCellStyle();
            dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            colEdited.DefaultCellStyle = dataGridViewCellStyle5;
            colEdited.HeaderText = "Edited";
            colEdited.Name = "colEdited";
            colEdited.ReadOnly = true;
            // 
            // ProspectEntry_ContactsNotes
            // 
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            Controls.Add(btnDocs);
            Controls.Add(btnDelete);
            Controls.Add(btnEdit);
            Controls.Add(btnAdd);
            Controls.Add(gvContacts);
            Name = "ProspectEntry_ContactsNotes";
            Size = new System.Drawing.Size(329, 134);
            ((System.ComponentModel.ISupportInitialize)gvContacts).EndInit();
            ResumeLayout(false);
        }

        internal virtual System.Windows.Forms.DataGridView gvContacts
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _gvContacts;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler value1 = gvContacts_SelectionChanged;
                if (_gvContacts != null)
                    _gvContacts.SelectionChanged -= value1;
                _gvContacts = value;
                if (_gvContacts != null)
                    _gvContacts.SelectionChanged += value1;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridView _gvContacts;

        internal virtual PermissionButton btnAdd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnAdd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler value1 = btnAdd_Click;
                if (_btnAdd != null)
                    _btnAdd.Click -= value1;
                _btnAdd = value;
                if (_btnAdd != null)
                    _btnAdd.Click += value1;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private PermissionButton _btnAdd;

        internal virtual PermissionButton btnEdit
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnEdit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler value1 = btnEdit_Click;
                if (_btnEdit != null)
                    _btnEdit.Click -= value1;
                _btnEdit = value;
                if (_btnEdit != null)
                    _btnEdit.Click += value1;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private PermissionButton _btnEdit;

        internal virtual PermissionButton btnDelete
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnDelete;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler value1 = btnDelete_Click;
                if (_btnDelete != null)
                    _btnDelete.Click -= value1;
                _btnDelete = value;
                if (_btnDelete != null)
                    _btnDelete.Click += value1;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private PermissionButton _btnDelete;

        internal virtual System.Windows.Forms.Button btnDocs
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler value1 = btnDocs_Click;
                if (_btnDocs != null)
                    _btnDocs.Click -= value1;
                _btnDocs = value;
                if (_btnDocs != null)
                    _btnDocs.Click += value1;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _btnDocs;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colId
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colId = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colId;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEmployee
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colEmployee;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colEmployee = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colEmployee;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colStart
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colStart;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colStart = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colStart;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEnd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colEnd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colEnd = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colEnd;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colType
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colType = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colType;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colTravelTime
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colTravelTime;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colTravelTime = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colTravelTime;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colShortDesc
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colShortDesc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colShortDesc = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colShortDesc;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLocation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colLocation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colLocation = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colLocation;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colStatus
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colStatus = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colStatus;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEntered
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colEntered;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colEntered = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colEntered;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEdited
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colEdited;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _colEdited = value;
            }
        }

        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colEdited;
    }
}
