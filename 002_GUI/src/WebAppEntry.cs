/*
 * A Windows Forms dialog that shows one web driver application and lets a permitted user change
 * its status and driver-edit flag, convert it into a Driver record, move it to another service
 * contract, delete it, or view its stored PDF pages. After construction the caller must call
 * LoadById. LoadById builds a DriverApplicationSummary, rebuilds the status list from the
 * contract's UsesDPQ flag, fills the Summary, Pages and Status Log tabs, and resets the
 * SaveMonitor. Each write opens its own connection and transaction, updates web_DriverApplication
 * and adds EditLog rows under Item 'WebApp'. After a successful convert or save the form signals
 * the monitor, calls onChange and reloads. Grid column sizing waits, through two flags, until the
 * tab that holds the grid is shown.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using GUI.My;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;

namespace GUI
{
    /// <summary>
    /// Controls created by the designer are exposed as virtual properties. The ones that raise
    /// events wrap a private field, and their setters move the handler from the old control to the
    /// new one, so every handler below stays wired to whichever control instance is current.
    /// </summary>
    [DesignerGenerated()]
    public class WebAppEntry : Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // The null check lets Dispose run whether or not a component container was ever
                // assigned to components.
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                // base.Dispose sits in finally so the form's own controls and handle are released
                // even if disposing the container throws.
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
            Label Label8;
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(WebAppEntry));
            txtAppId = new TextBox();
            txtApplicant = new TextBox();
            Label1 = new Label();
            Label2 = new Label();
            tabs = new TabControl();
            tabSummary_Contents = new TabPage();
            chkDriverCanEdit = new CheckBox();
            Label7 = new Label();
            txtResponsible = new TextBox();
            Label6 = new Label();
            Label5 = new Label();
            Label4 = new Label();
            Label3 = new Label();
            txtSubmitted = new TextBox();
            txtUpdated = new TextBox();
            txtStarted = new TextBox();
            tabPages = new TabPage();
            gvPages = new DataGridView();
            colPageId = new DataGridViewTextBoxColumn();
            colPageTitle = new DataGridViewTextBoxColumn();
            colPageFilename = new DataGridViewTextBoxColumn();
            btnViewPage = new Button();
            tabStatusLog = new TabPage();
            gvStatusLog = new DataGridView();
            Column4 = new DataGridViewTextBoxColumn();
            Column1 = new DataGridViewTextBoxColumn();
            Column5 = new DataGridViewTextBoxColumn();
            Column3 = new DataGridViewTextBoxColumn();
            Column2 = new DataGridViewTextBoxColumn();
            btnExit = new Button();
            TabPage1 = new TabPage();
            btnDelete = new PermissionButton();
            btnConvert = new PermissionButton();
            btnSave = new PermissionButton();
            ddlStatus = new HintedComboBox();
            btnChangeContract = new PermissionButton();
            ddlServiceContract = new HintedComboBox();
            Label8 = new Label();
            tabs.SuspendLayout();
            tabSummary_Contents.SuspendLayout();
            tabPages.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)gvPages).BeginInit();
            tabStatusLog.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)gvStatusLog).BeginInit();
            TabPage1.SuspendLayout();
            SuspendLayout();
            // 
            // txtAppId
            // 
            txtAppId.Location = new System.Drawing.Point(72, 12);
            txtAppId.Name = "txtAppId";
            txtAppId.ReadOnly = true;
            txtAppId.Size = new System.Drawing.Size(100, 20);
            txtAppId.TabIndex = 0;
            // 
            // txtApplicant
            // 
            txtApplicant.Location = new System.Drawing.Point(72, 38);
            txtApplicant.Name = "txtApplicant";
            txtApplicant.ReadOnly = true;
            txtApplicant.Size = new System.Drawing.Size(248, 20);
            txtApplicant.TabIndex = 1;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(41, 13);
            Label1.TabIndex = 2;
            Label1.Text = "App Id:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(12, 42);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(54, 13);
            Label2.TabIndex = 3;
            Label2.Text = "Applicant:";
            // 
            // tabs
            // 
            tabs.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            tabs.Controls.Add(tabSummary_Contents);
            tabs.Controls.Add(tabPages);
            tabs.Controls.Add(tabStatusLog);
            tabs.Controls.Add(TabPage1);
            tabs.Location = new System.Drawing.Point(12, 64);
            tabs.Name = "tabs";
            tabs.SelectedIndex = 0;
            tabs.Size = new System.Drawing.Size(467, 170);
            tabs.TabIndex = 4;
            // 
            // tabSummary_Contents
            // 
            tabSummary_Contents.Controls.Add(chkDriverCanEdit);
            tabSummary_Contents.Controls.Add(Label7);
            tabSummary_Contents.Controls.Add(txtResponsible);
            tabSummary_Contents.Controls.Add(ddlStatus);
            tabSummary_Contents.Controls.Add(Label6);
            tabSummary_Contents.Controls.Add(Label5);
            tabSummary_Contents.Controls.Add(Label4);
            tabSummary_Contents.Controls.Add(Label3);
            tabSummary_Contents.Controls.Add(txtSubmitted);
            tabSummary_Contents.Controls.Add(txtUpdated);
            tabSummary_Contents.Controls.Add(txtStarted);
            tabSummary_Contents.Location = new System.Drawing.Point(4, 22);
            tabSummary_Contents.Name = "tabSummary_Contents";
            tabSummary_Contents.Padding = new Padding(3);
            tabSummary_Contents.Size = new System.Drawing.Size(459, 144);
            tabSummary_Contents.TabIndex = 0;
            tabSummary_Contents.Text = "Summary";
            tabSummary_Contents.UseVisualStyleBackColor = true;
            // 
            // chkDriverCanEdit
            // 
            chkDriverCanEdit.AutoSize = true;
            chkDriverCanEdit.Enabled = false;
            chkDriverCanEdit.Location = new System.Drawing.Point(69, 121);
            chkDriverCanEdit.Name = "chkDriverCanEdit";
            chkDriverCanEdit.Size = new System.Drawing.Size(97, 17);
            chkDriverCanEdit.TabIndex = 11;
            chkDriverCanEdit.Text = "Driver Can Edit";
            chkDriverCanEdit.UseVisualStyleBackColor = true;
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(207, 96);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(68, 13);
            Label7.TabIndex = 10;
            Label7.Text = "Responsible:";
            // 
            // txtResponsible
            // 
            txtResponsible.Location = new System.Drawing.Point(281, 93);
            txtResponsible.Name = "txtResponsible";
            txtResponsible.ReadOnly = true;
            txtResponsible.Size = new System.Drawing.Size(100, 20);
            txtResponsible.TabIndex = 9;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(6, 96);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(40, 13);
            Label6.TabIndex = 7;
            Label6.Text = "Status:";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(6, 64);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(57, 13);
            Label5.TabIndex = 5;
            Label5.Text = "Submitted:";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(6, 37);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(51, 13);
            Label4.TabIndex = 4;
            Label4.Text = "Updated:";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(6, 10);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(44, 13);
            Label3.TabIndex = 3;
            Label3.Text = "Started:";
            // 
            // txtSubmitted
            // 
            txtSubmitted.Location = new System.Drawing.Point(69, 61);
            txtSubmitted.Name = "txtSubmitted";
            txtSubmitted.ReadOnly = true;
            txtSubmitted.Size = new System.Drawing.Size(100, 20);
            txtSubmitted.TabIndex = 2;
            // 
            // txtUpdated
            // 
            txtUpdated.Location = new System.Drawing.Point(69, 34);
            txtUpdated.Name = "txtUpdated";
            txtUpdated.ReadOnly = true;
            txtUpdated.Size = new System.Drawing.Size(100, 20);
            txtUpdated.TabIndex = 1;
            // 
            // txtStarted
            // 
            txtStarted.Location = new System.Drawing.Point(69, 7);
            txtStarted.Name = "txtStarted";
            txtStarted.ReadOnly = true;
            txtStarted.Size = new System.Drawing.Size(100, 20);
            txtStarted.TabIndex = 0;
            // 
            // tabPages
            // 
            tabPages.Controls.Add(gvPages);
            tabPages.Controls.Add(btnViewPage);
            tabPages.Location = new System.Drawing.Point(4, 22);
            tabPages.Name = "tabPages";
            tabPages.Padding = new Padding(3);
            tabPages.Size = new System.Drawing.Size(459, 144);
            tabPages.TabIndex = 1;
            tabPages.Text = "Pages";
            tabPages.UseVisualStyleBackColor = true;
            // 
            // gvPages
            // 
            gvPages.AllowUserToAddRows = false;
            gvPages.AllowUserToDeleteRows = false;
            gvPages.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            gvPages.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvPages.Columns.AddRange(colPageId, colPageTitle, colPageFilename);
            gvPages.Location = new System.Drawing.Point(87, 6);
            gvPages.Name = "gvPages";
            gvPages.ReadOnly = true;
            gvPages.Size = new System.Drawing.Size(366, 132);
            gvPages.TabIndex = 1;
            // 
            // colPageId
            // 
            colPageId.HeaderText = "Id";
            colPageId.Name = "colPageId";
            colPageId.ReadOnly = true;
            colPageId.Visible = false;
            // 
            // colPageTitle
            // 
            colPageTitle.HeaderText = "Title";
            colPageTitle.Name = "colPageTitle";
            colPageTitle.ReadOnly = true;
            // 
            // colPageFilename
            // 
            colPageFilename.HeaderText = "File Name";
            colPageFilename.Name = "colPageFilename";
            colPageFilename.ReadOnly = true;
            // 
            // btnViewPage
            // 
            btnViewPage.Location = new System.Drawing.Point(6, 6);
            btnViewPage.Name = "btnViewPage";
            btnViewPage.Size = new System.Drawing.Size(75, 23);
            btnViewPage.TabIndex = 0;
            btnViewPage.Text = "View";
            btnViewPage.UseVisualStyleBackColor = true;
            // 
            // tabStatusLog
            // 
            tabStatusLog.Controls.Add(gvStatusLog);
            tabStatusLog.Location = new System.Drawing.Point(4, 22);
            tabStatusLog.Name = "tabStatusLog";
            tabStatusLog.Padding = new Padding(3);
            tabStatusLog.Size = new System.Drawing.Size(459, 144);
            tabStatusLog.TabIndex = 2;
            tabStatusLog.Text = "Status Log";
            tabStatusLog.UseVisualStyleBackColor = true;
            // 
            // gvStatusLog
            // 
            gvStatusLog.AllowUserToAddRows = false;
            gvStatusLog.AllowUserToDeleteRows = false;
            gvStatusLog.Anchor = (AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right);
            gvStatusLog.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvStatusLog.Columns.AddRange(Column4, Column1, Column5, Column3, Column2);
            gvStatusLog.Location = new System.Drawing.Point(6, 6);
            gvStatusLog.Name = "gvStatusLog";
            gvStatusLog.ReadOnly = true;
            gvStatusLog.Size = new System.Drawing.Size(447, 132);
            gvStatusLog.TabIndex = 0;
            // 
            // Column4
            // 
            Column4.HeaderText = "Edit";
            Column4.Name = "Column4";
            Column4.ReadOnly = true;
            // 
            // Column1
            // 
            Column1.HeaderText = "Old Value";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // Column5
            // 
            Column5.HeaderText = "New Value";
            Column5.Name = "Column5";
            Column5.ReadOnly = true;
            // 
            // Column3
            // 
            Column3.HeaderText = "Edit By";
            Column3.Name = "Column3";
            Column3.ReadOnly = true;
            // 
            // Column2
            // 
            Column2.HeaderText = "Edit Date";
            Column2.Name = "Column2";
            Column2.ReadOnly = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = (AnchorStyles)(AnchorStyles.Bottom | AnchorStyles.Right);
            btnExit.Location = new System.Drawing.Point(404, 246);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 6;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(btnChangeContract);
            TabPage1.Controls.Add(ddlServiceContract);
            TabPage1.Controls.Add(Label8);
            TabPage1.Location = new System.Drawing.Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Size = new System.Drawing.Size(459, 144);
            TabPage1.TabIndex = 3;
            TabPage1.Text = "Change Contract";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // btnDelete
            // 
            btnDelete.Anchor = (AnchorStyles)(AnchorStyles.Bottom | AnchorStyles.Left);
            btnDelete.HasPermission = true;
            btnDelete.Location = new System.Drawing.Point(118, 246);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new System.Drawing.Size(100, 23);
            btnDelete.TabIndex = 9;
            btnDelete.Text = "Delete Driver App";
            btnDelete.UseVisualStyleBackColor = true;
            // 
            // btnConvert
            // 
            btnConvert.Anchor = (AnchorStyles)(AnchorStyles.Bottom | AnchorStyles.Left);
            btnConvert.HasPermission = true;
            btnConvert.Location = new System.Drawing.Point(12, 246);
            btnConvert.Name = "btnConvert";
            btnConvert.Size = new System.Drawing.Size(100, 23);
            btnConvert.TabIndex = 8;
            btnConvert.Text = "Convert to Driver";
            btnConvert.UseVisualStyleBackColor = true;
            // 
            // btnSave
            // 
            btnSave.Anchor = (AnchorStyles)(AnchorStyles.Bottom | AnchorStyles.Right);
            btnSave.HasPermission = true;
            btnSave.Location = new System.Drawing.Point(323, 246);
            btnSave.Name = "btnSave";
            btnSave.Size = new System.Drawing.Size(75, 23);
            btnSave.TabIndex = 7;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // ddlStatus
            // 
            ddlStatus.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlStatus.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlStatus.FormattingEnabled = true;
            ddlStatus.Location = new System.Drawing.Point(69, 93);
            ddlStatus.Name = "ddlStatus";
            ddlStatus.Size = new System.Drawing.Size(121, 21);
            ddlStatus.Strict = true;
            ddlStatus.TabIndex = 8;
            // 
            // btnChangeContract
            // 
            btnChangeContract.HasPermission = true;
            btnChangeContract.Location = new System.Drawing.Point(3, 59);
            btnChangeContract.Name = "btnChangeContract";
            btnChangeContract.Size = new System.Drawing.Size(75, 23);
            btnChangeContract.TabIndex = 400;
            btnChangeContract.Text = "Update";
            btnChangeContract.UseVisualStyleBackColor = true;
            // 
            // ddlServiceContract
            // 
            ddlServiceContract.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlServiceContract.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlServiceContract.FormattingEnabled = true;
            ddlServiceContract.Location = new System.Drawing.Point(3, 22);
            ddlServiceContract.Name = "ddlServiceContract";
            ddlServiceContract.Size = new System.Drawing.Size(453, 21);
            ddlServiceContract.Strict = true;
            ddlServiceContract.TabIndex = 398;
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new System.Drawing.Point(10, 6);
            Label8.Name = "Label8";
            Label8.Size = new System.Drawing.Size(141, 13);
            Label8.TabIndex = 399;
            Label8.Text = "Change to Service Contract:";
            // 
            // WebAppEntry
            // 
            AutoScaleMode = AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(491, 281);
            Controls.Add(btnDelete);
            Controls.Add(btnConvert);
            Controls.Add(btnSave);
            Controls.Add(btnExit);
            Controls.Add(tabs);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(txtApplicant);
            Controls.Add(txtAppId);
            Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            Name = "WebAppEntry";
            Text = "Web Application";
            tabs.ResumeLayout(false);
            tabSummary_Contents.ResumeLayout(false);
            tabSummary_Contents.PerformLayout();
            tabPages.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)gvPages).EndInit();
            tabStatusLog.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)gvStatusLog).EndInit();
            TabPage1.ResumeLayout(false);
            TabPage1.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual TextBox txtAppId { get; set; }

        internal virtual TextBox txtApplicant { get; set; }

        internal virtual Label Label1 { get; set; }

        internal virtual Label Label2 { get; set; }

        private TabControl _tabs;

        /// <summary>
        /// When the tab control is replaced, the old one stops raising tabs_SelectedIndexChanged
        /// and the new one starts. The handler is what applies the deferred grid resizing.
        /// </summary>
        internal virtual TabControl tabs
        {
            get
            {
                return _tabs;
            }

            // Synchronized locks the form instance while the handler is moved, so two setters
            // cannot interleave the detach and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = tabs_SelectedIndexChanged;
                if (_tabs != null)
                {
                    _tabs.SelectedIndexChanged -= value1;
                }

                _tabs = value;
                if (_tabs != null)
                {
                    _tabs.SelectedIndexChanged += value1;
                }
            }
        }

        internal virtual TabPage tabSummary_Contents { get; set; }

        internal virtual TabPage tabPages { get; set; }

        private DataGridView _gvPages;

        internal virtual DataGridView gvPages
        {
            get
            {
                return _gvPages;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A double-click on a page row opens it the same way the View button does.
                DataGridViewCellEventHandler value1 = gvPages_CellDoubleClick;
                if (_gvPages != null)
                {
                    _gvPages.CellDoubleClick -= value1;
                }

                _gvPages = value;
                if (_gvPages != null)
                {
                    _gvPages.CellDoubleClick += value1;
                }
            }
        }

        private Button _btnViewPage;

        internal virtual Button btnViewPage
        {
            get
            {
                return _btnViewPage;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnViewPage_Click;
                if (_btnViewPage != null)
                {
                    _btnViewPage.Click -= value1;
                }

                _btnViewPage = value;
                if (_btnViewPage != null)
                {
                    _btnViewPage.Click += value1;
                }
            }
        }

        internal virtual Label Label5 { get; set; }

        internal virtual Label Label4 { get; set; }

        internal virtual Label Label3 { get; set; }

        internal virtual TextBox txtSubmitted { get; set; }

        internal virtual TextBox txtUpdated { get; set; }

        internal virtual TextBox txtStarted { get; set; }

        internal virtual CheckBox chkDriverCanEdit { get; set; }

        internal virtual Label Label7 { get; set; }

        internal virtual TextBox txtResponsible { get; set; }

        private HintedComboBox _ddlStatus;

        internal virtual HintedComboBox ddlStatus
        {
            get
            {
                return _ddlStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Picking a status recomputes the driver-edit checkbox and the responsible party
                // shown on the Summary tab. It can also snap back to the saved status.
                EventHandler value1 = ddlStatus_SelectedIndexChanged;
                if (_ddlStatus != null)
                {
                    _ddlStatus.SelectedIndexChanged -= value1;
                }

                _ddlStatus = value;
                if (_ddlStatus != null)
                {
                    _ddlStatus.SelectedIndexChanged += value1;
                }
            }
        }

        internal virtual Label Label6 { get; set; }

        internal virtual TabPage tabStatusLog { get; set; }

        internal virtual DataGridView gvStatusLog { get; set; }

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
                EventHandler value1 = btnExit_Click;
                if (_btnExit != null)
                {
                    _btnExit.Click -= value1;
                }

                _btnExit = value;
                if (_btnExit != null)
                {
                    _btnExit.Click += value1;
                }
            }
        }

        private PermissionButton _btnSave;

        internal virtual PermissionButton btnSave
        {
            get
            {
                return _btnSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnSave_Click;
                if (_btnSave != null)
                {
                    _btnSave.Click -= value1;
                }

                _btnSave = value;
                if (_btnSave != null)
                {
                    _btnSave.Click += value1;
                }
            }
        }

        private PermissionButton _btnConvert;

        internal virtual PermissionButton btnConvert
        {
            get
            {
                return _btnConvert;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnConvert_Click;
                if (_btnConvert != null)
                {
                    _btnConvert.Click -= value1;
                }

                _btnConvert = value;
                if (_btnConvert != null)
                {
                    _btnConvert.Click += value1;
                }
            }
        }

        internal virtual DataGridViewTextBoxColumn Column4 { get; set; }

        internal virtual DataGridViewTextBoxColumn Column1 { get; set; }

        internal virtual DataGridViewTextBoxColumn Column5 { get; set; }

        internal virtual DataGridViewTextBoxColumn Column3 { get; set; }

        internal virtual DataGridViewTextBoxColumn Column2 { get; set; }

        internal virtual DataGridViewTextBoxColumn colPageId { get; set; }

        internal virtual DataGridViewTextBoxColumn colPageTitle { get; set; }

        internal virtual DataGridViewTextBoxColumn colPageFilename { get; set; }

        private PermissionButton _btnDelete;

        internal virtual PermissionButton btnDelete
        {
            get
            {
                return _btnDelete;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnDelete_Click;
                if (_btnDelete != null)
                {
                    _btnDelete.Click -= value1;
                }

                _btnDelete = value;
                if (_btnDelete != null)
                {
                    _btnDelete.Click += value1;
                }
            }
        }

        internal virtual TabPage TabPage1 { get; set; }

        private PermissionButton _btnChangeContract;

        internal virtual PermissionButton btnChangeContract
        {
            get
            {
                return _btnChangeContract;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnChangeContract_Click;
                if (_btnChangeContract != null)
                {
                    _btnChangeContract.Click -= value1;
                }

                _btnChangeContract = value;
                if (_btnChangeContract != null)
                {
                    _btnChangeContract.Click += value1;
                }
            }
        }

        private HintedComboBox _ddlServiceContract;

        internal virtual HintedComboBox ddlServiceContract
        {
            get
            {
                return _ddlServiceContract;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // No event is attached here. The selected contract is read only when
                // btnChangeContract is clicked.
                _ddlServiceContract = value;
            }
        }

        /// <summary>
        /// The callback runs after a successful convert or save and before the form reloads. It
        /// lets the opener refresh its own view. A null value means nothing is notified.
        /// </summary>
        public delegate void OnChangeDelegate();

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private OnChangeDelegate _onChange;

        public OnChangeDelegate onChange
        {
            get
            {
                return _onChange;
            }

            set
            {
                _onChange = value;
            }
        }

        /// <summary>
        /// Fills the contract drop-down with active contracts of active customers. Admins see every
        /// such contract. Other users see only contracts where they are listed as a specialist or
        /// are the contract manager. Each item shows "Name - ID" and carries the contract ID as its
        /// value. Any failure is reported through HandleException and leaves whatever items were
        /// already added.
        /// </summary>
        private void LoadClients()
        {
            var cmd = new SqlCommand();
            using (var connection = new SqlConnection(Database.ConnectionString))
            {
                try
                {
                    connection.Open();
                    cmd.Connection = connection;
                    // The join is a left join, but the WHERE clause tests customer.InActive = 0. A
                    // contract with no matching customer fails that test and is left out.
                    cmd.CommandText = "SELECT  ServiceContract.ID, Customer.Name FROM ServiceContract left join Customer on CustomerID = customer.ID";
                    cmd.CommandText += " WHERE (@admin=1 Or (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID=@userId) Or ServiceContract.ContractManagerID=@userId))";
                    cmd.CommandText += " AND customer.InActive = 0 and servicecontract.Status = 'Active'";
                    cmd.CommandText += " order by Name,ServiceContract.ID";
                    cmd.Parameters.AddWithValue("userId", User.current.id);
                    // The bool is sent as a bit. For an Admin, @admin=1 makes the first OR branch
                    // true for every row, so the specialist and manager filter no longer limits
                    // the list.
                    cmd.Parameters.AddWithValue("admin", (User.current.userType == "Admin"));
                    SqlDataReader dr;
                    dr = cmd.ExecuteReader();
                    // The list is not cleared first. It is filled from the Load handler, so each
                    // form instance appends once.
                    while (dr.Read())
                        ddlServiceContract.Items.Add(new ListItem(dr["Name"] + " - " + dr["ID"].ToString(), Conversions.ToInteger(dr["ID"])));
                    dr.Close();
                }
                catch (Exception ex)
                {
                    this.HandleException("An Error Occurred while Loading Contracts", ex);
                }
                finally
                {
                    // Close in finally runs on both success and failure; the using block then
                    // disposes the connection as well.
                    connection.Close();
                }
            }
        }

        /// <summary>
        /// Holds the application as last loaded. Every LoadById replaces it. The save, convert and
        /// change-contract handlers compare against its status, canDriverEdit and contractId as the
        /// values before the edit.
        /// </summary>
        private Logic.DriverApplicationSummary _app;
        /// <summary>
        /// Tracks unsaved edits. Its Edited flag decides whether closing asks for confirmation.
        /// </summary>
        private SaveMonitor _monitor;
        /// <summary>
        /// Set when gvPages is filled while its tab is hidden, because column sizing then waits
        /// until that tab is selected.
        /// </summary>
        private bool _pagesNeedsResized;
        /// <summary>
        /// Same deferral as _pagesNeedsResized, for the Status Log grid.
        /// </summary>
        private bool _statusLogNeedsResized;

        public WebAppEntry()
        {
            // These handlers are attached before InitializeComponent, so Load and FormClosing are
            // wired however construction proceeds afterwards.
            FormClosing += Me_FormClosing;
            Load += WebAppEntry_Load;

            // This call is required by the Windows Form Designer.
            InitializeComponent();

            // Add any initialization after the InitializeComponent() call.
            onChange = null;
            _pagesNeedsResized = false;
            _statusLogNeedsResized = false;
            // DesignMode is not yet set inside a constructor, so LicenseManager.UsageMode is also
            // tested. In the designer the method returns before it touches User.current or the
            // database.
            if (DesignMode | LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;
            // Permissions are applied before any data is loaded, so a user without View or Edit
            // rights gets a form that closes itself.
            UpdatePerPermissions(User.current.GeneratePermissionFunc());
            // The monitor exists only at runtime. Me_FormClosing reads it, and the save paths
            // signal it.
            _monitor = new SaveMonitor(this, tabSummary_Contents);
        }

        /// <summary>
        /// Rebuilds everything from the database for one application id. It runs first from the
        /// caller and again after each save or convert. _RefreshStatuses runs before _FillData so
        /// that the status list already matches the contract when _FillSummary sets the status
        /// text.
        /// </summary>
        public void LoadById(int appId)
        {
            _app = new DriverApplicationSummary(appId);
            _RefreshStatuses();
            _FillData();
        }

        /// <summary>
        /// Takes a permission lookup by name. With neither View nor Edit the form closes. When the
        /// handle does not exist yet, as when this is called from the constructor, Close waits
        /// until Shown. For example, a user with only "Web Application View" keeps the form open,
        /// but all four action buttons get HasPermission false.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            // Close if we have no permission
            if (!(permFunc("Web Application View") | permFunc("Web Application Edit")))
                { if (IsHandleCreated) Close(); else Shown += (s, e) => Close(); }
            else
            {
                // Converting creates a Driver record, so it needs driver entry rights in addition
                // to application edit rights.
                btnConvert.HasPermission = permFunc("Web Application Edit") & permFunc("Driver Entry/Edit");
                btnSave.HasPermission = permFunc("Web Application Edit");
                btnDelete.HasPermission = permFunc("Web Application Edit") & permFunc("Web Application Delete");
                btnChangeContract.HasPermission = permFunc("Web Application Edit") & permFunc("Web Application Change Contract");
            }
        }

        /// <summary>
        /// When the monitor reports edits, the user is asked to confirm. Any answer other than yes
        /// cancels the close and keeps the form open with its edits.
        /// </summary>
        private void Me_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (_monitor.Edited)
            {
                MyProject.Forms.YesNoPrompt.ShowDialog("Changes Made", "You have edited the application.  Do you want to close without saving?", null);
                if (!MyProject.Forms.YesNoPrompt.choice)
                    e.Cancel = true;
            }
        }

        /// <summary>
        /// Converts the application in one transaction. It picks "prequal" or "hired" from the
        /// contract's UsesDPQ flag, sets that status and clears canDriverEdit. It logs the changed
        /// fields, inserts a Driver row built from the application columns and copies the
        /// employment history. For prequal contracts it also adds an auto-billing activity. If any
        /// step throws, the transaction is disposed without Commit, so none of the steps are kept.
        /// </summary>
        private void btnConvert_Click(object sender, EventArgs e)
        {
            // Declared outside the using blocks so the issue check after commit can use the new
            // id. It stays 0 if the insert never returns one.
            long driverId = 0L;
            try
            {
                using (var connection = new SqlConnection(Database.ConnectionString))
                {
                    connection.Open();

                    using (var transaction = connection.BeginTransaction())
                    {
                        // determine prequal or hired
                        var cmd = new SqlCommand("SELECT UsesDPQ FROM ServiceContract WHERE id=@contractId", connection, transaction);
                        cmd.Parameters.AddWithValue("contractId", _app.contractId);
                        // The new status comes from the contract, not from ddlStatus.
                        // _RefreshStatuses offers only the matching one of "prequal" or "hired"
                        // for each contract, so the two agree.
                        bool preQual = Logic.Conversion.ToBoolean(cmd.ExecuteScalar());
                        string status;
                        if (preQual)
                            status = "prequal";
                        else
                            status = "hired";

                        cmd = new SqlCommand(@"
                        UPDATE web_DriverApplication
                        SET [status]=@status, canDriverEdit=@canDriverEdit
                        WHERE id=@appId", connection, transaction);
                        cmd.Parameters.AddWithValue("appId", _app.id);
                        cmd.Parameters.AddWithValue("status", status);
                        cmd.Parameters.AddWithValue("canDriverEdit", false);
                        cmd.ExecuteNonQuery();

                        cmd = new SqlCommand(@"
                        INSERT INTO EditLog (EditDate, EditBy, Item, FieldName, ItemID, OldValue, NewValue)
                        VALUES (GETDATE(), @EditBy, 'WebApp', @FieldName, @appId, @OldValue, @NewValue)", connection, transaction);
                        cmd.Parameters.AddWithValue("appId", _app.id);
                        cmd.Parameters.AddWithValue("EditBy", User.current.username);
                        cmd.Parameters.Add(new SqlParameter("FieldName", SqlDbType.VarChar));
                        cmd.Parameters.Add(new SqlParameter("OldValue", SqlDbType.VarChar));
                        cmd.Parameters.Add(new SqlParameter("NewValue", SqlDbType.VarChar));
                        // No status row is logged when the application already held either
                        // converted status. For example, "in review" on a DPQ contract logs in
                        // review → prequal, while an application already at "hired" logs nothing
                        // here.
                        if (_app.status != "prequal" & _app.status != "hired")
                        {
                            cmd.Parameters["FieldName"].Value = "status";
                            cmd.Parameters["OldValue"].Value = _app.status;
                            cmd.Parameters["NewValue"].Value = status;
                            cmd.ExecuteNonQuery();
                        }

                        // Conversion always clears canDriverEdit, so the log row is written only
                        // when it was true before. The new value logged is the false that was
                        // saved.
                        if (_app.canDriverEdit == true)
                        {
                            cmd.Parameters["FieldName"].Value = "canDriverEdit";
                            cmd.Parameters["OldValue"].Value = _app.canDriverEdit.ToString();
                            cmd.Parameters["NewValue"].Value = false.ToString();
                            cmd.ExecuteNonQuery();
                        }

                        // Create Driver Master record
                        cmd = new SqlCommand(@"INSERT INTO Driver (
                            ContractID, FirstName, MiddleName, LastName, Suffix, Address1, City, State, Zip, Phone1, Email, 
                            DOB, SSN, DLNumber, DLState, DLClass, DLExpire, MCExpire, MCMVRExpire, PreEmp, HireDate, Terminated, Suspended,
                            DocApplication, DocComplianceWCDLRequirements, DocDAPolicyReceipt, DocDAPrevDisclosure, DocStatementOnDutyHours,
                            DACHReleaseForm,
                            COVExpire, DocCOV, DocMVRReleaseForm,
                            DocCopyOfDL, DocMedCard, 
                            CDL, N, S, H, X, T, P, Restrictions,
                            CDLExperience,DocEntryLevelTraining,
                            EnteredBy, EnteredDate, EditedBy, EditedDate, WebAppId, PreQual,TWIC,TWICExpiration)

                        SELECT
                            clientId, applicantNameFirst, applicantNameMiddle, applicantNameLast, applicantNameSuffix, applicantAddress, applicantCity, applicantState, applicantZip, applicantPhone, applicantEmail,
                            applicantDob, applicantSocial, license1Number, license1State, license1Class, license1Expiration, MedicalExaminerExpiration,MedicalExaminerExpiration, 1, '9/9/9998', 0, 0, 
                            1, 1, 1, 1, 1,
                            CASE WHEN ISNULL(DachConsentSignatureId,0)>0 OR ISNULL(Agreement_DACH,0)=1 THEN 1 ELSE 0 END,
                            '9/9/9998',0, CASE WHEN ~dbo.IsSignatureEmpty(CheckDrivingRecordSignatureId)=1 OR ISNULL(Agreement_DrivingRecord,0)=1 THEN 1 ELSE 0 END,

                            CASE WHEN CurrentLicenseFront IS NULL OR CurrentLicenseBack IS NULL THEN 0 ELSE 1 END,
                            CASE WHEN MedicalRegistryCard IS NULL THEN 0 ELSE 1 END,

                            -- endorsements
                            CAST(PATINDEX('%/CDL/%', license1Endorsements) AS BIT),
                            CAST(PATINDEX('%/N/%', license1Endorsements) AS BIT),
                            CAST(PATINDEX('%/S/%', license1Endorsements) AS BIT),
                            CAST(PATINDEX('%/H/%', license1Endorsements) AS BIT),
                            CAST(PATINDEX('%/X/%', license1Endorsements) AS BIT),
                            CAST(PATINDEX('%/T/%', license1Endorsements) AS BIT),
                            CAST(PATINDEX('%/P/%', license1Endorsements) AS BIT),
                            license1Restrictions,

                            -- CDL experience
                            (SELECT SUM(Years) FROM web_DriverApplicationVehicles WHERE RequiredCDL=1 AND AppId=@appId),
                            CASE WHEN ISNULL((SELECT MAX(Years) FROM web_DriverApplicationVehicles WHERE RequiredCDL=1 AND AppId=@appId),0)=0 THEN 1 ELSE 0 END,
                            
                            @modifiedBy, GETDATE(), @modifiedBy, GETDATE(), app.id, @preQual,ISNULL(CurrentTWIC,0),TWICExpire

                        FROM web_DriverApplication app 
                        LEFT JOIN web_Signature sig ON sig.Id = app.ViolationsCertSignatureId
                        WHERE app.id = @appId;
                        SELECT @@IDENTITY;", connection, transaction);
                        // The insert maps applicant and license fields straight across and fixes
                        // PreEmp and most document flags at 1. HireDate and COVExpire both get
                        // '9/9/9998'. Each endorsement column is PATINDEX of a slash-wrapped code
                        // cast to BIT, so any match position becomes 1. For example, '/H/T/' sets
                        // H and T and leaves the rest 0. DocCopyOfDL needs both license images.
                        // DocEntryLevelTraining is 1 when no CDL vehicle row has more than 0
                        // years.
                        cmd.Parameters.AddWithValue("modifiedBy", User.current.username);
                        cmd.Parameters.AddWithValue("appId", _app.id);
                        cmd.Parameters.AddWithValue("preQual", preQual);
                        // The trailing SELECT @@IDENTITY makes the new Driver id the scalar
                        // result. The employment history rows and the billing task are keyed on
                        // it.
                        driverId = Conversions.ToLong(cmd.ExecuteScalar());

                        //Insert Employment History
                        cmd = new SqlCommand(@"
insert into DriverEmploymentHistory (DriverID, CompanyName, Address, City, State, Zip, ContactName, Phone, Fax, EmployedFrom, EmployedTo, TotalMonths, PositionHeld, WasSubjectToFMCSR, WasSafetySensitive, ReasonForLeaving, LeavingExplanation,entereddate,enteredby,editeddate,editedby, recSource,webAppEmpHistoryID,webAppSafetyHistoryReleaseID,webAppSafetyHistoryReleaseSignatureID)

select 
@driverid as driverid,
web_DriverApplicationEmploymentHistory.CompanyName,
web_DriverApplicationEmploymentHistory.Address,
web_DriverApplicationEmploymentHistory.City,
web_DriverApplicationEmploymentHistory.State,
web_DriverApplicationEmploymentHistory.Zip,
web_DriverApplicationEmploymentHistory.ContactName,
web_DriverApplicationEmploymentHistory.Phone,
web_DriverApplicationEmploymentHistory.Fax,
web_DriverApplicationEmploymentHistory.EmployedFrom,
web_DriverApplicationEmploymentHistory.EmployedTo,
web_DriverApplicationEmploymentHistory.TotalMonths,
web_DriverApplicationEmploymentHistory.PositionHeld,
web_DriverApplicationEmploymentHistory.WasSubjectToFMCSR,
web_DriverApplicationEmploymentHistory.WasSafetySensitive,
web_DriverApplicationEmploymentHistory.ReasonForLeaving,
web_DriverApplicationEmploymentHistory.LeavingExplanation,
GETDATE(),
@EditBy,
GETDATE(),
@EditBy,
'App Convert',
web_DriverApplicationEmploymentHistory.id,
max(ISNULL(web_DriverApplicationSafetyHistory.id,0)) AS SafetyHistoryID,
max(ISNULL(web_DriverApplicationSafetyHistory.SignatureId,0)) AS SignatureID
from 
web_DriverApplicationEmploymentHistory  left join web_DriverApplicationSafetyHistory ON web_DriverApplicationEmploymentHistory.AppId=web_DriverApplicationSafetyHistory.AppId AND web_DriverApplicationEmploymentHistory.CompanyName=web_DriverApplicationSafetyHistory.Company
where web_DriverApplicationEmploymentHistory.AppId=@appid              
group by 
web_DriverApplicationEmploymentHistory.CompanyName,
web_DriverApplicationEmploymentHistory.Address,
web_DriverApplicationEmploymentHistory.City,
web_DriverApplicationEmploymentHistory.State,
web_DriverApplicationEmploymentHistory.Zip,
web_DriverApplicationEmploymentHistory.ContactName,
web_DriverApplicationEmploymentHistory.Phone,
web_DriverApplicationEmploymentHistory.Fax,
web_DriverApplicationEmploymentHistory.EmployedFrom,
web_DriverApplicationEmploymentHistory.EmployedTo,
web_DriverApplicationEmploymentHistory.TotalMonths,
web_DriverApplicationEmploymentHistory.PositionHeld,
web_DriverApplicationEmploymentHistory.WasSubjectToFMCSR,
web_DriverApplicationEmploymentHistory.WasSafetySensitive,
web_DriverApplicationEmploymentHistory.ReasonForLeaving,
web_DriverApplicationEmploymentHistory.LeavingExplanation,
web_DriverApplicationEmploymentHistory.id
", connection, transaction);
                        // The history query copies each employment row of the application. It
                        // left-joins safety history rows on the same AppId and company name and
                        // groups by every employment column. A company with several safety rows
                        // therefore still yields one row, holding the largest safety history id
                        // and signature id, or 0 when none match. Each copied row is tagged 'App
                        // Convert'.
                        cmd.Parameters.AddWithValue("appId", _app.id);
                        cmd.Parameters.AddWithValue("driverid", driverId);
                        cmd.Parameters.AddWithValue("EditBy", User.current.username);
                        cmd.ExecuteNonQuery();

                        // if driver requires pre-qual, create activity for auto-billing
                        if (preQual)
                            _AutoBillNewDriver(Conversions.ToInteger(driverId), connection, transaction);

                        // Commit is the only point where the status change, log rows, driver,
                        // history and billing become permanent together.
                        transaction.Commit();
                    }
                }

                // flag any expiring/expired items
                if (driverId > 0L)
                {
                    // The issue check runs after the commit. If it throws, the catch reports a
                    // failed conversion even though the driver and status change are already
                    // saved, and the success path below is skipped.
                    var driver = new Driver(Conversions.ToInteger(driverId));
                    driver.CheckIssues();
                }
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to convert application to driver.", ex);
                return;
            }

            // Success runs in this order: message, monitor signal, onChange, then reload. A
            // failure in onChange or the reload closes the form instead of leaving stale data on
            // screen.
            MyProject.Forms.MessageSuccess.ShowDialog("Converted", "The application has been converted to a driver.");
            _monitor.SignalSave(btnConvert);
            try
            {
                if (onChange != null)
                    onChange();
                LoadById(_app.id);
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to reload Web Application.", ex);
                Close();
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Saves the status text and driver-edit flag and logs each field that changed. Moving to
        /// prequal, hired or rejected first asks for confirmation. When the new status is prequal
        /// or hired and no driver exists yet (DriverID 0), the whole job goes to btnConvert_Click.
        /// For example, "in review" → "rejected" confirms and then does a plain update, while "in
        /// review" → "hired" with no driver converts instead.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            // check for prequalify or convert
            if (ddlStatus.Text != _app.status)
            {
                // These statuses lock the application: _FillSummary and _FillData disable editing
                // and conversion for them afterwards.
                string[] archivingStatuses = { "prequal", "hired", "rejected" };
                if (archivingStatuses.Contains(ddlStatus.Text))
                {
                    MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Change", "Changing the status to the selected value will make this application unable to be edited in the future.  Are you sure you want to continue?", null);
                    if (!MyProject.Forms.YesNoPrompt.choice)
                        return;

                    // convert will do a prequalify/hire, no need to continue
                    if ((ddlStatus.Text == "prequal" | ddlStatus.Text == "hired") & _app.DriverID == 0L)
                    {
                        btnConvert_Click(sender, e); // save implied
                        return;
                    }
                }
            }

            // save
            try
            {
                using (var connection = new SqlConnection(Database.ConnectionString))
                {
                    connection.Open();

                    using (var transaction = connection.BeginTransaction())
                    {
                        // The status is written exactly as the drop-down text. The checkbox value
                        // is written as shown, including the value that
                        // ddlStatus_SelectedIndexChanged derived.
                        var cmd = new SqlCommand(@"
                        UPDATE web_DriverApplication
                        SET [status]=@status, canDriverEdit=@canDriverEdit
                        WHERE id=@appId", connection, transaction);
                        cmd.Parameters.AddWithValue("appId", _app.id);
                        cmd.Parameters.AddWithValue("status", ddlStatus.Text);
                        cmd.Parameters.AddWithValue("canDriverEdit", chkDriverCanEdit.Checked);
                        cmd.ExecuteNonQuery();

                        cmd = new SqlCommand(@"
                        INSERT INTO EditLog (EditDate, EditBy, Item, FieldName, ItemID, OldValue, NewValue)
                        VALUES (GETDATE(), @EditBy, 'WebApp', @FieldName, @appId, @OldValue, @NewValue)", connection, transaction);
                        cmd.Parameters.AddWithValue("appId", _app.id);
                        cmd.Parameters.AddWithValue("EditBy", User.current.username);
                        cmd.Parameters.Add(new SqlParameter("FieldName", SqlDbType.VarChar));
                        cmd.Parameters.Add(new SqlParameter("OldValue", SqlDbType.VarChar));
                        cmd.Parameters.Add(new SqlParameter("NewValue", SqlDbType.VarChar));
                        // The log command's parameters are set once per changed field and run
                        // again. An unchanged field writes no row, so saving with no changes only
                        // rewrites the same values.
                        if (_app.status != ddlStatus.Text)
                        {
                            cmd.Parameters["FieldName"].Value = "status";
                            cmd.Parameters["OldValue"].Value = _app.status;
                            cmd.Parameters["NewValue"].Value = ddlStatus.Text;
                            cmd.ExecuteNonQuery();
                        }

                        if (_app.canDriverEdit != chkDriverCanEdit.Checked)
                        {
                            cmd.Parameters["FieldName"].Value = "canDriverEdit";
                            cmd.Parameters["OldValue"].Value = _app.canDriverEdit.ToString();
                            cmd.Parameters["NewValue"].Value = chkDriverCanEdit.Checked.ToString();
                            cmd.ExecuteNonQuery();
                        }

                        transaction.Commit();
                    }
                }
            }
            catch (Exception ex)
            {
                // A failed save returns before SignalSave and the reload, so the edits stay on
                // screen.
                this.HandleException("Unable to save Web Application.", ex);
                return;
            }

            // The monitor is signalled only after the commit, so a failed save keeps the edited
            // state and the close prompt.
            _monitor.SignalSave(btnSave);
            try
            {
                if (onChange != null)
                    onChange();
                LoadById(_app.id);
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to reload Web Application.", ex);
                Close();
            }
        }

        /// <summary>
        /// Runs on each status pick. It rejects "transfer pending" and "deleted" by putting the
        /// saved status back. Otherwise it sets the driver-edit checkbox from the new status and
        /// shows who would be responsible under it. For example, picking "incomplete" checks the
        /// box, and picking "submitted" clears it.
        /// </summary>
        private void ddlStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            // can't use transit pending or deleted
            string[] invalidStatues = { "transfer pending", "deleted" };
            // Writing Text back to the saved status can raise this handler again. The saved status
            // is not in the invalid list, so the second pass goes on to the normal update.
            if (invalidStatues.Contains(ddlStatus.Text))
            {
                ddlStatus.Text = _app.status;
                return;
            }

            // driver may edit only while incomplete or transfer pending
            chkDriverCanEdit.Checked = new string[] { "incomplete", "transfer pending" }.Contains(ddlStatus.Text);

            // get responsiible
            string oldStatus = _app.status;
            // The summary works out responsible from its own status. The status is swapped in only
            // long enough to read it and is then restored, so _app still holds the saved status
            // that save and convert compare against.
            _app.status = ddlStatus.Text;
            txtResponsible.Text = _app.responsible;
            _app.status = oldStatus;
        }

        /// <summary>
        /// The row comes from the first selected cell. Cell 0 is the hidden id column, where 0
        /// marks the synthetic "Complete Application" row that merges every page. Errors, including
        /// a missing PDF, are reported rather than thrown.
        /// </summary>
        private void btnViewPage_Click(object sender, EventArgs e)
        {
            if (gvPages.SelectedCells.Count is 0)
                return;
            try
            {
                var myRow = gvPages.SelectedCells[0].OwningRow;
                int rowId = Conversions.ToInteger(myRow.Cells[0].Value);
                if (rowId == 0) // all pdfs
                    _ShowAllPdfs();
                else  // single pdf
                    _ShowPdf(rowId);
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading PDF.", ex);
            }
        }

        private void gvPages_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // A negative row index is a header double-click, which is ignored. The row opened is
            // taken from the current selection, as with the View button.
            if (e.RowIndex < 0)
                return;
            try
            {
                var myRow = gvPages.SelectedCells[0].OwningRow;
                int rowId = Conversions.ToInteger(myRow.Cells[0].Value);
                if (rowId == 0) // all pdfs
                    _ShowAllPdfs();
                else // single pdf
                    _ShowPdf(rowId);
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading PDF.", ex);
            }
        }

        /// <summary>
        /// Applies the column sizing that was deferred while a grid was filled on a hidden tab.
        /// Each flag is cleared after use, so later tab switches do not resize again until the next
        /// reload sets it.
        /// </summary>
        private void tabs_SelectedIndexChanged(object sender, EventArgs e)
        {
            switch (tabs.SelectedTab.Name ?? "")
            {
                case "tabPages":
                    {
                        if (_pagesNeedsResized)
                        {
                            gvPages.AutoResizeCells(true);
                            _pagesNeedsResized = false;
                        }

                        break;
                    }
                case "tabStatusLog":
                    {
                        if (_statusLogNeedsResized)
                        {
                            gvStatusLog.AutoResizeCells(true);
                            _statusLogNeedsResized = false;
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Runs inside the conversion transaction, on its connection. It looks up the first task
        /// type flagged DriverPreQual. If none exists it adds nothing, and the conversion continues
        /// without billing.
        /// </summary>
        private void _AutoBillNewDriver(int driverId, SqlConnection connection, SqlTransaction transaction)
        {
            var cmd = default(SqlCommand);

            // get preQual service name and ID for activity item
            int prequalId = 0;
            string prequalName = "";
            cmd = new SqlCommand("SELECT TOP 1 ID,Name FROM ContactTaskType WHERE DriverPreQual=1", connection, transaction);
            using (var dr = cmd.ExecuteReader())
            {
                if (dr.Read())
                {
                    prequalId = Conversions.ToInteger(dr[0]);
                    prequalName = Conversions.ToString(dr[1]);
                }
            }

            // 0 is the default left in place when the lookup finds no row.
            if (prequalId == 0) // no preQual service
                return;

            // create activity
            cmd = new SqlCommand(@"INSERT INTO CustomerContact (EnteredBy,EnteredDate,ContractID,EditedBy,EditedDate,
                EmployeeID,StartTime,EndTime,TravelTime,ContactTypeID,ShortDescription,Description,
                Location,Status)
            VALUES (@modifiedBy, GETDATE(), @contractId, @modifiedBy, GETDATE(), 
                @employeeId, GETDATE(), GETDATE(), 0, 5, @ShortDesc, @itemName,
                '', 'Closed');
            SELECT @@IDENTITY;", connection, transaction);
            cmd.Parameters.AddWithValue("modifiedBy", User.current.username);
            cmd.Parameters.AddWithValue("contractId", _app.contractId);
            cmd.Parameters.AddWithValue("employeeId", User.current.id);
            string itemDesc = "DPQ - " + _app.applicantName;
            cmd.Parameters.AddWithValue("itemName", prequalName);
            cmd.Parameters.AddWithValue("ShortDesc", itemDesc);
            // The activity is inserted as already Closed, with start and end both at the current
            // time and no travel time. Its short description is "DPQ - " plus the applicant name.
            // The identity returned becomes the parent of the task row below.
            int activityId = Conversions.ToInteger(cmd.ExecuteScalar());

            // add task for driver prequal service
            cmd = new SqlCommand(@"INSERT INTO CustomerContactTask
            (ContactID,TaskID,Qty,Category,ItemDesc,Notes,Complete,Price,ItemID)
            VALUES (@contactId, @dpqItemId, 1, 'Driver', @fullname, '', 1, NULL, @driverId)", connection, transaction);
            // One completed task with quantity 1 and a NULL price, linked to the new driver
            // through ItemID, holds the billable prequal item.
            cmd.Parameters.AddWithValue("contactId", activityId);
            cmd.Parameters.AddWithValue("dpqItemId", prequalId);
            cmd.Parameters.AddWithValue("driverId", driverId);
            cmd.Parameters.AddWithValue("fullname", _app.applicantName);
            cmd.ExecuteNonQuery();
        }

        /// <summary>
        /// Fills the header fields and the three tabs from _app. The form keeps no other copy of
        /// the loaded data, so this is the single place the view is rebuilt.
        /// </summary>
        private void _FillData()
        {
            // fill form
            txtAppId.Text = Conversions.ToString(_app.id);
            txtApplicant.Text = _app.applicantName;
            _FillSummary();
            _FillPages();
            _FillStatusLog();

            // disable controls for complete apps
            bool canStatusChange = !new[] { "deleted", "prequal", "hired", "rejected" }.Contains(_app.status);
            // Conversion is offered only for open statuses other than "incomplete". For example,
            // "submitted" enables Convert, while "incomplete" or "hired" disable it.
            btnConvert.Enabled = canStatusChange & _app.status != "incomplete";

            // reset monitor
            _monitor.Reset(); // technically performed twice due to save button -> monitor also called under full save process (done as a failsafe)
        }

        private void _FillPages()
        {
            // clear existing
            gvPages.Rows.Clear();

            // fill from SQL
            using (var connection = new SqlConnection(Database.ConnectionString))
            {
                connection.Open();
                // Row id 0 is a synthetic "Complete Application" entry sorted first with pageOrder
                // 0; the view handlers treat id 0 as "merge all pages". The first SELECT gives its
                // title and file name in the same order as the columns the UNION lines up
                // with.
                var cmd = new SqlCommand(@"SELECT 0 id, 'Complete Application' pageTitle, 'completeapplication' pageFileName,0 as pageOrder
                UNION
                SELECT id,pageTitle,pageFileName,isnull(pageOrder,1) as pageOrder 
                FROM web_DriverApplicationPdf WHERE appId=@appId
                ORDER BY pageOrder,id", connection);
                // Pages without an order sort as 1, which places them after the synthetic row at
                // 0, then by id.
                cmd.Parameters.AddWithValue("appId", _app.id);
                SqlDataReader dr = cmd.ExecuteReader();
                // Column values go in grid order: hidden id, title, file name. Sizing runs now if
                // the Pages tab is showing, otherwise it waits through _pagesNeedsResized.
                while (dr.Read())
                    gvPages.Rows.Add(dr["id"], dr["pageTitle"], dr["pageFileName"]);

                // resize cells
                if (tabs.SelectedTab.Name == "tabPages")
                    gvPages.AutoResizeCells(true);
                else
                    _pagesNeedsResized = true;
            }
        }

        private void _FillSummary()
        {
            // dateSubmitted is nullable. A missing value shows as an empty box, not a date.
            txtStarted.Text = _app.dateStarted.ToShortDateString();
            txtUpdated.Text = _app.dateUpdated.ToShortDateString();
            txtSubmitted.Text = _app.dateSubmitted.HasValue ? _app.dateSubmitted.Value.ToShortDateString() : "";
            // chkDriverCanEdit is set after the status text. If setting Text fires
            // ddlStatus_SelectedIndexChanged, the stored flag still replaces whatever that handler
            // derived.
            ddlStatus.Text = _app.status;
            txtResponsible.Text = _app.responsible;
            chkDriverCanEdit.Checked = _app.canDriverEdit;

            // no status changes for incomplete
            if (User.current.userType == "Admin")
                ddlStatus.Enabled = true;
            else
                ddlStatus.Enabled = !new[] { "incomplete", "deleted", "prequal", "hired", "rejected" }.Contains(_app.status);

            // can't toggle after application is converted
            chkDriverCanEdit.Enabled = !new[] { "deleted", "prequal", "hired", "rejected" }.Contains(_app.status);
        }

        /// <summary>
        /// Lists this application's EditLog rows in edit-date order. These include the rows written
        /// by convert, save and change contract. The five values go into the Edit, Old Value, New
        /// Value, Edit By and Edit Date columns in that order.
        /// </summary>
        private void _FillStatusLog()
        {
            // clear existing
            gvStatusLog.Rows.Clear();

            // fill from SQL
            using (var connection = new SqlConnection(Database.ConnectionString))
            {
                connection.Open();
                string cmdTest = @"
                SELECT FieldName, OldValue, NewValue, EditBy, EditDate FROM EditLog
                WHERE Item='WebApp' AND ItemID=@appId
                ORDER BY EditDate";
                var cmd = new SqlCommand(cmdTest, connection);
                cmd.Parameters.AddWithValue("appId", _app.id);
                SqlDataReader dr = cmd.ExecuteReader();
                // Sizing follows the same rule as the Pages grid, deferred through
                // _statusLogNeedsResized.
                while (dr.Read())
                    gvStatusLog.Rows.Add(dr["FieldName"], dr["OldValue"], dr["NewValue"], dr["EditBy"], dr["EditDate"]);

                // resize cells
                if (tabs.SelectedTab.Name == "tabStatusLog")
                    gvStatusLog.AutoResizeCells(true);
                else
                    _statusLogNeedsResized = true;
            }
        }

        /// <summary>
        /// Rebuilds the status choices from the contract. A DPQ contract offers "prequal" and no
        /// "hired"; other contracts offer "hired" and no "prequal". "transfer pending" is listed,
        /// but the selection handler rejects it.
        /// </summary>
        private void _RefreshStatuses()
        {
            ddlStatus.Items.Clear();
            using (var connection = new SqlConnection(Database.ConnectionString))
            {
                connection.Open();
                var cmd = new SqlCommand("SELECT UsesDPQ FROM ServiceContract WHERE id=@contractId", connection);
                cmd.Parameters.AddWithValue("contractId", _app.contractId);
                if (Logic.Conversion.ToBoolean(cmd.ExecuteScalar()))
                    ddlStatus.Items.AddRange(new[] { "incomplete", "submitted", "in review", "prequal", "rejected", "transfer pending" });
                else
                    ddlStatus.Items.AddRange(new[] { "incomplete", "submitted", "in review", "hired", "rejected", "transfer pending" });
            }
        }

        /// <summary>
        /// Loads one stored PDF's title and bytes by id and opens them in a modal viewer owned by
        /// this form. An unknown id throws, and the calling handler reports that as an error
        /// loading the PDF.
        /// </summary>
        private void _ShowPdf(int pdfId)
        {
            string pdfName;
            byte[] pdfData;

            using (var connection = new SqlConnection(Database.ConnectionString))
            {
                connection.Open();
                string cmdText = "SELECT pageTitle, pdfData FROM web_DriverApplicationPdf WHERE id=@pdfId";
                var cmd = new SqlCommand(cmdText, connection);
                cmd.Parameters.AddWithValue("pdfId", pdfId);
                SqlDataReader dr = cmd.ExecuteReader();
                if (dr.Read())
                {
                    pdfName = Conversions.ToString(dr[0]);
                    pdfData = (byte[])dr[1];
                }
                else
                {
                    throw new ArgumentOutOfRangeException("Unable to find pdf by id.");
                }
            }

            var pv = new PdfViewer();
            pv.LoadDocument(pdfName, pdfData);
            pv.ShowModal(this);
        }

        /// <summary>
        /// Merges the stored PDFs of this application whose file name has no '/' into one document.
        /// They are ordered by pageOrder, with null counted as 0, then by id. The merged file is
        /// written to a temp subfolder chosen by the company setting and opened in the viewer. For
        /// example, stored PDFs of 2 and 3 pages give a 5-page file.
        /// </summary>
        private void _ShowAllPdfs()
        {
            // combine all pdf pages
            using (var doc = new PdfDocument())
            {
                using (var connection = new SqlConnection(Database.ConnectionString))
                {
                    connection.Open();
                    var cmd = new SqlCommand(@"SELECT pdf.pdfData FROM web_DriverApplicationPDF pdf
                    LEFT JOIN web_DriverApplication app ON app.id=pdf.appId
                    WHERE pdf.appId=@appId AND NOT pageFileName LIKE '%/%'
                    ORDER BY isnull(pageOrder,0),pdf.id", connection);
                    cmd.Parameters.AddWithValue("appId", _app.id);
                    SqlDataReader dr = cmd.ExecuteReader();
                    while (dr.Read())
                    {
                        using (var ms = new MemoryStream((byte[])dr[0]))
                        {
                            // PdfSharp copies pages into another document only when the source is
                            // opened in Import mode. Each source is disposed once its pages are
                            // added.
                            using (var tempDoc = PdfReader.Open(ms, PdfDocumentOpenMode.Import))
                            {
                                for (int idx = 0, loopTo = tempDoc.PageCount - 1; idx <= loopTo; idx++)
                                    doc.AddPage(tempDoc.Pages[idx]);
                            }
                        }
                    }
                }

                // save to temp file
                bool isObdavio = CompanySettings.LoadCached().isOBDAVIO;
                // Path.GetTempPath ends with a directory separator, so the subfolder name can be
                // appended directly.
                string tempDirectory = Path.GetTempPath() + (isObdavio ? @"CAMS\" : @"Tech\");
                if (!Directory.Exists(tempDirectory))
                    Directory.CreateDirectory(tempDirectory);
                // The file name holds only the application id, so viewing the same application
                // again overwrites the earlier file.
                string tempFile = $@"{tempDirectory}AllAppDocs-{_app.id}.pdf";
                doc.Save(tempFile);

                // show file
                var pv = new PdfViewer();
                pv.LoadDocument("All application documents", tempFile);
                pv.ShowModal(this);
            }
        }

        /// <summary>
        /// The contract list loads on Load, separately from LoadById, so it is filled once per form
        /// no matter how often the application reloads.
        /// </summary>
        private void WebAppEntry_Load(object sender, EventArgs e)
        {
            LoadClients();
        }

        /// <summary>
        /// Asks for confirmation, then deletes the application row in its own transaction. No
        /// EditLog row is written. On success it refreshes the web-app tab of the service contract
        /// form and closes. On failure the error is reported and the form stays open.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            // get verification
            MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Delete", "Deleting this application will permanently remove it. There is no undo for this action. Are you sure you want to continue?", null);
            if (!MyProject.Forms.YesNoPrompt.choice)
                return;
            // An application id of 0 or below skips the delete without any message.
            if (_app.id > 0)
            {
                try
                {
                    using (var connection = new SqlConnection(Database.ConnectionString))
                    {
                        connection.Open();
                        using (var transaction = connection.BeginTransaction())
                        {
                            var cmd = new SqlCommand(@"
                        DELETE FROM web_DriverApplication
                        WHERE id=@appId", connection, transaction);
                            cmd.Parameters.AddWithValue("appId", _app.id);
                            cmd.ExecuteNonQuery();
                            transaction.Commit();
                        }
                    }

                    // refresh, close
                    MyProject.Forms.ServiceContractEntry_OBDAVIO.tabWebApps_Contents.RefreshData();
                    Close();
                }
                catch (Exception ex)
                {
                    this.HandleException("Unable to Delete Web Application.", ex);
                }
            }
        }

        /// <summary>
        /// With a contract selected, it sets the application's clientid to the selected item's
        /// value and logs the old and new contract ids under "client id". The form then refreshes
        /// the service contract form's web-app tab and closes. This happens even when nothing was
        /// selected or the update failed, in which case the error is reported first.
        /// </summary>
        private void btnChangeContract_Click(object sender, EventArgs e)
        {
            if (ddlServiceContract.SelectedIndex >= 0)
            {
                // change in DB
                try
                {
                    using (var connection = new SqlConnection(Database.ConnectionString))
                    {
                        connection.Open();

                        using (var transaction = connection.BeginTransaction())
                        {
                            var cmd = new SqlCommand(@"
                        UPDATE web_DriverApplication
                        SET clientid=@clientid
                        WHERE id=@appId", connection, transaction);
                            cmd.Parameters.AddWithValue("appId", _app.id);
                            // The item's value is read by late binding through its "value" member.
                            // This is the contract ID stored when LoadClients built the list.
                            cmd.Parameters.AddWithValue("clientid", NewLateBinding.LateGet(ddlServiceContract.SelectedItem, null, "value", new object[] { }, null, null, null));
                            cmd.ExecuteNonQuery();

                            cmd = new SqlCommand(@"
                        INSERT INTO EditLog (EditDate, EditBy, Item, FieldName, ItemID, OldValue, NewValue)
                        VALUES (GETDATE(), @EditBy, 'WebApp', @FieldName, @appId, @OldValue, @NewValue)", connection, transaction);
                            cmd.Parameters.AddWithValue("appId", _app.id);
                            cmd.Parameters.AddWithValue("EditBy", User.current.username);
                            cmd.Parameters.Add(new SqlParameter("FieldName", SqlDbType.VarChar));
                            cmd.Parameters.Add(new SqlParameter("OldValue", SqlDbType.VarChar));
                            cmd.Parameters.Add(new SqlParameter("NewValue", SqlDbType.VarChar));

                            cmd.Parameters["FieldName"].Value = "client id";
                            cmd.Parameters["OldValue"].Value = _app.contractId;
                            cmd.Parameters["NewValue"].Value = NewLateBinding.LateGet(ddlServiceContract.SelectedItem, null, "value", new object[] { }, null, null, null);
                            cmd.ExecuteNonQuery();

                            transaction.Commit();
                        }
                    }
                }
                catch (Exception ex)
                {
                    this.HandleException("Unable to update Web Application.", ex);
                }

                // The monitor is signalled for this path even when the update failed and its error
                // was already shown.
                _monitor.SignalSave(btnSave);
            }

            // refresh, close
            MyProject.Forms.ServiceContractEntry_OBDAVIO.tabWebApps_Contents.RefreshData();
            Close();
        }
    }
}
