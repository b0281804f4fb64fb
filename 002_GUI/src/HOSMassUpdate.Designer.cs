using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Logic.Extensions;
using Logic;
using System.Data.SqlClient;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class HOSMassUpdate : Form
    {
        private IContainer components;

        private CheckedListBox _lstContracts;
        private Button _btnSelectAll;
        private Button _btnSelectNone;
        private DateTimePicker _dtStart;
        private DateTimePicker _dtEnd;
        private Label _Label1;
        private Label _Label2;
        private Label _Label3;
        private CheckedListBox _lstErrors;
        private Label _Label4;
        private Button _btnProcess;
        private Button _btnExit;
        private Label _Label5;
        private Validator _validator;
        private PermissionButton _btnDeleteTerminated;
        private Logic.ServiceContract.DataEventing __eventsSC;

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
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(HOSMassUpdate));
            lstContracts = new CheckedListBox();
            btnSelectAll = new Button();
            btnSelectNone = new Button();
            dtStart = new DateTimePicker();
            dtEnd = new DateTimePicker();
            Label1 = new Label();
            Label2 = new Label();
            Label3 = new Label();
            lstErrors = new CheckedListBox();
            Label4 = new Label();
            btnProcess = new Button();
            btnExit = new Button();
            Label5 = new Label();
            validator = new Validator();
            btnDeleteTerminated = new PermissionButton();
            ((System.ComponentModel.ISupportInitialize)_validator).BeginInit();
            SuspendLayout();
            // 
            // _lstContracts
            // 
            _lstContracts.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            _lstContracts.FormattingEnabled = true;
            _lstContracts.Location = new System.Drawing.Point(86, 12);
            _lstContracts.Name = "lstContracts";
            _lstContracts.Size = new System.Drawing.Size(335, 199);
            _lstContracts.TabIndex = 0;
            // 
            // _btnSelectAll
            // 
            _btnSelectAll.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            _btnSelectAll.Location = new System.Drawing.Point(427, 12);
            _btnSelectAll.Name = "btnSelectAll";
            _btnSelectAll.Size = new System.Drawing.Size(75, 23);
            _btnSelectAll.TabIndex = 1;
            _btnSelectAll.Text = "Select All";
            _btnSelectAll.UseVisualStyleBackColor = true;
            // 
            // _btnSelectNone
            // 
            _btnSelectNone.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            _btnSelectNone.Location = new System.Drawing.Point(427, 41);
            _btnSelectNone.Name = "btnSelectNone";
            _btnSelectNone.Size = new System.Drawing.Size(75, 23);
            _btnSelectNone.TabIndex = 2;
            _btnSelectNone.Text = "Select None";
            _btnSelectNone.UseVisualStyleBackColor = true;
            // 
            // _dtStart
            // 
            this._dtStart.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._dtStart.Format = DateTimePickerFormat.Short;
            this._dtStart.Location = new System.Drawing.Point(86, 217);
            this._dtStart.Name = "dtStart";
            this._dtStart.Size = new System.Drawing.Size(100, 20);
            this._dtStart.TabIndex = 3;
            //
            // _dtEnd
            // 
            this._dtEnd.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._dtEnd.Format = DateTimePickerFormat.Short;
            this._dtEnd.Location = new System.Drawing.Point(214, 217);
            this._dtEnd.Name = "dtEnd";
            this._dtEnd.Size = new System.Drawing.Size(100, 20);
            this._dtEnd.TabIndex = 4;
            // 
            // _Label1
            // 
            this._Label1.AutoSize = true;
            this._Label1.Location = new System.Drawing.Point(25, 15);
            this._Label1.Name = "Label1";
            this._Label1.Size = new System.Drawing.Size(55, 13);
            this._Label1.TabIndex = 5;
            this._Label1.Text = "Contracts:";
            //
            // _Label2
            // 
            this._Label2.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._Label2.AutoSize = true;
            this._Label2.Location = new System.Drawing.Point(12, 220);
            this._Label2.Name = "Label2";
            this._Label2.Size = new System.Drawing.Size(68, 13);
            this._Label2.TabIndex = 6;
            this._Label2.Text = "Date Range:";
            //
            // _Label3
            // 
            this._Label3.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._Label3.AutoSize = true;
            this._Label3.Location = new System.Drawing.Point(192, 220);
            this._Label3.Name = "Label3";
            this._Label3.Size = new System.Drawing.Size(16, 13);
            this._Label3.TabIndex = 7;
            this._Label3.Text = "to";
            // 
            // _lstErrors
            // 
            this._lstErrors.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._lstErrors.FormattingEnabled = true;
            this._lstErrors.Location = new System.Drawing.Point(86, 243);
            this._lstErrors.Name = "lstErrors";
            this._lstErrors.Size = new System.Drawing.Size(248, 169);
            this._lstErrors.TabIndex = 8;
            // 
            // _Label4
            // 
            this._Label4.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._Label4.AutoSize = true;
            this._Label4.Location = new System.Drawing.Point(40, 246);
            this._Label4.Name = "Label4";
            this._Label4.Size = new System.Drawing.Size(40, 13);
            this._Label4.TabIndex = 9;
            this._Label4.Text = "Status:";
            //
            // _btnProcess
            // 
            this._btnProcess.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this._btnProcess.Enabled = false;
            this._btnProcess.Location = new System.Drawing.Point(346, 421);
            this._btnProcess.Name = "btnProcess";
            this._btnProcess.Size = new System.Drawing.Size(75, 23);
            this._btnProcess.TabIndex = 10;
            this._btnProcess.Text = "Process";
            this._btnProcess.UseVisualStyleBackColor = true;
            // 
            // _btnExit
            // 
            this._btnExit.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this._btnExit.Location = new System.Drawing.Point(427, 421);
            this._btnExit.Name = "btnExit";
            this._btnExit.Size = new System.Drawing.Size(75, 23);
            this._btnExit.TabIndex = 11;
            this._btnExit.Text = "Exit";
            this._btnExit.UseVisualStyleBackColor = true;
            // 
            // _Label5
            // 
            this._Label5.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this._Label5.Location = new System.Drawing.Point(12, 421);
            this._Label5.Name = "Label5";
            this._Label5.Size = new System.Drawing.Size(322, 26);
            this._Label5.TabIndex = 12;
            this._Label5.Text = "This will update or add a record for each driver in the selected contracts with the status selected above. This cannot be undone.";
            //
            // _validator
            // 
            this._validator.ContainerControl = this;
            // 
            // _btnDeleteTerminated
            // 
            this._btnDeleteTerminated.Enabled = false;
            this._btnDeleteTerminated.HasPermission = true;
            this._btnDeleteTerminated.Location = new System.Drawing.Point(340, 243);
            this._btnDeleteTerminated.Name = "btnDeleteTerminated";
            this._btnDeleteTerminated.Size = new System.Drawing.Size(162, 35);
            this._btnDeleteTerminated.TabIndex = 14;
            this._btnDeleteTerminated.Text = "Delete Transactions dated after Driver Termination";
            this._btnDeleteTerminated.UseVisualStyleBackColor = true;
            // 
            // HOSMassUpdate
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(514, 456);
            this.Controls.Add(this._btnDeleteTerminated);
            this.Controls.Add(this._Label5);
            this.Controls.Add(this._btnExit);
            this.Controls.Add(this._btnProcess);
            this.Controls.Add(this._Label4);
            this.Controls.Add(this._lstErrors);
            this.Controls.Add(this._Label3);
            this.Controls.Add(this._Label2);
            this.Controls.Add(this._Label1);
            this.Controls.Add(this._dtEnd);
            this.Controls.Add(this._dtStart);
            this.Controls.Add(this._btnSelectNone);
            this.Controls.Add(this._btnSelectAll);
            this.Controls.Add(this._lstContracts);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MinimumSize = new System.Drawing.Size(530, 495);
            this.Name = "HOSMassUpdate";
            this.Text = "HOS Mass Update";
            ((System.ComponentModel.ISupportInitialize)_validator).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual CheckedListBox lstContracts
        {
            get => _lstContracts;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callback = new ItemCheckEventHandler(lstContracts_ItemCheck);
                if (_lstContracts != null)
                    _lstContracts.ItemCheck -= callback;
                _lstContracts = value;
                if (_lstContracts != null)
                    _lstContracts.ItemCheck += callback;
            }
        }

        internal virtual Button btnSelectAll
        {
            get => _btnSelectAll;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callback = new EventHandler(btnSelectAll_Click);
                if (_btnSelectAll != null)
                    _btnSelectAll.Click -= callback;
                _btnSelectAll = value;
                if (_btnSelectAll != null)
                    _btnSelectAll.Click += callback;
            }
        }

        internal virtual Button btnSelectNone
        {
            get => _btnSelectNone;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callback = new EventHandler(btnSelectNone_Click);
                if (_btnSelectNone != null)
                    _btnSelectNone.Click -= callback;
                _btnSelectNone = value;
                if (_btnSelectNone != null)
                    _btnSelectNone.Click += callback;
            }
        }

        internal virtual DateTimePicker dtStart
        {
            get => _dtStart;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _dtStart = value;
        }

        internal virtual DateTimePicker dtEnd
        {
            get => _dtEnd;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _dtEnd = value;
        }

        internal virtual Label Label1
        {
            get => _Label1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label1 = value;
        }

        internal virtual Label Label2
        {
            get => _Label2;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label2 = value;
        }

        internal virtual Label Label3
        {
            get => _Label3;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label3 = value;
        }

        internal virtual CheckedListBox lstErrors
        {
            get => _lstErrors;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _lstErrors = value;
        }

        internal virtual Label Label4
        {
            get => _Label4;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label4 = value;
        }

        internal virtual Button btnProcess
        {
            get => _btnProcess;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callback = new EventHandler(btnProcess_Click);
                if (_btnProcess != null)
                    _btnProcess.Click -= callback;
                _btnProcess = value;
                if (_btnProcess != null)
                    _btnProcess.Click += callback;
            }
        }

        internal virtual Button btnExit
        {
            get => _btnExit;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callback = new EventHandler(btnExit_Click);
                if (_btnExit != null)
                    _btnExit.Click -= callback;
                _btnExit = value;
                if (_btnExit != null)
                    _btnExit.Click += callback;
            }
        }

        internal virtual Label Label5
        {
            get => _Label5;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label5 = value;
        }

        internal virtual Validator validator
        {
            get => _validator;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _validator = value;
        }
        internal virtual PermissionButton btnDeleteTerminated
        {
            get => _btnDeleteTerminated;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callback = new EventHandler(btnDeleteTerminated_Click);
                if (_btnDeleteTerminated is object)
                {
                    _btnDeleteTerminated.Click -= callback;
                }

                _btnDeleteTerminated = value;
                if (_btnDeleteTerminated is object)
                {
                    _btnDeleteTerminated.Click += callback;
                }
            }
        }

        private Logic.ServiceContract.DataEventing _eventsSC
        {
            get
            {
                return __eventsSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var callbackCreation = new Logic.ServiceContract.DataEventing.CreationEventHandler(_eventsSC_Creation);
                var callbackDeletion = new Logic.ServiceContract.DataEventing.DeletionEventHandler(_eventsSC_Deletion);
                var callbackUpdate = new Logic.ServiceContract.DataEventing.UpdateEventHandler(_eventsSC_Update);
                if (__eventsSC is object)
                {
                    Logic.ServiceContract.DataEventing.Creation -= callbackCreation;
                    Logic.ServiceContract.DataEventing.Deletion -= callbackDeletion;
                    Logic.ServiceContract.DataEventing.Update -= callbackUpdate;
                }

                __eventsSC = value;
                if (__eventsSC is object)
                {
                    Logic.ServiceContract.DataEventing.Creation += callbackCreation;
                    Logic.ServiceContract.DataEventing.Deletion += callbackDeletion;
                    Logic.ServiceContract.DataEventing.Update += callbackUpdate;
                }
            }
        }
    }
}
