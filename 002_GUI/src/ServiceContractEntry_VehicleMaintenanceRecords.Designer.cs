using Microsoft.VisualBasic.CompilerServices;
namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class ServiceContractEntry_VehicleMaintenanceRecords : global::System.Windows.Forms.UserControl
    {
        private global::System.ComponentModel.IContainer components;

        // UserControl overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && this.components is object)
                {
                    this.components.Dispose();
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
            var DataGridViewCellStyle1 = new global::System.Windows.Forms.DataGridViewCellStyle();
            var DataGridViewCellStyle2 = new global::System.Windows.Forms.DataGridViewCellStyle();
            var DataGridViewCellStyle3 = new global::System.Windows.Forms.DataGridViewCellStyle();
            btnDeleteServiceItem = new PermissionButton();
            btnEditServiceItem = new PermissionButton();
            btnAddServiceItem = new PermissionButton();
            gvServiceItems = new global::System.Windows.Forms.DataGridView();
            colSeviceItemId = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column1 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            colServiceDate = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column5 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column8 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column2 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column3 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column4 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column6 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column7 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            ((global::System.ComponentModel.ISupportInitialize)gvServiceItems).BeginInit();
            SuspendLayout();
            // 
            // btnDeleteServiceItem
            // 
            btnDeleteServiceItem.HasPermission = true;
            btnDeleteServiceItem.Location = new global::System.Drawing.Point(0, 58);
            btnDeleteServiceItem.Name = "btnDeleteServiceItem";
            btnDeleteServiceItem.Size = new global::System.Drawing.Size(75, 23);
            btnDeleteServiceItem.TabIndex = 5;
            btnDeleteServiceItem.Text = "Delete";
            btnDeleteServiceItem.UseVisualStyleBackColor = true;
            // 
            // btnEditServiceItem
            // 
            btnEditServiceItem.HasPermission = true;
            btnEditServiceItem.Location = new global::System.Drawing.Point(0, 29);
            btnEditServiceItem.Name = "btnEditServiceItem";
            btnEditServiceItem.Size = new global::System.Drawing.Size(75, 23);
            btnEditServiceItem.TabIndex = 4;
            btnEditServiceItem.Text = "Edit";
            btnEditServiceItem.UseVisualStyleBackColor = true;
            // 
            // btnAddServiceItem
            // 
            btnAddServiceItem.HasPermission = true;
            btnAddServiceItem.Location = new global::System.Drawing.Point(0, 0);
            btnAddServiceItem.Name = "btnAddServiceItem";
            btnAddServiceItem.Size = new global::System.Drawing.Size(75, 23);
            btnAddServiceItem.TabIndex = 3;
            btnAddServiceItem.Text = "Add";
            btnAddServiceItem.UseVisualStyleBackColor = true;
            // 
            // gvServiceItems
            // 
            gvServiceItems.AllowUserToAddRows = false;
            gvServiceItems.AllowUserToDeleteRows = false;
            gvServiceItems.Anchor = (global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Left | global::System.Windows.Forms.AnchorStyles.Right);
            gvServiceItems.ColumnHeadersHeightSizeMode = global::System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gvServiceItems.Columns.AddRange(new global::System.Windows.Forms.DataGridViewColumn[] { this.colSeviceItemId, this.Column1, this.colServiceDate, this.Column5, this.Column8, this.Column2, this.Column3, this.Column4, this.Column6, this.Column7 });
            gvServiceItems.Location = new global::System.Drawing.Point(81, 0);
            gvServiceItems.Name = "gvServiceItems";
            gvServiceItems.ReadOnly = true;
            gvServiceItems.Size = new global::System.Drawing.Size(581, 374);
            gvServiceItems.TabIndex = 6;
            // 
            // colSeviceItemId
            // 
            colSeviceItemId.HeaderText = "ID";
            colSeviceItemId.Name = "colSeviceItemId";
            colSeviceItemId.ReadOnly = true;
            // 
            // Column1
            // 
            Column1.HeaderText = "Vehicle Unit";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // colServiceDate
            // 
            DataGridViewCellStyle1.Format = "d";
            DataGridViewCellStyle1.NullValue = null;
            colServiceDate.DefaultCellStyle = DataGridViewCellStyle1;
            colServiceDate.HeaderText = "Service Date";
            colServiceDate.Name = "colServiceDate";
            colServiceDate.ReadOnly = true;
            // 
            // Column5
            // 
            DataGridViewCellStyle2.Format = "d";
            Column5.DefaultCellStyle = DataGridViewCellStyle2;
            Column5.HeaderText = "Next Service Date";
            Column5.Name = "Column5";
            Column5.ReadOnly = true;
            // 
            // Column8
            // 
            Column8.HeaderText = "Service Task(s)";
            Column8.Name = "Column8";
            Column8.ReadOnly = true;
            // 
            // Column2
            // 
            Column2.HeaderText = "Description";
            Column2.Name = "Column2";
            Column2.ReadOnly = true;
            Column2.Width = 248;
            // 
            // Column3
            // 
            DataGridViewCellStyle3.Format = "C2";
            DataGridViewCellStyle3.NullValue = null;
            Column3.DefaultCellStyle = DataGridViewCellStyle3;
            Column3.HeaderText = "Cost";
            Column3.Name = "Column3";
            Column3.ReadOnly = true;
            // 
            // Column4
            // 
            Column4.HeaderText = "Odometer";
            Column4.Name = "Column4";
            Column4.ReadOnly = true;
            // 
            // Column6
            // 
            Column6.HeaderText = "Entered";
            Column6.Name = "Column6";
            Column6.ReadOnly = true;
            // 
            // Column7
            // 
            Column7.HeaderText = "Edited";
            Column7.Name = "Column7";
            Column7.ReadOnly = true;
            // 
            // ServiceContractEntry_VehicleMaintenanceRecords
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(gvServiceItems);
            Controls.Add(btnDeleteServiceItem);
            Controls.Add(btnEditServiceItem);
            Controls.Add(btnAddServiceItem);
            Name = "ServiceContractEntry_VehicleMaintenanceRecords";
            Size = new global::System.Drawing.Size(662, 374);
            ((global::System.ComponentModel.ISupportInitialize)gvServiceItems).EndInit();
            ResumeLayout(false);
        }

        private PermissionButton _btnDeleteServiceItem;

        internal virtual PermissionButton btnDeleteServiceItem
        {
            get
            {
                return _btnDeleteServiceItem;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = (s, e) => btnDelete_Click();
                if (_btnDeleteServiceItem is object)
                {
                    _btnDeleteServiceItem.Click -= value_Click;
                }

                _btnDeleteServiceItem = value;
                if (_btnDeleteServiceItem is object)
                {
                    _btnDeleteServiceItem.Click += value_Click;
                }
            }
        }

        private PermissionButton _btnEditServiceItem;

        internal virtual PermissionButton btnEditServiceItem
        {
            get
            {
                return _btnEditServiceItem;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = (s, e) => btnEdit_Click();
                if (_btnEditServiceItem is object)
                {
                    _btnEditServiceItem.Click -= value_Click;
                }

                _btnEditServiceItem = value;
                if (_btnEditServiceItem is object)
                {
                    _btnEditServiceItem.Click += value_Click;
                }
            }
        }

        private PermissionButton _btnAddServiceItem;

        internal virtual PermissionButton btnAddServiceItem
        {
            get
            {
                return _btnAddServiceItem;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_Click = (s, e) => btnAdd_Click();
                if (_btnAddServiceItem is object)
                {
                    _btnAddServiceItem.Click -= value_Click;
                }

                _btnAddServiceItem = value;
                if (_btnAddServiceItem is object)
                {
                    _btnAddServiceItem.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.DataGridView _gvServiceItems;

        internal virtual global::System.Windows.Forms.DataGridView gvServiceItems
        {
            get
            {
                return _gvServiceItems;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value_SelectionChanged = (s, e) => gvServiceItems_SelectionChanged();
                global::System.Windows.Forms.DataGridViewSortCompareEventHandler value_SortCompare = gvServiceItems_SortCompare;
                if (_gvServiceItems is object)
                {
                    _gvServiceItems.SelectionChanged -= value_SelectionChanged;
                    _gvServiceItems.SortCompare -= value_SortCompare;
                }

                _gvServiceItems = value;
                if (_gvServiceItems is object)
                {
                    _gvServiceItems.SelectionChanged += value_SelectionChanged;
                    _gvServiceItems.SortCompare += value_SortCompare;
                }
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _colSeviceItemId;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn colSeviceItemId
        {
            get
            {
                return _colSeviceItemId;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colSeviceItemId = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column1;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column1
        {
            get
            {
                return _Column1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column1 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _colServiceDate;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn colServiceDate
        {
            get
            {
                return _colServiceDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colServiceDate = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column5;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column5
        {
            get
            {
                return _Column5;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column5 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column8;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column8
        {
            get
            {
                return _Column8;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column8 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column2;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column2
        {
            get
            {
                return _Column2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column2 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column3;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column3
        {
            get
            {
                return _Column3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column3 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column4;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column4
        {
            get
            {
                return _Column4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column4 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column6;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column6
        {
            get
            {
                return _Column6;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column6 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column7;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column7
        {
            get
            {
                return _Column7;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column7 = value;
            }
        }
    }
}
