using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ServiceContractEntry_MaintenanceSchedules : UserControl
    {

        internal virtual PermissionButton btnAdd
        {
            get
            {
                return _btnAdd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = (sender, e) => btnAdd_Click();
                if (_btnAdd != null)
                {
                    _btnAdd.Click -= value2;
                }

                _btnAdd = value;
                if (_btnAdd != null)
                {
                    _btnAdd.Click += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkActiveOnly
        {
            get
            {
                return _chkActiveOnly;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = (sender, e) => chkActiveOnly_CheckedChanged();
                if (_chkActiveOnly != null)
                {
                    _chkActiveOnly.CheckedChanged -= value2;
                }

                _chkActiveOnly = value;
                if (_chkActiveOnly != null)
                {
                    _chkActiveOnly.CheckedChanged += value2;
                }
            }
        }

        internal virtual DataGridViewTextBoxColumn Column1
        {
            get
            {
                return _Column1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Column1 = value;
            }
        }

        internal virtual DataGridViewCheckBoxColumn Column7
        {
            get
            {
                return _Column7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Column7 = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colLabel
        {
            get
            {
                return _colLabel;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colLabel = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn Column3
        {
            get
            {
                return _Column3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Column3 = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn Column4
        {
            get
            {
                return _Column4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Column4 = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn Column5
        {
            get
            {
                return _Column5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Column5 = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn Column6
        {
            get
            {
                return _Column6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Column6 = value;
            }
        }

        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var Column5DefaultCellStyle = new DataGridViewCellStyle();
            var Column6DefaultCellStyle = new DataGridViewCellStyle();
            btnAdd = new PermissionButton();
            btnEdit = new PermissionButton();
            btnDelete = new PermissionButton();
            gvMaintenance = new DataGridView();
            chkActiveOnly = new CheckBox();
            Column1 = new DataGridViewTextBoxColumn();
            Column7 = new DataGridViewCheckBoxColumn();
            colLabel = new DataGridViewTextBoxColumn();
            Column3 = new DataGridViewTextBoxColumn();
            Column4 = new DataGridViewTextBoxColumn();
            Column5 = new DataGridViewTextBoxColumn();
            Column6 = new DataGridViewTextBoxColumn();
            ((ISupportInitialize)gvMaintenance).BeginInit();
            SuspendLayout();
            // 
            // btnAdd
            // 
            btnAdd.HasPermission = true;
            btnAdd.Location = new Point(3, 3);
            btnAdd.Name = "btnAdd";
            btnAdd.Size = new Size(80, 23);
            btnAdd.TabIndex = 0;
            btnAdd.Text = "Add";
            btnAdd.UseVisualStyleBackColor = true;
            // 
            // btnEdit
            // 
            btnEdit.HasPermission = true;
            btnEdit.Location = new Point(3, 32);
            btnEdit.Name = "btnEdit";
            btnEdit.Size = new Size(80, 23);
            btnEdit.TabIndex = 1;
            btnEdit.Text = "Edit";
            btnEdit.UseVisualStyleBackColor = true;
            // 
            // btnDelete
            // 
            btnDelete.HasPermission = true;
            btnDelete.Location = new Point(3, 61);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new Size(80, 23);
            btnDelete.TabIndex = 2;
            btnDelete.Text = "Delete";
            btnDelete.UseVisualStyleBackColor = true;
            // 
            // gvMaintenance
            // 
            gvMaintenance.AllowUserToAddRows = false;
            gvMaintenance.AllowUserToDeleteRows = false;
            gvMaintenance.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvMaintenance.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvMaintenance.Columns.AddRange(new DataGridViewColumn[] { Column1, Column7, colLabel, Column3, Column4, Column5, Column6 });
            gvMaintenance.Location = new Point(89, 3);
            gvMaintenance.Name = "gvMaintenance";
            gvMaintenance.ReadOnly = true;
            gvMaintenance.Size = new Size(545, 308);
            gvMaintenance.TabIndex = 3;
            // 
            // chkActiveOnly
            // 
            chkActiveOnly.AutoSize = true;
            chkActiveOnly.Checked = true;
            chkActiveOnly.CheckState = CheckState.Checked;
            chkActiveOnly.Location = new Point(3, 90);
            chkActiveOnly.Name = "chkActiveOnly";
            chkActiveOnly.Size = new Size(80, 17);
            chkActiveOnly.TabIndex = 4;
            chkActiveOnly.Text = "Active Only";
            chkActiveOnly.UseVisualStyleBackColor = true;
            // 
            // Column1
            // 
            Column1.HeaderText = "ID";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // Column7
            // 
            Column7.HeaderText = "Active";
            Column7.Name = "Column7";
            Column7.ReadOnly = true;
            // 
            // colLabel
            // 
            colLabel.HeaderText = "Label";
            colLabel.Name = "colLabel";
            colLabel.ReadOnly = true;
            // 
            // Column3
            // 
            Column3.HeaderText = "Date Schedule";
            Column3.Name = "Column3";
            Column3.ReadOnly = true;
            // 
            // Column4
            // 
            Column4.HeaderText = "Mileage Schedule";
            Column4.Name = "Column4";
            Column4.ReadOnly = true;
            // 
            // Column5
            // 
            Column5DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
            Column5.DefaultCellStyle = Column5DefaultCellStyle;
            Column5.HeaderText = "Entered";
            Column5.Name = "Column5";
            Column5.ReadOnly = true;
            // 
            // Column6
            // 
            Column6DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
            Column6.DefaultCellStyle = Column6DefaultCellStyle;
            Column6.HeaderText = "Edited";
            Column6.Name = "Column6";
            Column6.ReadOnly = true;
            // 
            // ServiceContractEntry_Maintenance
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(chkActiveOnly);
            Controls.Add(gvMaintenance);
            Controls.Add(btnDelete);
            Controls.Add(btnEdit);
            Controls.Add(btnAdd);
            Name = "ServiceContractEntry_Maintenance";
            Size = new Size(637, 314);
            ((ISupportInitialize)gvMaintenance).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual DataGridView gvMaintenance
        {
            get
            {
                return _gvMaintenance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DataGridViewSortCompareEventHandler value2 = gvMaintenance_SortCompare;
                EventHandler value3 = (sender, e) => gvMaintenance_SelectionChanged();
                if (_gvMaintenance != null)
                {
                    _gvMaintenance.SelectionChanged -= value3;
                    _gvMaintenance.SortCompare -= value2;
                }

                _gvMaintenance = value;
                if (_gvMaintenance != null)
                {
                    _gvMaintenance.SelectionChanged += value3;
                    _gvMaintenance.SortCompare += value2;
                }
            }
        }

        internal virtual PermissionButton btnEdit
        {
            get
            {
                return _btnEdit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = (sender, e) => btnEdit_Click();
                if (_btnEdit != null)
                {
                    _btnEdit.Click -= value2;
                }

                _btnEdit = value;
                if (_btnEdit != null)
                {
                    _btnEdit.Click += value2;
                }
            }
        }

        internal virtual PermissionButton btnDelete
        {
            get
            {
                return _btnDelete;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = (sender, e) => btnDelete_Click();
                if (_btnDelete != null)
                {
                    _btnDelete.Click -= value2;
                }

                _btnDelete = value;
                if (_btnDelete != null)
                {
                    _btnDelete.Click += value2;
                }
            }
        }

        private PermissionButton _btnAdd;
        private DataGridView _gvMaintenance;
        private CheckBox _chkActiveOnly;
        private DataGridViewTextBoxColumn _Column1;
        private DataGridViewCheckBoxColumn _Column7;
        private DataGridViewTextBoxColumn _colLabel;
        private DataGridViewTextBoxColumn _Column3;
        private DataGridViewTextBoxColumn _Column4;
        private DataGridViewTextBoxColumn _Column5;
        private DataGridViewTextBoxColumn _Column6;
        private PermissionButton _btnEdit;
        private PermissionButton _btnDelete;
    }
}
