using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using static GUI.My.MyProject;
using static GUI.ControlExtensions;
using static GUI.FormExtensions;
using static Logic.Driver;
using System.Data.SqlClient;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace GUI
{
    [DesignerGenerated()]
    public partial class DriverEntry : Form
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
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DriverEntry));
            txtContractID = new TextBox();
            Label1 = new Label();
            btnExit = new Button();
            btnSave = new Button();
            btnNew = new Button();
            btnCopy = new Button();
            tabControls = new TabControl();
            tabDriverInfo = new TabPage();
            tabDriverInfo_Contents = new DriverEntry_DriverInfo();
            tabNotes = new TabPage();
            tabNotes_Contents = new DriverEntry_Notes();
            tabContactInfo = new TabPage();
            tabContactInfo_Contents = new DriverEntry_ContactInfo();
            tabEditHistory = new TabPage();
            tabEditHistory_Contents = new DriverEntry_EditHistory();
            tabDPQ = new TabPage();
            tabDPQ_Contents = new DriverEntry_DQP();
            tabEmploymentHistory = new TabPage();
            tabEmploymentHistory_Contents = new DriverEntry_EmploymentHistory();
            tabTraining = new TabPage();
            tabTraining_Contents = new DriverEntry_Training();
            tabMvrs = new TabPage();
            tabMVRs_Contents = new DriverEntry_MVRs();
            tabGARVINEX = new TabPage();
            tabGARVINEX_Contents = new DriverEntry_GARVINEX();
            tabDocuments = new TabPage();
            DriverDocuments1 = new DriverDocuments();
            validator = new Validator();
            txtDrugPositive = new TextBox();
            btnMove = new PermissionButton();
            tabControls.SuspendLayout();
            tabDriverInfo.SuspendLayout();
            tabNotes.SuspendLayout();
            tabContactInfo.SuspendLayout();
            tabEditHistory.SuspendLayout();
            tabDPQ.SuspendLayout();
            tabEmploymentHistory.SuspendLayout();
            tabTraining.SuspendLayout();
            tabMvrs.SuspendLayout();
            tabGARVINEX.SuspendLayout();
            tabDocuments.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)validator).BeginInit();
            SuspendLayout();
            // 
            // txtContractID
            // 
            txtContractID.Enabled = false;
            txtContractID.Location = new System.Drawing.Point(82, 12);
            txtContractID.Name = "txtContractID";
            txtContractID.Size = new System.Drawing.Size(100, 20);
            txtContractID.TabIndex = 0;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(64, 13);
            Label1.TabIndex = 1;
            Label1.Text = "Contract ID:";
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(920, 12);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 15;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnSave
            // 
            btnSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnSave.Location = new System.Drawing.Point(839, 12);
            btnSave.Name = "btnSave";
            btnSave.Size = new System.Drawing.Size(75, 23);
            btnSave.TabIndex = 14;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // btnNew
            // 
            btnNew.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnNew.Location = new System.Drawing.Point(758, 12);
            btnNew.Name = "btnNew";
            btnNew.Size = new System.Drawing.Size(75, 23);
            btnNew.TabIndex = 13;
            btnNew.Text = "New";
            btnNew.UseVisualStyleBackColor = true;
            // 
            // btnCopy
            // 
            btnCopy.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Right);
            btnCopy.Location = new System.Drawing.Point(584, 12);
            btnCopy.Name = "btnCopy";
            btnCopy.Size = new System.Drawing.Size(75, 23);
            btnCopy.TabIndex = 11;
            btnCopy.Text = "Copy";
            btnCopy.UseVisualStyleBackColor = true;
            // 
            // tabControls
            // 
            tabControls.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabControls.Controls.Add(tabDriverInfo);
            tabControls.Controls.Add(tabNotes);
            tabControls.Controls.Add(tabContactInfo);
            tabControls.Controls.Add(tabEditHistory);
            tabControls.Controls.Add(tabDPQ);
            tabControls.Controls.Add(tabEmploymentHistory);
            tabControls.Controls.Add(tabTraining);
            tabControls.Controls.Add(tabMvrs);
            tabControls.Controls.Add(tabGARVINEX);
            tabControls.Controls.Add(tabDocuments);
            tabControls.Location = new System.Drawing.Point(12, 41);
            tabControls.Name = "tabControls";
            tabControls.SelectedIndex = 0;
            tabControls.Size = new System.Drawing.Size(983, 572);
            tabControls.TabIndex = 1;
            // 
            // tabDriverInfo
            // 
            tabDriverInfo.Controls.Add(tabDriverInfo_Contents);
            tabDriverInfo.Location = new System.Drawing.Point(4, 22);
            tabDriverInfo.Name = "tabDriverInfo";
            tabDriverInfo.Padding = new Padding(3);
            tabDriverInfo.Size = new System.Drawing.Size(975, 546);
            tabDriverInfo.TabIndex = 0;
            tabDriverInfo.Text = "Driver Info";
            tabDriverInfo.UseVisualStyleBackColor = true;
            // 
            // tabDriverInfo_Contents
            // 
            tabDriverInfo_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabDriverInfo_Contents.Location = new System.Drawing.Point(6, 6);
            tabDriverInfo_Contents.Name = "tabDriverInfo_Contents";
            tabDriverInfo_Contents.onValidation = null;
            tabDriverInfo_Contents.Size = new System.Drawing.Size(963, 534);
            tabDriverInfo_Contents.TabIndex = 0;
            // 
            // tabNotes
            // 
            tabNotes.Controls.Add(tabNotes_Contents);
            tabNotes.Location = new System.Drawing.Point(4, 22);
            tabNotes.Name = "tabNotes";
            tabNotes.Padding = new Padding(3);
            tabNotes.Size = new System.Drawing.Size(975, 546);
            tabNotes.TabIndex = 1;
            tabNotes.Text = "Notes";
            tabNotes.UseVisualStyleBackColor = true;
            // 
            // tabNotes_Contents
            // 
            tabNotes_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabNotes_Contents.Location = new System.Drawing.Point(6, 6);
            tabNotes_Contents.Name = "tabNotes_Contents";
            tabNotes_Contents.Size = new System.Drawing.Size(963, 534);
            tabNotes_Contents.TabIndex = 0;
            // 
            // tabContactInfo
            // 
            tabContactInfo.Controls.Add(tabContactInfo_Contents);
            tabContactInfo.Location = new System.Drawing.Point(4, 22);
            tabContactInfo.Name = "tabContactInfo";
            tabContactInfo.Size = new System.Drawing.Size(975, 546);
            tabContactInfo.TabIndex = 2;
            tabContactInfo.Text = "Contact Info";
            tabContactInfo.UseVisualStyleBackColor = true;
            // 
            // tabContactInfo_Contents
            // 
            tabContactInfo_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabContactInfo_Contents.Location = new System.Drawing.Point(3, 3);
            tabContactInfo_Contents.Name = "tabContactInfo_Contents";
            tabContactInfo_Contents.Size = new System.Drawing.Size(969, 540);
            tabContactInfo_Contents.TabIndex = 0;
            // 
            // tabEditHistory
            // 
            tabEditHistory.Controls.Add(tabEditHistory_Contents);
            tabEditHistory.Location = new System.Drawing.Point(4, 22);
            tabEditHistory.Name = "tabEditHistory";
            tabEditHistory.Size = new System.Drawing.Size(975, 546);
            tabEditHistory.TabIndex = 3;
            tabEditHistory.Text = "Edit History";
            tabEditHistory.UseVisualStyleBackColor = true;
            // 
            // tabEditHistory_Contents
            // 
            tabEditHistory_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabEditHistory_Contents.Location = new System.Drawing.Point(3, 3);
            tabEditHistory_Contents.Name = "tabEditHistory_Contents";
            tabEditHistory_Contents.Size = new System.Drawing.Size(969, 540);
            tabEditHistory_Contents.TabIndex = 0;
            // 
            // tabDPQ
            // 
            tabDPQ.Controls.Add(tabDPQ_Contents);
            tabDPQ.Location = new System.Drawing.Point(4, 22);
            tabDPQ.Name = "tabDPQ";
            tabDPQ.Size = new System.Drawing.Size(975, 546);
            tabDPQ.TabIndex = 4;
            tabDPQ.Text = "DPQ";
            tabDPQ.UseVisualStyleBackColor = true;
            // 
            // tabDPQ_Contents
            // 
            tabDPQ_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabDPQ_Contents.Location = new System.Drawing.Point(3, 3);
            tabDPQ_Contents.Name = "tabDPQ_Contents";
            tabDPQ_Contents.Size = new System.Drawing.Size(969, 540);
            tabDPQ_Contents.TabIndex = 0;
            // 
            // tabEmploymentHistory
            // 
            tabEmploymentHistory.Controls.Add(tabEmploymentHistory_Contents);
            tabEmploymentHistory.Location = new System.Drawing.Point(4, 22);
            tabEmploymentHistory.Name = "tabEmploymentHistory";
            tabEmploymentHistory.Size = new System.Drawing.Size(975, 546);
            tabEmploymentHistory.TabIndex = 9;
            tabEmploymentHistory.Text = "Employment History";
            tabEmploymentHistory.UseVisualStyleBackColor = true;
            // 
            // tabEmploymentHistory_Contents
            // 
            tabEmploymentHistory_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabEmploymentHistory_Contents.Location = new System.Drawing.Point(11, 10);
            tabEmploymentHistory_Contents.Name = "tabEmploymentHistory_Contents";
            tabEmploymentHistory_Contents.Size = new System.Drawing.Size(961, 533);
            tabEmploymentHistory_Contents.TabIndex = 0;
            // 
            // tabTraining
            // 
            tabTraining.Controls.Add(tabTraining_Contents);
            tabTraining.Location = new System.Drawing.Point(4, 22);
            tabTraining.Name = "tabTraining";
            tabTraining.Padding = new Padding(3);
            tabTraining.Size = new System.Drawing.Size(975, 546);
            tabTraining.TabIndex = 5;
            tabTraining.Text = "Training";
            tabTraining.UseVisualStyleBackColor = true;
            // 
            // tabTraining_Contents
            // 
            tabTraining_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabTraining_Contents.Location = new System.Drawing.Point(0, 0);
            tabTraining_Contents.Name = "tabTraining_Contents";
            tabTraining_Contents.Size = new System.Drawing.Size(975, 546);
            tabTraining_Contents.TabIndex = 0;
            // 
            // tabMvrs
            // 
            tabMvrs.Controls.Add(tabMVRs_Contents);
            tabMvrs.Location = new System.Drawing.Point(4, 22);
            tabMvrs.Name = "tabMvrs";
            tabMvrs.Size = new System.Drawing.Size(975, 546);
            tabMvrs.TabIndex = 6;
            tabMvrs.Text = "MVRs";
            tabMvrs.UseVisualStyleBackColor = true;
            // 
            // tabMVRs_Contents
            // 
            tabMVRs_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabMVRs_Contents.Location = new System.Drawing.Point(3, 3);
            tabMVRs_Contents.Name = "tabMVRs_Contents";
            tabMVRs_Contents.Size = new System.Drawing.Size(969, 540);
            tabMVRs_Contents.TabIndex = 0;
            // 
            // tabGARVINEX
            // 
            tabGARVINEX.Controls.Add(tabGARVINEX_Contents);
            tabGARVINEX.Location = new System.Drawing.Point(4, 22);
            tabGARVINEX.Name = "tabGARVINEX";
            tabGARVINEX.Padding = new Padding(3);
            tabGARVINEX.Size = new System.Drawing.Size(975, 546);
            tabGARVINEX.TabIndex = 7;
            tabGARVINEX.Text = "GARVINEX";
            tabGARVINEX.UseVisualStyleBackColor = true;
            // 
            // tabGARVINEX_Contents
            // 
            tabGARVINEX_Contents.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabGARVINEX_Contents.Location = new System.Drawing.Point(3, 6);
            tabGARVINEX_Contents.Name = "tabGARVINEX_Contents";
            tabGARVINEX_Contents.Size = new System.Drawing.Size(972, 540);
            tabGARVINEX_Contents.TabIndex = 0;
            // 
            // tabDocuments
            // 
            tabDocuments.Controls.Add(DriverDocuments1);
            tabDocuments.Location = new System.Drawing.Point(4, 22);
            tabDocuments.Name = "tabDocuments";
            tabDocuments.Size = new System.Drawing.Size(975, 546);
            tabDocuments.TabIndex = 8;
            tabDocuments.Text = "Documents";
            tabDocuments.UseVisualStyleBackColor = true;
            // 
            // DriverDocuments1
            // 
            DriverDocuments1.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            DriverDocuments1.Location = new System.Drawing.Point(-1, 0);
            DriverDocuments1.Name = "DriverDocuments1";
            DriverDocuments1.Size = new System.Drawing.Size(975, 546);
            DriverDocuments1.TabIndex = 0;
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;
            // 
            // txtDrugPositive
            // 
            txtDrugPositive.BackColor = System.Drawing.Color.Crimson;
            txtDrugPositive.ForeColor = System.Drawing.Color.White;
            txtDrugPositive.Location = new System.Drawing.Point(188, 12);
            txtDrugPositive.Name = "txtDrugPositive";
            txtDrugPositive.Size = new System.Drawing.Size(248, 20);
            txtDrugPositive.TabIndex = 7;
            txtDrugPositive.Visible = false;
            // 
            // btnMove
            // 
            btnMove.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnMove.HasPermission = true;
            btnMove.Location = new System.Drawing.Point(665, 12);
            btnMove.Name = "btnMove";
            btnMove.Size = new System.Drawing.Size(75, 23);
            btnMove.TabIndex = 12;
            btnMove.Text = "Move";
            btnMove.UseVisualStyleBackColor = true;
            // 
            // DriverEntry
            // 
            AutoScaleMode = AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(1007, 625);
            Controls.Add(btnMove);
            Controls.Add(txtDrugPositive);
            Controls.Add(tabControls);
            Controls.Add(btnCopy);
            Controls.Add(btnNew);
            Controls.Add(btnSave);
            Controls.Add(btnExit);
            Controls.Add(Label1);
            Controls.Add(txtContractID);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MinimumSize = new System.Drawing.Size(1023, 664);
            Name = "DriverEntry";
            Text = "Driver Entry";
            tabControls.ResumeLayout(false);
            tabDriverInfo.ResumeLayout(false);
            tabNotes.ResumeLayout(false);
            tabContactInfo.ResumeLayout(false);
            tabEditHistory.ResumeLayout(false);
            tabDPQ.ResumeLayout(false);
            tabEmploymentHistory.ResumeLayout(false);
            tabTraining.ResumeLayout(false);
            tabMvrs.ResumeLayout(false);
            tabGARVINEX.ResumeLayout(false);
            tabDocuments.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)validator).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal TextBox txtContractID;
        internal Label Label1;
        private Button _btnExit;

        internal Button btnExit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnExit_Click);
                if (_btnExit != null)
                    _btnExit.Click -= value1;
                _btnExit = value;
                if (_btnExit != null)
                    _btnExit.Click += value1;
            }
        }

        private Button _btnSave;

        internal Button btnSave
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnSave_Click);
                if (_btnSave != null)
                    _btnSave.Click -= value1;
                _btnSave = value;
                if (_btnSave != null)
                    _btnSave.Click += value1;
            }
        }

        private Button _btnNew;

        internal Button btnNew
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnNew;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnNew_Click);
                if (_btnNew != null)
                    _btnNew.Click -= value1;
                _btnNew = value;
                if (_btnNew != null)
                    _btnNew.Click += value1;
            }
        }

        internal TabControl tabControls;
        internal TabPage tabDriverInfo;
        internal TabPage tabNotes;
        internal TabPage tabContactInfo;
        internal TabPage tabEditHistory;
        internal TabPage tabDPQ;
        internal DriverEntry_DriverInfo tabDriverInfo_Contents;
        private DriverEntry_Notes _tabNotes_Contents;

        internal DriverEntry_Notes tabNotes_Contents
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _tabNotes_Contents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(tabNotes_Contents_Load);
                if (_tabNotes_Contents != null)
                    _tabNotes_Contents.Load -= value1;
                _tabNotes_Contents = value;
                if (_tabNotes_Contents != null)
                    _tabNotes_Contents.Load += value1;
            }
        }

        internal DriverEntry_ContactInfo tabContactInfo_Contents;
        internal DriverEntry_EditHistory tabEditHistory_Contents;
        internal DriverEntry_DQP tabDPQ_Contents;
        private Button _btnCopy;

        internal Button btnCopy
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnCopy;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnCopy_Click);
                if (_btnCopy != null)
                    _btnCopy.Click -= value1;
                _btnCopy = value;
                if (_btnCopy != null)
                    _btnCopy.Click += value1;
            }
        }

        internal Validator validator;
        internal TextBox txtDrugPositive;
        internal TabPage tabTraining;
        internal DriverEntry_Training tabTraining_Contents;
        internal TabPage tabMvrs;
        internal DriverEntry_MVRs tabMVRs_Contents;
        private PermissionButton _btnMove;

        internal PermissionButton btnMove
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnMove;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnMove_Click();
                if (_btnMove != null)
                    _btnMove.Click -= value1;
                _btnMove = value;
                if (_btnMove != null)
                    _btnMove.Click += value1;
            }
        }

        internal TabPage tabGARVINEX;
        internal DriverEntry_GARVINEX tabGARVINEX_Contents;
        internal TabPage tabDocuments;
        private DriverDocuments _DriverDocuments1;

        internal DriverDocuments DriverDocuments1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _DriverDocuments1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _DriverDocuments1 = value;
            }
        }

        internal TabPage tabEmploymentHistory;
        internal DriverEntry_EmploymentHistory tabEmploymentHistory_Contents;
    }
}
