namespace GUI
{
    using System;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using Microsoft.VisualBasic.CompilerServices;

    [DesignerGenerated()]
    public partial class DocumentsMoveFromOldTableToNew : Form
    {

        // Form overrides dispose to clean up the component list.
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
            Label Label3 = new Label();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DocumentsMoveFromOldTableToNew));
            btnMoveDocs = new Button();
            btnExit = new Button();
            chkDelete = new CheckBox();
            ddlServiceContract = new HintedComboBox();
            SuspendLayout();
            Label3.AutoSize = true;
            Label3.Location = new Point(13, 15);
            Label3.Name = "Label3";
            Label3.Size = new Size(86, 13);
            Label3.TabIndex = 399;
            Label3.Text = "Service Contract";
            btnMoveDocs.Location = new Point(217, 73);
            btnMoveDocs.Name = "btnMoveDocs";
            btnMoveDocs.Size = new Size(70, 25);
            btnMoveDocs.TabIndex = 400;
            btnMoveDocs.Text = "Move Docs";
            btnMoveDocs.UseVisualStyleBackColor = true;
            btnExit.Location = new Point(293, 73);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(70, 25);
            btnExit.TabIndex = 401;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            chkDelete.AutoSize = true;
            chkDelete.Checked = true;
            chkDelete.CheckState = CheckState.Checked;
            chkDelete.Location = new Point(16, 53);
            chkDelete.Name = "chkDelete";
            chkDelete.Size = new Size(112, 17);
            chkDelete.TabIndex = 402;
            chkDelete.Text = "Delete After Move";
            chkDelete.UseVisualStyleBackColor = true;
            ddlServiceContract.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlServiceContract.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlServiceContract.FormattingEnabled = true;
            ddlServiceContract.Location = new Point(105, 12);
            ddlServiceContract.Name = "ddlServiceContract";
            ddlServiceContract.Size = new Size(258, 21);
            ddlServiceContract.Strict = true;
            ddlServiceContract.TabIndex = 398;
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(388, 127);
            Controls.Add(chkDelete);
            Controls.Add(btnExit);
            Controls.Add(btnMoveDocs);
            Controls.Add(ddlServiceContract);
            Controls.Add(Label3);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "DocumentsMoveFromOldTableToNew";
            Text = "Move Docs From Old Table To New";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual HintedComboBox ddlServiceContract { get; set; }
        internal virtual Button btnMoveDocs
        {
            get
            {
                return _btnMoveDocs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.btnMoveDocs_Click;
                if (_btnMoveDocs is object)
                {
                    _btnMoveDocs.Click -= value_Click;
                }

                _btnMoveDocs = value;
                if (_btnMoveDocs is object)
                {
                    _btnMoveDocs.Click += value_Click;
                }
            }
        }

        private Button _btnMoveDocs;
        internal virtual Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = this.btnExit_Click;
                if (_btnExit is object)
                {
                    _btnExit.Click -= value_Click;
                }

                _btnExit = value;
                if (_btnExit is object)
                {
                    _btnExit.Click += value_Click;
                }
            }
        }

        private Button _btnExit;
        internal virtual CheckBox chkDelete { get; set; }
    }
}
