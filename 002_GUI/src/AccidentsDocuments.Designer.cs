using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class AccidentsDocuments : UserControl
    {
        // UserControl overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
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
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            txtDocID = new System.Windows.Forms.TextBox();
            txtFileType = new System.Windows.Forms.TextBox();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            wbDoc = new System.Windows.Forms.WebBrowser();
            btnToAccidentDocs = new System.Windows.Forms.Button();
            GroupBox1 = new System.Windows.Forms.GroupBox();
            tvDocs = new System.Windows.Forms.TreeView();
            GroupBox2.SuspendLayout();
            GroupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // txtDocID
            // 
            txtDocID.Location = new System.Drawing.Point(295, 11);
            txtDocID.Name = "txtDocID";
            txtDocID.Size = new System.Drawing.Size(68, 20);
            txtDocID.TabIndex = 409;
            txtDocID.Visible = false;
            // 
            // txtFileType
            // 
            txtFileType.Location = new System.Drawing.Point(369, 11);
            txtFileType.Name = "txtFileType";
            txtFileType.Size = new System.Drawing.Size(96, 20);
            txtFileType.TabIndex = 408;
            txtFileType.Visible = false;
            // 
            // GroupBox2
            // 
            GroupBox2.Anchor = (System.Windows.Forms.AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            GroupBox2.Controls.Add(wbDoc);
            GroupBox2.Location = new System.Drawing.Point(289, 37);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(661, 487);
            GroupBox2.TabIndex = 407;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Document Viewer";
            // 
            // wbDoc
            // 
            wbDoc.Anchor = (System.Windows.Forms.AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            wbDoc.Location = new System.Drawing.Point(6, 19);
            wbDoc.MinimumSize = new System.Drawing.Size(20, 20);
            wbDoc.Name = "wbDoc";
            wbDoc.Size = new System.Drawing.Size(649, 462);
            wbDoc.TabIndex = 395;
            // 
            // btnToAccidentDocs
            // 
            btnToAccidentDocs.Location = new System.Drawing.Point(818, 4);
            btnToAccidentDocs.Name = "btnToAccidentDocs";
            btnToAccidentDocs.Size = new System.Drawing.Size(132, 27);
            btnToAccidentDocs.TabIndex = 406;
            btnToAccidentDocs.Text = "To Document Manager";
            btnToAccidentDocs.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left);
            GroupBox1.Controls.Add(tvDocs);
            GroupBox1.Location = new System.Drawing.Point(3, 3);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(280, 521);
            GroupBox1.TabIndex = 405;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Documents";
            // 
            // tvDocs
            // 
            tvDocs.Anchor = (System.Windows.Forms.AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tvDocs.Location = new System.Drawing.Point(6, 19);
            tvDocs.Name = "tvDocs";
            tvDocs.Size = new System.Drawing.Size(268, 496);
            tvDocs.TabIndex = 0;
            // 
            // AccidentsDocuments
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(txtDocID);
            Controls.Add(txtFileType);
            Controls.Add(GroupBox2);
            Controls.Add(btnToAccidentDocs);
            Controls.Add(GroupBox1);
            Name = "AccidentsDocuments";
            Size = new System.Drawing.Size(975, 546);
            GroupBox2.ResumeLayout(false);
            GroupBox1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
        internal virtual TextBox txtDocID { get; set; }

        internal virtual TextBox txtFileType { get; set; }

        internal virtual GroupBox GroupBox2 { get; set; }

        internal virtual WebBrowser wbDoc { get; set; }

        private Button _btnToAccidentDocs;

        internal virtual Button btnToAccidentDocs
        {
            get
            {
                return _btnToAccidentDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnToDriverDocs_Click;
                if (_btnToAccidentDocs != null)
                {
                    _btnToAccidentDocs.Click -= eventHandler;
                }

                _btnToAccidentDocs = value;
                if (_btnToAccidentDocs != null)
                {
                    _btnToAccidentDocs.Click += eventHandler;
                }
            }
        }

        internal virtual GroupBox GroupBox1 { get; set; }

        private TreeView _tvDocs;

        internal virtual TreeView tvDocs
        {
            get
            {
                return _tvDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                TreeViewEventHandler eventHandler = tvDocs_AfterSelect;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect -= eventHandler;
                }

                _tvDocs = value;
                if (_tvDocs != null)
                {
                    _tvDocs.AfterSelect += eventHandler;
                }
            }
        }

        public AccidentsDocuments()
        {
            Load += DriverDocuments_Load;
            InitializeComponent();
        }
    }
}
