using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Logic;
using GUI;
using static GUI.My.MyProject;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ServiceContractEntry_QualifiedDrivers : global::System.Windows.Forms.UserControl
    {

        // UserControl overrides dispose to clean up the component list.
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            gvDrivers = new global::System.Windows.Forms.DataGridView();
            Column1 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            Column2 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            GroupBox1 = new global::System.Windows.Forms.GroupBox();
            clbAgencies = new global::System.Windows.Forms.CheckedListBox();
            Label1 = new global::System.Windows.Forms.Label();
            ddlAgencies = new HintedComboBox();
            btnMove = new PermissionButton();
            btnSave = new PermissionButton();
            ((System.ComponentModel.ISupportInitialize)gvDrivers).BeginInit();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // gvDrivers
            //
            gvDrivers.AllowUserToAddRows = false;
            gvDrivers.AllowUserToDeleteRows = false;
            gvDrivers.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvDrivers.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvDrivers.Columns.AddRange(new global::System.Windows.Forms.DataGridViewColumn[] { Column1, Column2 });
            gvDrivers.Location = new global::System.Drawing.Point(84, 30);
            gvDrivers.Name = "gvDrivers";
            gvDrivers.ReadOnly = true;
            gvDrivers.Size = new global::System.Drawing.Size(399, 245);
            gvDrivers.TabIndex = 1;
            // 
            // Column1
            // 
            Column1.HeaderText = "ID";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // Column2
            // 
            Column2.HeaderText = "Name";
            Column2.Name = "Column2";
            Column2.ReadOnly = true;
            // 
            // GroupBox1
            //
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Right;
            GroupBox1.Controls.Add(clbAgencies);
            GroupBox1.Location = new global::System.Drawing.Point(492, 30);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new global::System.Drawing.Size(295, 272);
            GroupBox1.TabIndex = 2;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Allowed Employment Agency Lists";
            // 
            // clbAgencies
            //
            clbAgencies.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            clbAgencies.FormattingEnabled = true;
            clbAgencies.IntegralHeight = false;
            clbAgencies.Location = new global::System.Drawing.Point(6, 19);
            clbAgencies.Name = "clbAgencies";
            clbAgencies.Size = new global::System.Drawing.Size(283, 247);
            clbAgencies.TabIndex = 0;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new global::System.Drawing.Point(85, 6);
            Label1.Name = "Label1";
            Label1.Size = new global::System.Drawing.Size(46, 13);
            Label1.TabIndex = 3;
            Label1.Text = "Filter by:";
            // 
            // ddlAgencies
            //
            ddlAgencies.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            ddlAgencies.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlAgencies.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlAgencies.FormattingEnabled = true;
            ddlAgencies.Location = new global::System.Drawing.Point(137, 3);
            ddlAgencies.Name = "ddlAgencies";
            ddlAgencies.Size = new global::System.Drawing.Size(346, 21);
            ddlAgencies.Strict = true;
            ddlAgencies.TabIndex = 4;
            // 
            // btnMove
            // 
            btnMove.HasPermission = true;
            btnMove.Location = new global::System.Drawing.Point(3, 30);
            btnMove.Name = "btnMove";
            btnMove.Size = new global::System.Drawing.Size(75, 40);
            btnMove.TabIndex = 0;
            btnMove.Text = "Move to Contract";
            btnMove.UseVisualStyleBackColor = true;
            // 
            // btnSave
            //
            btnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnSave.HasPermission = true;
            btnSave.Location = new global::System.Drawing.Point(709, 6);
            btnSave.Name = "btnSave";
            btnSave.Size = new global::System.Drawing.Size(75, 23);
            btnSave.TabIndex = 407;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // ServiceContractEntry_QualifiedDrivers
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(6.0F, 13.0F);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(btnSave);
            Controls.Add(ddlAgencies);
            Controls.Add(Label1);
            Controls.Add(GroupBox1);
            Controls.Add(gvDrivers);
            Controls.Add(btnMove);
            Name = "ServiceContractEntry_QualifiedDrivers";
            Size = new global::System.Drawing.Size(787, 278);
            ((System.ComponentModel.ISupportInitialize)gvDrivers).EndInit();
            GroupBox1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        private PermissionButton _btnMove;

        internal virtual PermissionButton btnMove
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnMove;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = (sender, e) => btnMove_click();
                if (_btnMove is not null)
                {
                    _btnMove.Click -= handler;
                }

                _btnMove = value;
                if (_btnMove is not null)
                {
                    _btnMove.Click += handler;
                }
            }
        }

        private global::System.Windows.Forms.DataGridView _gvDrivers;

        internal virtual global::System.Windows.Forms.DataGridView gvDrivers
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _gvDrivers;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _gvDrivers = value;
            }
        }

        private global::System.Windows.Forms.GroupBox _GroupBox1;

        internal virtual global::System.Windows.Forms.GroupBox GroupBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _GroupBox1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        private global::System.Windows.Forms.CheckedListBox _clbAgencies;

        internal virtual global::System.Windows.Forms.CheckedListBox clbAgencies
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _clbAgencies;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _clbAgencies = value;
            }
        }

        private global::System.Windows.Forms.Label _Label1;

        internal virtual global::System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private HintedComboBox _ddlAgencies;

        internal virtual HintedComboBox ddlAgencies
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _ddlAgencies;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = (sender, e) => ddlAgencies_SelectedIndexChanged();
                if (_ddlAgencies is not null)
                {
                    _ddlAgencies.SelectedIndexChanged -= handler;
                }

                _ddlAgencies = value;
                if (_ddlAgencies is not null)
                {
                    _ddlAgencies.SelectedIndexChanged += handler;
                }
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column1;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Column1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column1 = value;
            }
        }

        private global::System.Windows.Forms.DataGridViewTextBoxColumn _Column2;

        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn Column2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _Column2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Column2 = value;
            }
        }

        private PermissionButton _btnSave;

        internal virtual PermissionButton btnSave
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            get
            {
                return _btnSave;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnSave_Click;
                if (_btnSave is not null)
                {
                    _btnSave.Click -= handler;
                }

                _btnSave = value;
                if (_btnSave is not null)
                {
                    _btnSave.Click += handler;
                }
            }
        }
    }
}
