using GUI;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
    public partial class MaintenanceDocuments : UserControl
    {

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

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("txtDocID")]
        private System.Windows.Forms.TextBox _txtDocID;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("txtFileType")]
        private System.Windows.Forms.TextBox _txtFileType;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox2")]
        private System.Windows.Forms.GroupBox _GroupBox2;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("wbDoc")]
        private System.Windows.Forms.WebBrowser _wbDoc;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("btnToDriverDocs")]
        private System.Windows.Forms.Button _btnToDriverDocs;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("GroupBox1")]
        private System.Windows.Forms.GroupBox _GroupBox1;
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("tvDocs")]
        private System.Windows.Forms.TreeView _tvDocs;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.txtDocID = new System.Windows.Forms.TextBox();
            this.txtFileType = new System.Windows.Forms.TextBox();
            this.GroupBox2 = new System.Windows.Forms.GroupBox();
            this.wbDoc = new System.Windows.Forms.WebBrowser();
            this.btnToDriverDocs = new System.Windows.Forms.Button();
            this.GroupBox1 = new System.Windows.Forms.GroupBox();
            this.tvDocs = new System.Windows.Forms.TreeView();
            this.GroupBox2.SuspendLayout();
            this.GroupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // txtDocID
            // 
            this.txtDocID.Location = new System.Drawing.Point(306, 21);
            this.txtDocID.Name = "txtDocID";
            this.txtDocID.Size = new System.Drawing.Size(68, 20);
            this.txtDocID.TabIndex = 414;
            this.txtDocID.Visible = false;
            this.txtFileType.Location = new System.Drawing.Point(380, 21);
            this.txtFileType.Name = "txtFileType";
            this.txtFileType.Size = new System.Drawing.Size(96, 20);
            this.txtFileType.TabIndex = 413;
            this.txtFileType.Visible = false;
            // 
            // GroupBox2
            // 
            this.GroupBox2.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.GroupBox2.Controls.Add(this.wbDoc);
            this.GroupBox2.Location = new System.Drawing.Point(300, 47);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new System.Drawing.Size(661, 487);
            this.GroupBox2.TabIndex = 412;
            this.GroupBox2.TabStop = false;
            this.GroupBox2.Text = "Document Viewer";
            // 
            // wbDoc
            // 
            this.wbDoc.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.wbDoc.Location = new System.Drawing.Point(6, 19);
            this.wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
            this.wbDoc.Name = "wbDoc";
            this.wbDoc.Size = new System.Drawing.Size(649, 462);
            this.wbDoc.TabIndex = 395;
            // 
            // btnToDriverDocs
            // 
            this.btnToDriverDocs.Location = new System.Drawing.Point(829, 14);
            this.btnToDriverDocs.Name = "btnToDriverDocs";
            this.btnToDriverDocs.Size = new System.Drawing.Size(132, 27);
            this.btnToDriverDocs.TabIndex = 411;
            this.btnToDriverDocs.Text = "To Document Manager";
            this.btnToDriverDocs.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            this.GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            this.GroupBox1.Controls.Add(this.tvDocs);
            this.GroupBox1.Location = new System.Drawing.Point(14, 13);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(280, 521);
            this.GroupBox1.TabIndex = 410;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Documents";
            // 
            // tvDocs
            // 
            this.tvDocs.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.tvDocs.Location = new System.Drawing.Point(6, 19);
            this.tvDocs.Name = "tvDocs";
            this.tvDocs.Size = new System.Drawing.Size(268, 496);
            this.tvDocs.TabIndex = 0;
            // 
            // MaintenanceDocuments
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.txtDocID);
            this.Controls.Add(this.txtFileType);
            this.Controls.Add(this.GroupBox2);
            this.Controls.Add(this.btnToDriverDocs);
            this.Controls.Add(this.GroupBox1);
            this.Name = "MaintenanceDocuments";
            this.Size = new System.Drawing.Size(975, 546);
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        internal virtual System.Windows.Forms.TextBox txtDocID
        {
            get
            {
                return _txtDocID;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDocID = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtFileType
        {
            get
            {
                return _txtFileType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFileType = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox GroupBox2
        {
            get
            {
                return _GroupBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox2 = value;
            }
        }

        internal virtual System.Windows.Forms.WebBrowser wbDoc
        {
            get
            {
                return _wbDoc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _wbDoc = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnToDriverDocs
        {
            get
            {
                return _btnToDriverDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = this.btnToDriverDocs_Click;
                if (_btnToDriverDocs is not null)
                {
                    _btnToDriverDocs.Click -= handler;
                }

                _btnToDriverDocs = value;
                if (_btnToDriverDocs is not null)
                {
                    _btnToDriverDocs.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.TreeView tvDocs
        {
            get
            {
                return _tvDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                TreeViewEventHandler handler = this.tvDocs_AfterSelect;
                if (_tvDocs is not null)
                {
                    _tvDocs.AfterSelect -= handler;
                }

                _tvDocs = value;
                if (_tvDocs is not null)
                {
                    _tvDocs.AfterSelect += handler;
                }
            }
        }
    }
}
