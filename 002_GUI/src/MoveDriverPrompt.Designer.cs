using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class MoveDriverPrompt : System.Windows.Forms.Form
    {
        System.ComponentModel.IContainer components;

        private System.Windows.Forms.TextBox _txtContract;
        internal virtual System.Windows.Forms.TextBox txtContract
        {
            get { return _txtContract; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtContract = value; }
        }

        private System.Windows.Forms.TextBox _txtDriver;
        internal virtual System.Windows.Forms.TextBox txtDriver
        {
            get { return _txtDriver; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDriver = value; }
        }

        private System.Windows.Forms.Label _Label1;
        internal virtual System.Windows.Forms.Label Label1
        {
            get { return _Label1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        private System.Windows.Forms.Label _Label2;
        internal virtual System.Windows.Forms.Label Label2
        {
            get { return _Label2; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label2 = value; }
        }

        private System.Windows.Forms.Label _Label3;
        internal virtual System.Windows.Forms.Label Label3
        {
            get { return _Label3; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label3 = value; }
        }

        private HintedComboBox _ddlContract;
        internal virtual HintedComboBox ddlContract
        {
            get { return _ddlContract; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = delegate { ddlContract_SelectedIndexChanged(); };
                if (_ddlContract != null)
                    ddlContract.SelectedIndexChanged -= handler;
                _ddlContract = value;
                if (_ddlContract != null)
                    ddlContract.SelectedIndexChanged += handler;
            }
        }

        private System.Windows.Forms.Button _btnMove;
        internal virtual System.Windows.Forms.Button btnMove
        {
            get { return _btnMove; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = delegate { btnMove_Click(); };
                if (_btnMove != null)
                    btnMove.Click -= handler;
                _btnMove = value;
                if (_btnMove != null)
                    btnMove.Click += handler;
            }
        }

        private System.Windows.Forms.Button _btnCancel;
        internal virtual System.Windows.Forms.Button btnCancel
        {
            get { return _btnCancel; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = delegate { btnCancel_Click(); };
                if (_btnCancel != null)
                    btnCancel.Click -= handler;
                _btnCancel = value;
                if (_btnCancel != null)
                    btnCancel.Click += handler;
            }
        }

        private Validator _validator;
        internal virtual Validator validator
        {
            get { return _validator; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _validator = value; }
        }

        public MoveDriverPrompt()
        {
            Load += delegate { Me_Load(); };
            OnMoveComplete = null;
            _contractId = default;
            _driverId = default;
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(MoveDriverPrompt));
            txtContract = new System.Windows.Forms.TextBox();
            txtDriver = new System.Windows.Forms.TextBox();
            Label1 = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            Label3 = new System.Windows.Forms.Label();
            ddlContract = new HintedComboBox();
            btnMove = new System.Windows.Forms.Button();
            btnCancel = new System.Windows.Forms.Button();
            validator = new Validator();
            chkSendEmail = new System.Windows.Forms.CheckBox();
            Panel1 = new System.Windows.Forms.Panel();
            ((System.ComponentModel.ISupportInitialize)validator).BeginInit();
            Panel1.SuspendLayout();
            SuspendLayout();
            // 
            // txtContract
            // 
            txtContract.Enabled = false;
            txtContract.Location = new System.Drawing.Point(59, 3);
            txtContract.Name = "txtContract";
            txtContract.Size = new System.Drawing.Size(282, 20);
            txtContract.TabIndex = 0;
            // 
            // txtDriver
            // 
            txtDriver.Enabled = false;
            txtDriver.Location = new System.Drawing.Point(59, 29);
            txtDriver.Name = "txtDriver";
            txtDriver.Size = new System.Drawing.Size(282, 20);
            txtDriver.TabIndex = 1;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(3, 6);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(50, 13);
            Label1.TabIndex = 2;
            Label1.Text = "Contract:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(3, 32);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(38, 13);
            Label2.TabIndex = 3;
            Label2.Text = "Driver:";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(3, 58);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(92, 13);
            Label3.TabIndex = 4;
            Label3.Text = "Move to Contract:";
            // 
            // ddlContract
            // 
            ddlContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlContract.FormattingEnabled = true;
            ddlContract.Location = new System.Drawing.Point(101, 55);
            ddlContract.Name = "ddlContract";
            ddlContract.Size = new System.Drawing.Size(240, 21);
            ddlContract.Strict = true;
            ddlContract.TabIndex = 5;
            // 
            // btnMove
            // 
            btnMove.Location = new System.Drawing.Point(185, 105);
            btnMove.Name = "btnMove";
            btnMove.Size = new System.Drawing.Size(75, 23);
            btnMove.TabIndex = 6;
            btnMove.Text = "Move";
            btnMove.UseVisualStyleBackColor = true;
            // 
            // btnCancel
            // 
            btnCancel.Location = new System.Drawing.Point(266, 105);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new System.Drawing.Size(75, 23);
            btnCancel.TabIndex = 7;
            btnCancel.Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;

            // 
            // chkSendEmail
            // 
            chkSendEmail.AutoSize = true;
            chkSendEmail.Location = new System.Drawing.Point(161, 82);
            chkSendEmail.Name = "chkSendEmail";
            chkSendEmail.Size = new System.Drawing.Size(180, 17);
            chkSendEmail.TabIndex = 8;
            chkSendEmail.Text = "Email driver to re-sign application";
            chkSendEmail.UseVisualStyleBackColor = true;
            // 
            // Panel1
            // 
            Panel1.Anchor = System.Windows.Forms.AnchorStyles.None;
            Panel1.Controls.Add(txtContract);
            Panel1.Controls.Add(chkSendEmail);
            Panel1.Controls.Add(txtDriver);
            Panel1.Controls.Add(btnCancel);
            Panel1.Controls.Add(Label1);
            Panel1.Controls.Add(btnMove);
            Panel1.Controls.Add(Label2);
            Panel1.Controls.Add(ddlContract);
            Panel1.Controls.Add(Label3);
            Panel1.Cursor = System.Windows.Forms.Cursors.Default;
            Panel1.Location = new System.Drawing.Point(0, 12);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(368, 131);
            Panel1.TabIndex = 9;
            // 
            // MoveDriverPrompt
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(368, 155);
            Controls.Add(Panel1);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MinimumSize = new System.Drawing.Size(384, 194);
            Name = "MoveDriverPrompt";
            Text = "Move Driver";
            ((System.ComponentModel.ISupportInitialize)validator).EndInit();
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            ResumeLayout(false);
        }

        private System.Windows.Forms.CheckBox _chkSendEmail;
        internal virtual System.Windows.Forms.CheckBox chkSendEmail
        {
            get { return _chkSendEmail; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkSendEmail = value;
            }
        }

        private System.Windows.Forms.Panel _Panel1;
        internal virtual System.Windows.Forms.Panel Panel1
        {
            get { return _Panel1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }
    }
}
