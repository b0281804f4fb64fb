using System;
using System.ComponentModel;
using System.Diagnostics;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SqlClient;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
    [DesignerGenerated()]
    public partial class FollowUpTestNavigator : Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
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
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(FollowUpTestNavigator));
            dgFollowUp = new DataGridView();
            chkActiveOnly = new CheckBox();
            btnRefresh = new Button();
            btnExit = new Button();
            ((System.ComponentModel.ISupportInitialize)dgFollowUp).BeginInit();
            SuspendLayout();
            // 
            // dgFollowUp
            // 
            dgFollowUp.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            dgFollowUp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dgFollowUp.Location = new Point(12, 41);
            dgFollowUp.Name = "dgFollowUp";
            dgFollowUp.Size = new Size(982, 569);
            dgFollowUp.TabIndex = 0;
            // 
            // chkActiveOnly
            // 
            _chkActiveOnly.AutoSize = true;
            _chkActiveOnly.Checked = true;
            _chkActiveOnly.CheckState = CheckState.Checked;
            _chkActiveOnly.Location = new Point(15, 9);
            _chkActiveOnly.Name = "chkActiveOnly";
            _chkActiveOnly.Size = new Size(80, 17);
            _chkActiveOnly.TabIndex = 1;
            _chkActiveOnly.Text = "Active Only";
            _chkActiveOnly.UseVisualStyleBackColor = true;
            // 
            // btnRefresh
            // 
            _btnRefresh.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            _btnRefresh.Location = new Point(837, 12);
            _btnRefresh.Name = "btnRefresh";
            _btnRefresh.Size = new Size(75, 23);
            _btnRefresh.TabIndex = 149;
            _btnRefresh.Text = "Refresh";
            _btnRefresh.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            _btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            _btnExit.Location = new Point(918, 12);
            _btnExit.Name = "btnExit";
            _btnExit.Size = new Size(75, 23);
            _btnExit.TabIndex = 150;
            _btnExit.Text = "Exit";
            _btnExit.UseVisualStyleBackColor = true;
            // 
            // FollowUpTestNavigator
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1005, 622);
            Controls.Add(_btnRefresh);
            Controls.Add(_btnExit);
            Controls.Add(chkActiveOnly);
            Controls.Add(dgFollowUp);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "FollowUpTestNavigator";
            Text = "Follow-Up Testing Navigator";
            ((System.ComponentModel.ISupportInitialize)dgFollowUp).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        private DataGridView _dgFollowUp;

        internal virtual DataGridView dgFollowUp
        {
            get
            {
                return _dgFollowUp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DataGridViewCellEventHandler __dgFollowUp_CellContentClick = dgFollowUp_CellContentClick;
                DataGridViewCellEventHandler __dgFollowUp_CellDoubleClick = dgFollowUp_CellDoubleClick;
                if (_dgFollowUp is not null)
                {
                    _dgFollowUp.CellContentClick -= __dgFollowUp_CellContentClick;
                    _dgFollowUp.CellDoubleClick -= __dgFollowUp_CellDoubleClick;
                }

                _dgFollowUp = value;
                if (_dgFollowUp is not null)
                {
                    _dgFollowUp.CellContentClick += __dgFollowUp_CellContentClick;
                    _dgFollowUp.CellDoubleClick += __dgFollowUp_CellDoubleClick;
                }
            }
        }

        private CheckBox _chkActiveOnly;

        internal virtual CheckBox chkActiveOnly
        {
            get
            {
                return _chkActiveOnly;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler __chkActiveOnly_CheckedChanged = chkActiveOnly_CheckedChanged;
                if (_chkActiveOnly is not null)
                {
                    _chkActiveOnly.CheckedChanged -= __chkActiveOnly_CheckedChanged;
                }

                _chkActiveOnly = value;
                if (_chkActiveOnly is not null)
                {
                    _chkActiveOnly.CheckedChanged += __chkActiveOnly_CheckedChanged;
                }
            }
        }

        private Button _btnRefresh;

        internal virtual Button btnRefresh
        {
            get
            {
                return _btnRefresh;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler __btnRefresh_Click = btnRefresh_Click;
                if (_btnRefresh is not null)
                {
                    _btnRefresh.Click -= __btnRefresh_Click;
                }

                _btnRefresh = value;
                if (_btnRefresh is not null)
                {
                    _btnRefresh.Click += __btnRefresh_Click;
                }
            }
        }

        private Button _btnExit;

        internal virtual Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler __btnExit_Click = btnExit_Click;
                if (_btnExit is not null)
                {
                    _btnExit.Click -= __btnExit_Click;
                }

                _btnExit = value;
                if (_btnExit is not null)
                {
                    _btnExit.Click += __btnExit_Click;
                }
            }
        }
    }
}
