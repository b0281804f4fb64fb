/*
 * Lets a user search drug and alcohol random-selection pools by profile, date range and service
 * contract, list them in a grid, and act on them. The search fills gvPools from
 * DrugRandomizerTest. Moving to a different grid row passes that row's pool ID (cell 0) to four
 * tab controls, which load their own data. The print and save buttons read the same ID from the
 * current row. The email buttons walk every grid row and query, for each pool, the contract
 * contacts to notify. Delete removes a pool and its linked tests in one transaction and then drops
 * the row.
 */
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ReportingClass;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Linq;
using System.Data.SqlClient;
using GUI.My;
using System.ComponentModel;

namespace GUI
{
    /// <summary>
    /// The designer creates each control and hooks the click and grid handlers inside
    /// InitializeComponent, so handlers in this class work only after the constructor has run.
    /// </summary>
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class DrugRandomizerNavigator : System.Windows.Forms.Form
    {
        /// <summary>
        /// Holds the row whose ID was last passed to the four tabs. gvPools_CurrentCellChanged
        /// compares against it so that moving between cells of one row does not reload the tabs. It
        /// is reset to null when the grid has no current cell.
        /// </summary>
        private System.Windows.Forms.DataGridViewRow PreviousRow = null;

        public DrugRandomizerNavigator()
        {
            // The Load handler is attached before the controls are built, but it runs only when
            // the form is shown, and by then InitializeComponent has created every control it
            // touches.
            Load += new EventHandler(this.DrugRandomizerNavigator_Load);
            InitializeComponent();
        }

        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The designer container is disposed only on an explicit Dispose. The finally block
            // lets the base Form release its handle and child controls even if that disposal
            // throws.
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

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DrugRandomizerNavigator));
            GroupBox1 = new System.Windows.Forms.GroupBox();
            btnSelectNone = new System.Windows.Forms.Button();
            btnSelectNone.Click += new EventHandler(this.btnSelectNone_Click);
            btnSelectAll = new System.Windows.Forms.Button();
            btnSelectAll.Click += new EventHandler(this.btnSelectAll_Click);
            btnReset = new System.Windows.Forms.Button();
            btnReset.Click += new EventHandler(this.btnReset_Click);
            btnSearch = new System.Windows.Forms.Button();
            btnSearch.Click += new EventHandler(this.btnSearch_Click);
            Label4 = new System.Windows.Forms.Label();
            lstContracts = new System.Windows.Forms.CheckedListBox();
            Label3 = new System.Windows.Forms.Label();
            Label2 = new System.Windows.Forms.Label();
            Label1 = new System.Windows.Forms.Label();
            dtEnd = new System.Windows.Forms.DateTimePicker();
            dtStart = new System.Windows.Forms.DateTimePicker();
            ddlProfiles = new HintedComboBox();
            btnExit = new System.Windows.Forms.Button();
            btnExit.Click += new EventHandler(this.btnExit_Click);
            SplitContainer1 = new System.Windows.Forms.SplitContainer();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            gvPools = new System.Windows.Forms.DataGridView();
            gvPools.CurrentCellChanged += new EventHandler(this.gvPools_CurrentCellChanged);
            Column1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column3.DefaultCellStyle = new System.Windows.Forms.DataGridViewCellStyle { Format = "d", NullValue = null };
            Column4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column4.DefaultCellStyle = new System.Windows.Forms.DataGridViewCellStyle { Format = "d" };
            Column5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column12 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            TabControl1 = new System.Windows.Forms.TabControl();
            TabPage1 = new System.Windows.Forms.TabPage();
            tabDrugSelections = new DrugRandomizerNavigator_DrugSelections();
            TabPage2 = new System.Windows.Forms.TabPage();
            tabAlcoholSelections = new DrugRandomizerNavigator_AlcoholSelections();
            TabPage3 = new System.Windows.Forms.TabPage();
            tabDrugAlternates = new DrugRandomizerNavigator_DrugAlternates();
            TabPage4 = new System.Windows.Forms.TabPage();
            tabAlcoholAlternates = new DrugRandomizerNavigator_AlcoholAlternates();
            btnNotificationsSave = new PermissionButton();
            btnNotificationsSave.Click += new EventHandler(this.btnNotificationsSave_Click);
            btnDetailsSave = new PermissionButton();
            btnDetailsSave.Click += new EventHandler(this.btnDetailsSave_Click);
            btnDeleteSelected = new PermissionButton();
            btnDeleteSelected.Click += new EventHandler(this.btnDeleteSelected_Click);
            btnNotificationsPrint = new PermissionButton();
            btnNotificationsPrint.Click += new EventHandler(this.btnNotificationsPrint_Click);
            btnDetailsPrint = new PermissionButton();
            btnDetailsPrint.Click += new EventHandler(this.btnDetailsPrint_Click);
            GroupBox3 = new System.Windows.Forms.GroupBox();
            btnNotificationsEmail = new PermissionButton();
            btnNotificationsEmail.Click += new EventHandler(this.btnNotificationsEmail_Click);
            Label6 = new System.Windows.Forms.Label();
            Label5 = new System.Windows.Forms.Label();
            btnDetailsEmail = new PermissionButton();
            btnDetailsEmail.Click += new EventHandler(this.btnDetailsEmail_Click);
            this.GroupBox1.SuspendLayout();
            ((ISupportInitialize)this.SplitContainer1).BeginInit();
            this.SplitContainer1.Panel1.SuspendLayout();
            this.SplitContainer1.Panel2.SuspendLayout();
            this.SplitContainer1.SuspendLayout();
            this.GroupBox2.SuspendLayout();
            ((ISupportInitialize)this.gvPools).BeginInit();
            this.TabControl1.SuspendLayout();
            this.TabPage1.SuspendLayout();
            this.TabPage2.SuspendLayout();
            this.TabPage3.SuspendLayout();
            this.TabPage4.SuspendLayout();
            this.GroupBox3.SuspendLayout();
            this.SuspendLayout();
            // 
            // GroupBox1
            // 
            this.GroupBox1.Controls.Add(this.btnSelectNone);
            this.GroupBox1.Controls.Add(this.btnSelectAll);
            this.GroupBox1.Controls.Add(this.btnReset);
            this.GroupBox1.Controls.Add(this.btnSearch);
            this.GroupBox1.Controls.Add(this.Label4);
            this.GroupBox1.Controls.Add(this.lstContracts);
            this.GroupBox1.Controls.Add(this.Label3);
            this.GroupBox1.Controls.Add(this.Label2);
            this.GroupBox1.Controls.Add(this.Label1);
            this.GroupBox1.Controls.Add(this.dtEnd);
            this.GroupBox1.Controls.Add(this.dtStart);
            this.GroupBox1.Controls.Add(this.ddlProfiles);
            this.GroupBox1.Location = new System.Drawing.Point(12, 12);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(565, 152);
            this.GroupBox1.TabIndex = 0;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Search Criteria";
            // 
            // btnSelectNone
            // 
            this.btnSelectNone.Location = new System.Drawing.Point(230, 118);
            this.btnSelectNone.Name = "btnSelectNone";
            this.btnSelectNone.Size = new System.Drawing.Size(75, 23);
            this.btnSelectNone.TabIndex = 11;
            this.btnSelectNone.Text = "Select None";
            this.btnSelectNone.UseVisualStyleBackColor = true;
            // 
            // btnSelectAll
            // 
            this.btnSelectAll.Location = new System.Drawing.Point(230, 89);
            this.btnSelectAll.Name = "btnSelectAll";
            this.btnSelectAll.Size = new System.Drawing.Size(75, 23);
            this.btnSelectAll.TabIndex = 10;
            this.btnSelectAll.Text = "Select All";
            this.btnSelectAll.UseVisualStyleBackColor = true;
            // 
            // btnReset
            // 
            this.btnReset.Location = new System.Drawing.Point(87, 78);
            this.btnReset.Name = "btnReset";
            this.btnReset.Size = new System.Drawing.Size(75, 23);
            this.btnReset.TabIndex = 9;
            this.btnReset.Text = "Reset";
            this.btnReset.UseVisualStyleBackColor = true;
            // 
            // btnSearch
            // 
            this.btnSearch.Location = new System.Drawing.Point(6, 78);
            this.btnSearch.Name = "btnSearch";
            this.btnSearch.Size = new System.Drawing.Size(75, 23);
            this.btnSearch.TabIndex = 8;
            this.btnSearch.Text = "Search";
            this.btnSearch.UseVisualStyleBackColor = true;
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(311, 16);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(89, 13);
            this.Label4.TabIndex = 7;
            this.Label4.Text = "Service Contract:";
            // 
            // lstContracts
            // 
            this.lstContracts.FormattingEnabled = true;
            this.lstContracts.Location = new System.Drawing.Point(311, 32);
            this.lstContracts.Name = "lstContracts";
            this.lstContracts.Size = new System.Drawing.Size(248, 109);
            this.lstContracts.TabIndex = 6;
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(157, 49);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(16, 13);
            this.Label3.TabIndex = 5;
            this.Label3.Text = "to";
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(12, 49);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(33, 13);
            this.Label2.TabIndex = 4;
            this.Label2.Text = "Date:";
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(6, 22);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(39, 13);
            this.Label1.TabIndex = 3;
            this.Label1.Text = "Profile:";
            // 
            // dtEnd
            // 
            this.dtEnd.Format = DateTimePickerFormat.Short;
            this.dtEnd.Location = new System.Drawing.Point(179, 46);
            this.dtEnd.Name = "dtEnd";
            this.dtEnd.Size = new System.Drawing.Size(100, 20);
            this.dtEnd.TabIndex = 2;
            // 
            // dtStart
            // 
            this.dtStart.Format = DateTimePickerFormat.Short;
            this.dtStart.Location = new System.Drawing.Point(51, 46);
            this.dtStart.Name = "dtStart";
            this.dtStart.Size = new System.Drawing.Size(100, 20);
            this.dtStart.TabIndex = 1;
            // 
            // ddlProfiles
            // 
            this.ddlProfiles.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlProfiles.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlProfiles.FormattingEnabled = true;
            this.ddlProfiles.Location = new System.Drawing.Point(51, 19);
            this.ddlProfiles.Name = "ddlProfiles";
            this.ddlProfiles.Size = new System.Drawing.Size(248, 21);
            this.ddlProfiles.Strict = true;
            this.ddlProfiles.TabIndex = 0;
            // 
            // btnExit
            // 
            this.btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.btnExit.Location = new System.Drawing.Point(755, 12);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(75, 23);
            this.btnExit.TabIndex = 2;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            // 
            // SplitContainer1
            // 
            this.SplitContainer1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.SplitContainer1.Location = new System.Drawing.Point(12, 170);
            this.SplitContainer1.Name = "SplitContainer1";
            this.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal;
            // 
            // SplitContainer1.Panel1
            // 
            this.SplitContainer1.Panel1.Controls.Add(this.GroupBox2);
            this.SplitContainer1.Panel1MinSize = 100;
            // 
            // SplitContainer1.Panel2
            // 
            this.SplitContainer1.Panel2.Controls.Add(this.TabControl1);
            this.SplitContainer1.Panel2MinSize = 100;
            this.SplitContainer1.Size = new System.Drawing.Size(818, 394);
            this.SplitContainer1.SplitterDistance = 197;
            this.SplitContainer1.TabIndex = 3;
            // 
            // GroupBox2
            // 
            this.GroupBox2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.GroupBox2.Controls.Add(this.gvPools);
            this.GroupBox2.Location = new System.Drawing.Point(0, 0);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new System.Drawing.Size(818, 197);
            this.GroupBox2.TabIndex = 1;
            this.GroupBox2.TabStop = false;
            this.GroupBox2.Text = "Drug && Alcohol Pools";
            // 
            // gvPools
            // 
            this.gvPools.AllowUserToAddRows = false;
            this.gvPools.AllowUserToDeleteRows = false;
            this.gvPools.AllowUserToOrderColumns = true;
            this.gvPools.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.gvPools.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gvPools.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { this.Column1, this.Column2, this.Column3, this.Column4, this.Column5, this.Column6, this.Column7, this.Column8, this.Column9, this.Column10, this.Column11, this.Column12 });
            this.gvPools.Location = new System.Drawing.Point(6, 19);
            this.gvPools.Name = "gvPools";
            this.gvPools.ReadOnly = true;
            this.gvPools.Size = new System.Drawing.Size(806, 175);
            this.gvPools.TabIndex = 0;
            // 
            // Column1
            // 
            this.Column1.HeaderText = "ID";
            this.Column1.Name = "Column1";
            this.Column1.ReadOnly = true;
            // 
            // Column2
            // 
            this.Column2.HeaderText = "Profile";
            this.Column2.Name = "Column2";
            this.Column2.ReadOnly = true;
            // 
            // Column3
            // 
            this.Column3.HeaderText = "Test Date";
            this.Column3.Name = "Column3";
            this.Column3.ReadOnly = true;
            // 
            // Column4
            // 
            this.Column4.HeaderText = "Due Date";
            this.Column4.Name = "Column4";
            this.Column4.ReadOnly = true;
            // 
            // Column5
            // 
            this.Column5.HeaderText = "Occurrence";
            this.Column5.Name = "Column5";
            this.Column5.ReadOnly = true;
            // 
            // Column6
            // 
            this.Column6.HeaderText = "Drug Pool Size";
            this.Column6.Name = "Column6";
            this.Column6.ReadOnly = true;
            // 
            // Column7
            // 
            this.Column7.HeaderText = "Drug Selected";
            this.Column7.Name = "Column7";
            this.Column7.ReadOnly = true;
            // 
            // Column8
            // 
            this.Column8.HeaderText = "Drug Alternates";
            this.Column8.Name = "Column8";
            this.Column8.ReadOnly = true;
            // 
            // Column9
            // 
            this.Column9.HeaderText = "Alcohol Pool Size";
            this.Column9.Name = "Column9";
            this.Column9.ReadOnly = true;
            // 
            // Column10
            // 
            this.Column10.HeaderText = "Alcohol Selected";
            this.Column10.Name = "Column10";
            this.Column10.ReadOnly = true;
            // 
            // Column11
            // 
            this.Column11.HeaderText = "Alcohol Alternates";
            this.Column11.Name = "Column11";
            this.Column11.ReadOnly = true;
            // 
            // Column12
            // 
            this.Column12.HeaderText = "Entered";
            this.Column12.Name = "Column12";
            this.Column12.ReadOnly = true;
            // 
            // TabControl1
            // 
            this.TabControl1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.TabControl1.Controls.Add(this.TabPage1);
            this.TabControl1.Controls.Add(this.TabPage2);
            this.TabControl1.Controls.Add(this.TabPage3);
            this.TabControl1.Controls.Add(this.TabPage4);
            this.TabControl1.Location = new System.Drawing.Point(0, 0);
            this.TabControl1.Name = "TabControl1";
            this.TabControl1.SelectedIndex = 0;
            this.TabControl1.Size = new System.Drawing.Size(818, 194);
            this.TabControl1.TabIndex = 2;
            // 
            // TabPage1
            // 
            this.TabPage1.Controls.Add(this.tabDrugSelections);
            this.TabPage1.Location = new System.Drawing.Point(4, 22);
            this.TabPage1.Name = "TabPage1";
            this.TabPage1.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage1.Size = new System.Drawing.Size(810, 168);
            this.TabPage1.TabIndex = 0;
            this.TabPage1.Text = "Drug Selections";
            this.TabPage1.UseVisualStyleBackColor = true;
            // 
            // tabDrugSelections
            // 
            this.tabDrugSelections.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.tabDrugSelections.Location = new System.Drawing.Point(3, 3);
            this.tabDrugSelections.Name = "tabDrugSelections";
            this.tabDrugSelections.Size = new System.Drawing.Size(804, 162);
            this.tabDrugSelections.TabIndex = 0;
            // 
            // TabPage2
            // 
            this.TabPage2.Controls.Add(this.tabAlcoholSelections);
            this.TabPage2.Location = new System.Drawing.Point(4, 22);
            this.TabPage2.Name = "TabPage2";
            this.TabPage2.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage2.Size = new System.Drawing.Size(810, 168);
            this.TabPage2.TabIndex = 1;
            this.TabPage2.Text = "Alcohol Selections";
            this.TabPage2.UseVisualStyleBackColor = true;
            // 
            // tabAlcoholSelections
            // 
            this.tabAlcoholSelections.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.tabAlcoholSelections.Location = new System.Drawing.Point(3, 3);
            this.tabAlcoholSelections.Name = "tabAlcoholSelections";
            this.tabAlcoholSelections.Size = new System.Drawing.Size(804, 162);
            this.tabAlcoholSelections.TabIndex = 0;
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.tabDrugAlternates);
            this.TabPage3.Location = new System.Drawing.Point(4, 22);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Size = new System.Drawing.Size(810, 168);
            this.TabPage3.TabIndex = 2;
            this.TabPage3.Text = "Drug Alternates";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // tabDrugAlternates
            // 
            this.tabDrugAlternates.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.tabDrugAlternates.Location = new System.Drawing.Point(3, 3);
            this.tabDrugAlternates.Name = "tabDrugAlternates";
            this.tabDrugAlternates.Size = new System.Drawing.Size(804, 162);
            this.tabDrugAlternates.TabIndex = 0;
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.tabAlcoholAlternates);
            this.TabPage4.Location = new System.Drawing.Point(4, 22);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Size = new System.Drawing.Size(810, 168);
            this.TabPage4.TabIndex = 3;
            this.TabPage4.Text = "Alcohol Alternates";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // tabAlcoholAlternates
            // 
            this.tabAlcoholAlternates.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.tabAlcoholAlternates.Location = new System.Drawing.Point(3, 3);
            this.tabAlcoholAlternates.Name = "tabAlcoholAlternates";
            this.tabAlcoholAlternates.Size = new System.Drawing.Size(804, 162);
            this.tabAlcoholAlternates.TabIndex = 0;
            // 
            // btnNotificationsSave
            // 
            this.btnNotificationsSave.HasPermission = true;
            this.btnNotificationsSave.Location = new System.Drawing.Point(87, 94);
            this.btnNotificationsSave.Name = "btnNotificationsSave";
            this.btnNotificationsSave.Size = new System.Drawing.Size(75, 23);
            this.btnNotificationsSave.TabIndex = 5;
            this.btnNotificationsSave.Text = "Save";
            this.btnNotificationsSave.UseVisualStyleBackColor = true;
            // 
            // btnDetailsSave
            // 
            this.btnDetailsSave.HasPermission = true;
            this.btnDetailsSave.Location = new System.Drawing.Point(6, 94);
            this.btnDetailsSave.Name = "btnDetailsSave";
            this.btnDetailsSave.Size = new System.Drawing.Size(75, 23);
            this.btnDetailsSave.TabIndex = 2;
            this.btnDetailsSave.Text = "Save";
            this.btnDetailsSave.UseVisualStyleBackColor = true;
            // 
            // btnDeleteSelected
            // 
            this.btnDeleteSelected.HasPermission = true;
            this.btnDeleteSelected.Location = new System.Drawing.Point(6, 19);
            this.btnDeleteSelected.Name = "btnDeleteSelected";
            this.btnDeleteSelected.Size = new System.Drawing.Size(75, 23);
            this.btnDeleteSelected.TabIndex = 0;
            this.btnDeleteSelected.Text = "Delete";
            this.btnDeleteSelected.UseVisualStyleBackColor = true;
            // 
            // btnNotificationsPrint
            // 
            this.btnNotificationsPrint.HasPermission = true;
            this.btnNotificationsPrint.Location = new System.Drawing.Point(87, 65);
            this.btnNotificationsPrint.Name = "btnNotificationsPrint";
            this.btnNotificationsPrint.Size = new System.Drawing.Size(75, 23);
            this.btnNotificationsPrint.TabIndex = 4;
            this.btnNotificationsPrint.Text = "Print";
            this.btnNotificationsPrint.UseVisualStyleBackColor = true;
            // 
            // btnDetailsPrint
            // 
            this.btnDetailsPrint.HasPermission = true;
            this.btnDetailsPrint.Location = new System.Drawing.Point(6, 65);
            this.btnDetailsPrint.Name = "btnDetailsPrint";
            this.btnDetailsPrint.Size = new System.Drawing.Size(75, 23);
            this.btnDetailsPrint.TabIndex = 1;
            this.btnDetailsPrint.Text = "Print";
            this.btnDetailsPrint.UseVisualStyleBackColor = true;
            // 
            // GroupBox3
            // 
            this.GroupBox3.Controls.Add(this.btnNotificationsEmail);
            this.GroupBox3.Controls.Add(this.Label6);
            this.GroupBox3.Controls.Add(this.btnNotificationsSave);
            this.GroupBox3.Controls.Add(this.btnNotificationsPrint);
            this.GroupBox3.Controls.Add(this.Label5);
            this.GroupBox3.Controls.Add(this.btnDetailsEmail);
            this.GroupBox3.Controls.Add(this.btnDetailsPrint);
            this.GroupBox3.Controls.Add(this.btnDetailsSave);
            this.GroupBox3.Controls.Add(this.btnDeleteSelected);
            this.GroupBox3.Location = new System.Drawing.Point(583, 12);
            this.GroupBox3.Name = "GroupBox3";
            this.GroupBox3.Size = new System.Drawing.Size(166, 152);
            this.GroupBox3.TabIndex = 1;
            this.GroupBox3.TabStop = false;
            this.GroupBox3.Text = "Selected Pool";
            // 
            // btnNotificationsEmail
            // 
            this.btnNotificationsEmail.HasPermission = true;
            this.btnNotificationsEmail.Location = new System.Drawing.Point(87, 123);
            this.btnNotificationsEmail.Name = "btnNotificationsEmail";
            this.btnNotificationsEmail.Size = new System.Drawing.Size(75, 23);
            this.btnNotificationsEmail.TabIndex = 6;
            this.btnNotificationsEmail.Text = "Email";
            this.btnNotificationsEmail.UseVisualStyleBackColor = true;
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(84, 49);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(68, 13);
            this.Label6.TabIndex = 20;
            this.Label6.Text = "Notifications:";
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(6, 49);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(42, 13);
            this.Label5.TabIndex = 16;
            this.Label5.Text = "Details:";
            // 
            // btnDetailsEmail
            // 
            this.btnDetailsEmail.HasPermission = true;
            this.btnDetailsEmail.Location = new System.Drawing.Point(6, 123);
            this.btnDetailsEmail.Name = "btnDetailsEmail";
            this.btnDetailsEmail.Size = new System.Drawing.Size(75, 23);
            this.btnDetailsEmail.TabIndex = 3;
            this.btnDetailsEmail.Text = "Email";
            this.btnDetailsEmail.UseVisualStyleBackColor = true;
            // 
            // DrugRandomizerNavigator
            // 
            this.AutoScaleMode = AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(842, 576);
            this.Controls.Add(this.GroupBox3);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.SplitContainer1);
            this.Controls.Add(this.GroupBox1);
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.MinimumSize = new System.Drawing.Size(858, 615);
            this.Name = "DrugRandomizerNavigator";
            this.Text = "Drug Randomizer Navigator";
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            this.SplitContainer1.Panel1.ResumeLayout(false);
            this.SplitContainer1.Panel2.ResumeLayout(false);
            ((ISupportInitialize)this.SplitContainer1).EndInit();
            this.SplitContainer1.ResumeLayout(false);
            this.GroupBox2.ResumeLayout(false);
            ((ISupportInitialize)this.gvPools).EndInit();
            this.TabControl1.ResumeLayout(false);
            this.TabPage1.ResumeLayout(false);
            this.TabPage2.ResumeLayout(false);
            this.TabPage3.ResumeLayout(false);
            this.TabPage4.ResumeLayout(false);
            this.GroupBox3.ResumeLayout(false);
            this.GroupBox3.PerformLayout();
            this.ResumeLayout(false);
        }
        internal virtual System.Windows.Forms.GroupBox GroupBox1 { get; set; }
        /// <summary>
        /// This is the profile filter. _Search treats a selected id of 0 as no profile filter, and
        /// Reset selects id 0.
        /// </summary>
        internal virtual HintedComboBox ddlProfiles { get; set; }
        internal virtual System.Windows.Forms.GroupBox GroupBox2 { get; set; }
        internal virtual PermissionButton btnNotificationsSave
        { get; set; }

        internal virtual PermissionButton btnDetailsSave
        { get; set; }

        internal virtual System.Windows.Forms.Button btnExit
        { get; set; }

        internal virtual PermissionButton btnDeleteSelected
        { get; set; }

        internal virtual PermissionButton btnNotificationsPrint
        { get; set; }

        internal virtual PermissionButton btnDetailsPrint
        { get; set; }

        internal virtual System.Windows.Forms.Button btnSelectNone
        { get; set; }

        internal virtual System.Windows.Forms.Button btnSelectAll
        { get; set; }

        internal virtual System.Windows.Forms.Button btnReset
        { get; set; }

        internal virtual System.Windows.Forms.Button btnSearch
        { get; set; }

        internal virtual System.Windows.Forms.Label Label4 { get; set; }
        /// <summary>
        /// Holds the active service contracts. The ids returned by SelectedIds become the literal
        /// IN list in _Search. When that list is empty, the search can only match a contract with
        /// ID 0.
        /// </summary>
        internal virtual System.Windows.Forms.CheckedListBox lstContracts { get; set; }
        internal virtual System.Windows.Forms.Label Label3 { get; set; }
        internal virtual System.Windows.Forms.Label Label2 { get; set; }
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.DateTimePicker dtEnd { get; set; }
        internal virtual System.Windows.Forms.DateTimePicker dtStart { get; set; }
        /// <summary>
        /// Its twelve read-only columns are filled by position in _Search. Cell 0 holds the pool ID
        /// read by every action button and by the tab refresh. Cell 1 holds the profile name used
        /// in email attachment names. Adding or moving columns here changes what those index reads
        /// return.
        /// </summary>
        internal virtual System.Windows.Forms.DataGridView gvPools
        { get; set; }

        internal virtual System.Windows.Forms.TabControl TabControl1 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage1 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage2 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage3 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage4 { get; set; }
        internal virtual DrugRandomizerNavigator_DrugSelections tabDrugSelections { get; set; }
        internal virtual DrugRandomizerNavigator_AlcoholSelections tabAlcoholSelections { get; set; }
        internal virtual DrugRandomizerNavigator_DrugAlternates tabDrugAlternates { get; set; }
        internal virtual DrugRandomizerNavigator_AlcoholAlternates tabAlcoholAlternates { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column1 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column2 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column3 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column4 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column5 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column6 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column7 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column8 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column9 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column10 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column11 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column12 { get; set; }
        internal virtual System.Windows.Forms.SplitContainer SplitContainer1 { get; set; }
        internal virtual System.Windows.Forms.GroupBox GroupBox3 { get; set; }
        internal virtual PermissionButton btnDetailsEmail
        { get; set; }

        internal virtual PermissionButton btnNotificationsEmail
        { get; set; }

        internal virtual System.Windows.Forms.Label Label6 { get; set; }
        internal virtual System.Windows.Forms.Label Label5 { get; set; }

        /// <summary>
        /// If the navigator permission is missing, the form closes and no button is touched.
        /// Otherwise each button's HasPermission comes from the given check. The two email buttons
        /// need both the report permission and the email permission, so a user with only the report
        /// permission gets print and save but not email.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            if (!permFunc("Drug Randomizer Navigator"))
            {
                Close();
                return;
            }
            // delete drug selection
            btnDeleteSelected.HasPermission = permFunc("Delete Drug Randomizer Data");
            // email details
            btnDetailsEmail.HasPermission = permFunc("Drug Randomizer Selection Report") && permFunc("Drug Randomizer Selection Report Email");
            // print details
            btnDetailsPrint.HasPermission = permFunc("Drug Randomizer Selection Report");
            // save details
            btnDetailsSave.HasPermission = permFunc("Drug Randomizer Selection Report");
            // email notifications
            btnNotificationsEmail.HasPermission = permFunc("Drug Randomizer Selection Report") && permFunc("Drug Randomizer Selection Report Email");
            // print notifications
            btnNotificationsPrint.HasPermission = permFunc("Drug Randomizer Selection Report");
            // save notifications
            btnNotificationsSave.HasPermission = permFunc("Drug Randomizer Selection Report");
        }

        private void DrugRandomizerNavigator_Load(object sender, EventArgs e)
        {
            try
            {
                // The email buttons are shown only when the company setting isOBDAVIO is set. This
                // step runs before the design-mode check, so it also applies in the designer.
                var companySettings = CompanySettings.LoadCached();
                if (companySettings.isOBDAVIO)
                {
                    btnDetailsEmail.Visible = true;
                    btnNotificationsEmail.Visible = true;
                }
                else
                {
                    btnDetailsEmail.Visible = false;
                    btnNotificationsEmail.Visible = false;
                }

                // don't load data if in design mode
                if (DesignMode || LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                    return;

                // A default ListItem goes ahead of the active profiles, giving the list an empty
                // first choice. The collection expression turns the concatenated sequence into the
                // array AddRange needs.
                ddlProfiles.Items.AddRange([.. new ListItem[] { new() }.Concat(DrugRandomizerProfile.ListActive().Select(profile => new ListItem(profile.Value, profile.Key)))]);
                lstContracts.Items.AddRange([.. ServiceContract.ListActive().Select(contract => new ListItem(contract.Value, contract.Key))]);

                // The first search covers all of the current calendar year, from January 1 to
                // December 31. Reset instead sets both pickers to today.
                dtStart.Value = new(DateAndTime.Today.Year, 1, 1);
                dtEnd.Value = new(DateAndTime.Today.Year, 12, 31);

                // Permissions are applied last. A user without navigator access has the
                // still-loading form closed here.
                UpdatePerPermissions(User.current.GeneratePermissionFunc());
            }
            catch (Exception ex)
            {
                // Any failure while loading settings, profiles or contracts is reported and the
                // form is closed, so it is never shown half-filled.
                this.HandleException("Error opening Drug Randomizer Navigator", ex);
                Close();
            }
        }

        private void btnDeleteSelected_Click(object sender, EventArgs e)
        {
            try
            {
                // There is nothing to delete when the grid has no current cell, for example after
                // a search that returned no rows.
                if (gvPools.CurrentCell is null)
                    return;

                // The row is captured before the confirmation dialog opens, so the same row can be
                // removed afterwards.
                var row = gvPools.CurrentCell.OwningRow;
                var poolId = Conversions.ToInteger(row.Cells[0].Value);
                // If the delete throws, the transaction never commits, the catch below reports the
                // error, and the row stays in the grid.
                _DeletePool(poolId);
                // _DeletePool returns normally after a confirmed delete has committed, so the row
                // is removed from the grid and the tabs follow the new current row.
                if (MyProject.Forms.YesNoPrompt.choice)
                    gvPools.Rows.Remove(row);
            }
            catch (Exception ex)
            {
                this.HandleException("Error deleting drug pool.", ex);
            }
        }

        /// <summary>
        /// After the user confirms, this queues one details email per contract contact for every
        /// pool in the grid, not just the current row. Each email is addressed to a fixed mailbox
        /// plus the contact's DER email.
        /// </summary>
        private void btnDetailsEmail_Click(object sender, EventArgs e)
        {
            MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Emails", "This will create emails for all Random Drug pulls in the grid below, not just the selected one. If you continue, the emails will be placed in the queue and cannot be removed. Are you sure you want to send all of these Emails to the DER(s)?");
            if (MyProject.Forms.YesNoPrompt.choice)
            {
                // The form is disabled while reports are generated, so no search or delete can
                // change the grid during the loop. It is re-enabled after success or after a
                // handled error.
                Enabled = false;
                try
                {
                    var companySettings = CompanySettings.LoadCached();
                    var subject = companySettings.emailDrugSelectionDetailsSubject;
                    var emailBody = companySettings.emailDrugSelectionDetailsBody;

                    // The loop goes by row index over all rows. Cell 0 gives the pool ID and cell
                    // 1 the profile name.
                    for (int i = 0, loopTo = gvPools.Rows.Count - 1; i <= loopTo; i++)
                    {
                        var testId = Conversions.ToInteger(gvPools.Rows[i].Cells[0].Value);
                        // _GetContractsForTest yields one entry per contract staff member with an
                        // email. A contract with two such contacts therefore gets two emails, each
                        // with its own generated report.
                        foreach (var (contractId, derEmail, derName, customerName) in _GetContractsForTest(testId))
                        {
                            string emailTo = "reports@provider.example;" + derEmail;
                            string derEmail1 = derName;
                            // Apostrophes are stripped from the customer name before it goes into
                            // the file name. For example, profile "North", customer "O'Neil Co"
                            // and pool 42 give "North_ONeil Co_42_Details.pdf".
                            string customerName1 = Strings.Replace(customerName, "'", "");
                            // The returned pair is split so that Item1 is stored as the attachment
                            // length and Item2 as its bytes.
                            var attachment = Reporting.DrugRandomizerSelectionDetailsReportSave(ref JR.CAMSReportingSetup, testId, contractId);
                            // The #DERNAME# placeholder in the configured body is filled with the
                            // DER name, which is the third value of the contract tuple.
                            string body = emailBody.Replace("#DERNAME#", derEmail1);
                            var emailSent = new AutomationServer_EmailsSent
                            {
                                EmailFromId = companySettings.emailDrugSelectionDetailsFromId,
                                EmailTo = emailTo,
                                EmailSubject = subject,
                                EmailBody = body,
                                EmailAttachmentName = gvPools.Rows[i].Cells[1].Value + "_" + customerName1 + "_" + testId.ToString() + "_Details.pdf",
                                EmailAttachmentData = attachment.Item2,
                                EmailAttachmentLength = attachment.Item1
                            };
                            // Each email is created immediately and nothing here wraps them in a
                            // transaction. An error partway through the loop therefore leaves the
                            // emails for earlier contacts in the queue.
                            emailSent.Create();
                        }
                    }

                    MyProject.Forms.MessageSuccess.ShowDialog("Saved", "Details Reports sent to email queue.");
                }
                catch (Exception ex)
                {
                    this.HandleException("Error generating report.", ex);
                }

                Enabled = true;
            }
        }

        /// <summary>
        /// Opens a preview of the details report for the current row's pool as a child of the MDI
        /// window. With no current cell, reading CurrentCell throws and the catch reports the
        /// error.
        /// </summary>
        private void btnDetailsPrint_Click(object sender, EventArgs e)
        {
            try
            {
                var testId = Conversions.ToInteger(gvPools.CurrentCell.OwningRow.Cells[0].Value);
                var prevUI = new ReportProcessQueue();
                prevUI.SetReport_Name("DrugRandomizerSelectionDetailsReport");
                prevUI.SetReport_Setup(JR.CAMSReportingSetup);
                prevUI.SetReport_DataID(testId);
                prevUI.SetReport_Preview(true);
                prevUI.SetReport_ReturnObjectType(2);
                prevUI.ProcessReport();
                prevUI.MdiParent = MyProject.Forms.MDI;
                prevUI.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing report.", ex);
            }
        }

        /// <summary>
        /// This exports the details report for the current row's pool only, unlike the email
        /// button, which covers every row.
        /// </summary>
        private void btnDetailsSave_Click(object sender, EventArgs e)
        {
            try
            {
                var testId = Conversions.ToInteger(gvPools.CurrentCell.OwningRow.Cells[0].Value);
                Reporting.DrugRandomizerSelectionDetailsReportExport(ref JR.CAMSReportingSetup, testId);
                MyProject.Forms.MessageSuccess.ShowDialog("Saved", "Details Reports Saved");
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing report.", ex);
            }
        }

        /// <summary>
        /// This mirrors the details email but uses the summary subject, body and sender settings
        /// and attaches the notification report. The form is disabled inside the try and re-enabled
        /// after it either way.
        /// </summary>
        private void btnNotificationsEmail_Click(object sender, EventArgs e)
        {
            MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Emails", "This will create emails for all Random Drug pulls in the grid below, not just the selected one. If you continue, the emails will be placed in the queue and cannot be removed. Are you sure you want to send all of these Emails to the DER(s)?");
            if (MyProject.Forms.YesNoPrompt.choice)
            {
                try
                {
                    this.Enabled = false;
                    var companySettings = CompanySettings.LoadCached();
                    var subject = companySettings.emailDrugSelectionSummarySubject;
                    var emailBody = companySettings.emailDrugSelectionSummaryBody;

                    for (int i = 0, loopTo = gvPools.Rows.Count - 1; i <= loopTo; i++)
                    {
                        var testId = Conversions.ToInteger(gvPools.Rows[i].Cells[0].Value);
                        // As with details, there is one email per contract contact with an email,
                        // for every pool in the grid.
                        foreach (var (contractId, derEmail, derName, customerName) in _GetContractsForTest(testId))
                        {
                            string emailTo = "reports@provider.example;" + derEmail;
                            string derEmail1 = derName;
                            // The attachment name follows the same pattern as details but ends in
                            // "_Notification.pdf".
                            string customerName1 = Strings.Replace(customerName, "'", "");
                            var attachment = Reporting.DrugRandomizerSelectionNotificationReportSave(ref JR.CAMSReportingSetup, testId, contractId);
                            string body = emailBody.Replace("#DERNAME#", derEmail1);
                            var emailSent = new AutomationServer_EmailsSent
                            {
                                EmailFromId = companySettings.emailDrugSelectionSummaryFromId,
                                EmailTo = emailTo,
                                EmailSubject = subject,
                                EmailBody = body,
                                EmailAttachmentName = gvPools.Rows[i].Cells[1].Value + "_" + customerName1 + "_" + testId.ToString() + "_Notification.pdf",
                                EmailAttachmentData = attachment.Item2,
                                EmailAttachmentLength = attachment.Item1
                            };
                            emailSent.Create();
                        }
                    }

                    MyProject.Forms.MessageSuccess.ShowDialog("Saved", "Notifications Reports sent to email queue.");
                }
                catch (Exception ex)
                {
                    this.HandleException("Error generating report.", ex);
                }

                this.Enabled = true;
            }
        }

        /// <summary>
        /// Previews the notification report for the current row's pool under the MDI window. A
        /// missing current cell is reported through the catch.
        /// </summary>
        private void btnNotificationsPrint_Click(object sender, EventArgs e)
        {
            try
            {
                var testId = Conversions.ToInteger(gvPools.CurrentCell.OwningRow.Cells[0].Value);
                var prevUI = new ReportProcessQueue();
                prevUI.SetReport_Name("DrugRandomizerSelectionNotificationReport");
                prevUI.SetReport_Setup(JR.CAMSReportingSetup);
                prevUI.SetReport_DataID(testId);
                prevUI.SetReport_Preview(true);
                prevUI.SetReport_ReturnObjectType(2);
                prevUI.ProcessReport();
                prevUI.MdiParent = MyProject.Forms.MDI;
                prevUI.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing report.", ex);
            }
        }

        /// <summary>
        /// This exports the notification report for the current row's pool only.
        /// </summary>
        private void btnNotificationsSave_Click(object sender, EventArgs e)
        {
            try
            {
                var testId = Conversions.ToInteger(gvPools.CurrentCell.OwningRow.Cells[0].Value);
                Reporting.DrugRandomizerSelectionNotificationReportExport(ref JR.CAMSReportingSetup, testId);
                MyProject.Forms.MessageSuccess.ShowDialog("Saved", "Notifications Reports Saved");
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing report.", ex);
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Profile, dates and contract checks are reset, but the grid keeps its rows until the next
        /// search.
        /// </summary>
        private void btnReset_Click(object sender, EventArgs e)
        {
            ddlProfiles.SelectId(0, true);
            dtStart.Value = DateAndTime.Today;
            dtEnd.Value = DateAndTime.Today;
            for (int i = 0, loopTo = lstContracts.Items.Count - 1; i <= loopTo; i++)
                lstContracts.SetItemChecked(i, false);
        }

        /// <summary>
        /// Unclip is applied to both picker values before they reach the query. _Search receives
        /// the profile id, the chosen contract ids and the two dates.
        /// </summary>
        private void btnSearch_Click(object sender, EventArgs e)
        {
            try
            {
                var profileId = ddlProfiles.SelectedId();
                var contractIds = lstContracts.SelectedIds();
                var startDate = dtStart.Value.Unclip();
                var endDate = dtEnd.Value.Unclip();
                _Search(profileId, contractIds, startDate, endDate);
            }
            catch (Exception ex)
            {
                this.HandleException("Error searching.", ex);
            }
        }

        /// <summary>
        /// Every entry in the contract list is checked, so the next search spans all active
        /// contracts.
        /// </summary>
        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            for (int i = 0, loopTo = lstContracts.Items.Count - 1; i <= loopTo; i++)
                lstContracts.SetItemChecked(i, true);
        }

        /// <summary>
        /// Every contract is unchecked, so a search run next matches no contract unless one has ID
        /// 0.
        /// </summary>
        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            for (int i = 0, loopTo = lstContracts.Items.Count - 1; i <= loopTo; i++)
                lstContracts.SetItemChecked(i, false);
        }

        /// <summary>
        /// Keeps the four tabs in step with the grid's current row. When there is no current cell,
        /// all tabs are cleared.
        /// </summary>
        private void gvPools_CurrentCellChanged(object sender, EventArgs e)
        {
            try
            {
                if (gvPools.CurrentCell is null)
                {
                    tabDrugSelections.ClearData();
                    tabAlcoholSelections.ClearData();
                    tabDrugAlternates.ClearData();
                    tabAlcoholAlternates.ClearData();
                    PreviousRow = null;
                }
                else
                {
                    var row = gvPools.CurrentCell.OwningRow;
                    // The tabs are queried only when the row changes. Clicking across the cells of
                    // one row reuses the data already loaded.
                    if (PreviousRow != row)
                    {
                        // Every tab receives the same pool ID from cell 0.
                        var testId = Conversions.ToInteger(row.Cells[0].Value);
                        tabDrugSelections.RefreshData(testId);
                        tabAlcoholSelections.RefreshData(testId);
                        tabDrugAlternates.RefreshData(testId);
                        tabAlcoholAlternates.RefreshData(testId);
                    }
                    PreviousRow = row;
                }
            }
            catch (Exception ex)
            {
                this.HandleException("Error loading data.", ex);
                // A failure loading any tab closes the whole navigator rather than leaving the
                // tabs out of sync with the grid.
                Close();
            }
        }

        /// <summary>
        /// If the user declines, this returns without touching the database.
        /// btnDeleteSelected_Click reads the same prompt choice to decide whether to drop the row.
        /// </summary>
        private void _DeletePool(int poolId)
        {
            MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete the selected pool (ID " + Conversions.ToString(poolId) + ")? This will remove the pool and all tests that were generated for it. This action cannot be undone.");
            if (!MyProject.Forms.YesNoPrompt.choice)
                return;

            // All four deletes run in one transaction. If any statement throws, Commit is never
            // reached and disposing the uncommitted transaction rolls back the earlier deletes.
            using (var con = new SqlConnection(Database.ConnectionString))
            {
                con.Open();
                using (var trans = con.BeginTransaction())
                {
                    // The statement order matters. DrugAlcoholTest rows are found through
                    // DrugRandomizerTestDetail, so the detail rows must still exist at that step
                    // and are deleted last. For pool 15, the tests listed in its detail rows go
                    // first, then pool row 15, then its detail rows.
                    var cmd = new SqlCommand(@"
                    DELETE FROM DrugRandomizerTestReportDetail WHERE TestID=@poolId;
                    DELETE FROM DrugAlcoholTest WHERE ID IN (SELECT DrugAlcoholTestID FROM DrugRandomizerTestDetail WHERE TestID=@poolId);
                    DELETE FROM DrugRandomizerTest WHERE ID=@poolId;
                    DELETE FROM DrugRandomizerTestDetail WHERE TestId=@poolId;", con, trans);
                    cmd.Parameters.AddWithValue("poolId", poolId);
                    cmd.ExecuteNonQuery();
                    trans.Commit();
                }
            }
        }

        /// <summary>
        /// Get the contracts that would have been notified for the test.
        /// </summary>
        private List<Tuple<int, string, string, string>> _GetContractsForTest(int TestId)
        {
            // Each tuple holds, in order, the contract ID, DER email, DER name and customer name.
            // Both email handlers deconstruct it in that order.
            var contracts = new List<Tuple<int, string, string, string>>();

            using (var con = new SqlConnection(Database.ConnectionString))
            {
                con.Open();
                // The query returns the contracts named in the pool's report detail rows that have
                // ENDARandom set. The email filter on the left-joined ClientStaff drops contracts
                // without a contact email, and a contract with several contacts returns one row
                // per contact.
                string sql = @"
                SELECT  ServiceContract.ID, ClientStaff.Email AS DEREmail, ClientStaff.Name AS DERName, Customer.Name
				FROM ServiceContract LEFT JOIN ClientStaff ON ServiceContract.ID=ClientStaff.ContractID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID WHERE ServiceContract.ID IN (SELECT DISTINCT ContractID FROM DrugRandomizerTestReportDetail WHERE TestID=@TestID) 
				AND ISNULL(ENDARandom,0)=1 AND ISNULL(ClientStaff.Email,'')<>''";
                var cmd = new SqlCommand(sql, con);
                cmd.Parameters.AddWithValue("TestId", TestId);
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                    contracts.Add(new Tuple<int, string, string, string>(Conversions.ToInteger(reader[0]), Conversions.ToString(reader[1]), Conversions.ToString(reader[2]), Conversions.ToString(reader[3])));
            }

            return contracts;
        }

        /// <summary>
        /// The grid is filled with the pools matching the filters, ordered by profile name, test
        /// date and ID.
        /// </summary>
        private void _Search(int profileId, List<int> contractIds, DateTime startDate, DateTime endDate)
        {
            // Earlier results are dropped before querying, so an error partway through leaves the
            // grid empty or partly filled.
            gvPools.Rows.Clear();

            using (var con = new SqlConnection(Database.ConnectionString))
            {
                con.Open();
                // The profile condition is added only for a non-zero profile id. The contract
                // condition always applies, limiting results to profiles used as a random drug
                // pool profile by the chosen contracts.
                string sql =
@"
                SELECT * FROM DrugRandomizerTest
                WHERE TestDate >= @startDate AND TestDate <= @endDate" + (profileId != 0 ? " AND ProfileId=@profileId" : "") + @"
                AND ProfileId IN (SELECT DISTINCT RandomDrugPoolProfileID FROM ServiceContract WHERE ID IN (@contractIds))
                ORDER BY ProfileName,TestDate,ID";
                // The contract ids are spliced in as literal text. For example, ids 4 and 9 give
                // "IN (4,9)", and an empty list gives "IN (0)".
                sql = sql.Replace("@contractIds", contractIds.Count != 0 ? string.Join(",", contractIds) : "0");

                var cmd = new SqlCommand(sql, con);
                cmd.Parameters.AddWithValue("profileId", profileId);
                cmd.Parameters.AddWithValue("startDate", startDate);
                cmd.Parameters.AddWithValue("endDate", endDate);
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Values are added in column order, so each index matches the column header
                    // set in the designer. The last column joins the entering user and entry date
                    // with " - ".
                    gvPools.Rows.Add([
                        reader["ID"],
                        reader["ProfileName"],
                        reader["TestDate"],
                        reader["DueDate"],
                        reader["Occurence"],
                        reader["DrugPoolSize"],
                        reader["DrugSelected"],
                        reader["DrugAlternateSelected"],
                        reader["AlcoholPoolSize"],
                        reader["AlcoholSelected"],
                        reader["AlcoholAlternateSelected"],
                        reader["EnteredBy"] + " - " + reader["EnteredDate"]
                    ]);
                }
            }

            gvPools.AutoResizeCells(true);
        }
    }
}
