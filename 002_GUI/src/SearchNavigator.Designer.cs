using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class SearchNavigator : Form
    {
        private IContainer components;

        private GroupBox _GroupBox1;
        private Label _Label1;
        private CheckBox _chkProspectContact;
        private CheckBox _chkProspectData;
        private CheckBox _chkVendor;
        private CheckBox _chkPositiveTest;
        private CheckBox _chkEmployeeTime;
        private CheckBox _chkIssues;
        private CheckBox _chkNotes;
        private CheckBox _chkClientContacts;
        private CheckBox _chkSafetyScores;
        private CheckBox _chkRegistrationDocs;
        private CheckBox _chkDrugAlcohol;
        private CheckBox _chkRoadsideInspections;
        private CheckBox _chkAccidents;
        private CheckBox _chkDrivers;
        private CheckBox _chkVehicles;
        private CheckBox _chkContract;
        private Button _btnSelectNone;
        private Button _btnSelectAll;
        private Button _btnReset;
        private Button _btnSearch;
        private TextBox _txtQuery;
        private DataGridView _gvResults;
        private DataGridViewTextBoxColumn _colLocation;
        private DataGridViewTextBoxColumn _colCustomer;
        private DataGridViewTextBoxColumn _colId;
        private DataGridViewTextBoxColumn _colItemDesc;
        private DataGridViewTextBoxColumn _colItemId;
        private DataGridViewTextBoxColumn _colDate;
        private Validator _validator;
        private CheckBox _chkClientStaff;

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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new global::System.ComponentModel.ComponentResourceManager(typeof(SearchNavigator));
            GroupBox1 = new GroupBox();
            Label1 = new Label();
            chkProspectContact = new CheckBox();
            chkProspectData = new CheckBox();
            chkVendor = new CheckBox();
            chkPositiveTest = new CheckBox();
            chkEmployeeTime = new CheckBox();
            chkIssues = new CheckBox();
            chkNotes = new CheckBox();
            chkClientContacts = new CheckBox();
            chkSafetyScores = new CheckBox();
            chkRegistrationDocs = new CheckBox();
            chkDrugAlcohol = new CheckBox();
            chkRoadsideInspections = new CheckBox();
            chkAccidents = new CheckBox();
            chkDrivers = new CheckBox();
            chkVehicles = new CheckBox();
            chkContract = new CheckBox();
            btnSelectNone = new Button();
            btnSelectAll = new Button();
            btnReset = new Button();
            btnSearch = new Button();
            txtQuery = new TextBox();
            gvResults = new DataGridView();
            colLocation = new DataGridViewTextBoxColumn();
            colCustomer = new DataGridViewTextBoxColumn();
            colId = new DataGridViewTextBoxColumn();
            colItemDesc = new DataGridViewTextBoxColumn();
            colItemId = new DataGridViewTextBoxColumn();
            colDate = new DataGridViewTextBoxColumn();
            validator = new Validator();
            chkClientStaff = new CheckBox();
            GroupBox1.SuspendLayout();
            ((ISupportInitialize)gvResults).BeginInit();
            ((ISupportInitialize)validator).BeginInit();
            SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            GroupBox1.Controls.Add(chkClientStaff);
            GroupBox1.Controls.Add(Label1);
            GroupBox1.Controls.Add(chkProspectContact);
            GroupBox1.Controls.Add(chkProspectData);
            GroupBox1.Controls.Add(chkVendor);
            GroupBox1.Controls.Add(chkPositiveTest);
            GroupBox1.Controls.Add(chkEmployeeTime);
            GroupBox1.Controls.Add(chkIssues);
            GroupBox1.Controls.Add(chkNotes);
            GroupBox1.Controls.Add(chkClientContacts);
            GroupBox1.Controls.Add(chkSafetyScores);
            GroupBox1.Controls.Add(chkRegistrationDocs);
            GroupBox1.Controls.Add(chkDrugAlcohol);
            GroupBox1.Controls.Add(chkRoadsideInspections);
            GroupBox1.Controls.Add(chkAccidents);
            GroupBox1.Controls.Add(chkDrivers);
            GroupBox1.Controls.Add(chkVehicles);
            GroupBox1.Controls.Add(chkContract);
            GroupBox1.Controls.Add(btnSelectNone);
            GroupBox1.Controls.Add(btnSelectAll);
            GroupBox1.Controls.Add(btnReset);
            GroupBox1.Controls.Add(btnSearch);
            GroupBox1.Controls.Add(txtQuery);
            GroupBox1.Location = new Point(12, 12);
            GroupBox1.MinimumSize = new Size(701, 123);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(833, 123);
            GroupBox1.TabIndex = 0;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Search Criteria";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(6, 22);
            Label1.Name = "Label1";
            Label1.Size = new Size(68, 13);
            Label1.TabIndex = 23;
            Label1.Text = "Search Text:";
            // 
            // chkProspectContact
            // 
            chkProspectContact.AutoSize = true;
            chkProspectContact.Location = new Point(587, 54);
            chkProspectContact.Name = "chkProspectContact";
            chkProspectContact.Size = new Size(108, 17);
            chkProspectContact.TabIndex = 20;
            chkProspectContact.Text = "Prospect Contact";
            chkProspectContact.UseVisualStyleBackColor = true;
            // 
            // chkProspectData
            // 
            chkProspectData.AutoSize = true;
            chkProspectData.Location = new Point(587, 77);
            chkProspectData.Name = "chkProspectData";
            chkProspectData.Size = new Size(94, 17);
            chkProspectData.TabIndex = 19;
            chkProspectData.Text = "Prospect Data";
            chkProspectData.UseVisualStyleBackColor = true;
            // 
            // chkVendor
            // 
            chkVendor.AutoSize = true;
            chkVendor.Location = new Point(487, 77);
            chkVendor.Name = "chkVendor";
            chkVendor.Size = new Size(84, 17);
            chkVendor.TabIndex = 18;
            chkVendor.Text = "D&&A Vendor";
            chkVendor.UseVisualStyleBackColor = true;
            // 
            // chkPositiveTest
            // 
            chkPositiveTest.AutoSize = true;
            chkPositiveTest.Location = new Point(487, 54);
            chkPositiveTest.Name = "chkPositiveTest";
            chkPositiveTest.Size = new Size(87, 17);
            chkPositiveTest.TabIndex = 17;
            chkPositiveTest.Text = "Positive Test";
            chkPositiveTest.UseVisualStyleBackColor = true;
            // 
            // chkEmployeeTime
            // 
            chkEmployeeTime.AutoSize = true;
            chkEmployeeTime.Location = new Point(487, 100);
            chkEmployeeTime.Name = "chkEmployeeTime";
            chkEmployeeTime.Size = new Size(98, 17);
            chkEmployeeTime.TabIndex = 16;
            chkEmployeeTime.Text = "Employee Time";
            chkEmployeeTime.UseVisualStyleBackColor = true;
            // 
            // chkIssues
            // 
            chkIssues.AutoSize = true;
            chkIssues.Location = new Point(383, 77);
            chkIssues.Name = "chkIssues";
            chkIssues.Size = new Size(56, 17);
            chkIssues.TabIndex = 15;
            chkIssues.Text = "Issues";
            chkIssues.UseVisualStyleBackColor = true;
            // 
            // chkNotes
            // 
            chkNotes.AutoSize = true;
            chkNotes.Location = new Point(383, 54);
            chkNotes.Name = "chkNotes";
            chkNotes.Size = new Size(54, 17);
            chkNotes.TabIndex = 14;
            chkNotes.Text = "Notes";
            chkNotes.UseVisualStyleBackColor = true;
            // 
            // chkClientContacts
            // 
            chkClientContacts.AutoSize = true;
            chkClientContacts.Location = new Point(238, 100);
            chkClientContacts.Name = "chkClientContacts";
            chkClientContacts.Size = new Size(97, 17);
            chkClientContacts.TabIndex = 13;
            chkClientContacts.Text = "Client Contacts";
            chkClientContacts.UseVisualStyleBackColor = true;
            // 
            // chkSafetyScores
            // 
            chkSafetyScores.AutoSize = true;
            chkSafetyScores.Location = new Point(238, 77);
            chkSafetyScores.Name = "chkSafetyScores";
            chkSafetyScores.Size = new Size(92, 17);
            chkSafetyScores.TabIndex = 12;
            chkSafetyScores.Text = "Safety Scores";
            chkSafetyScores.UseVisualStyleBackColor = true;
            // 
            // chkRegistrationDocs
            // 
            chkRegistrationDocs.AutoSize = true;
            chkRegistrationDocs.Location = new Point(238, 54);
            chkRegistrationDocs.Name = "chkRegistrationDocs";
            chkRegistrationDocs.Size = new Size(139, 17);
            chkRegistrationDocs.TabIndex = 11;
            chkRegistrationDocs.Text = "Registration Documents";
            chkRegistrationDocs.UseVisualStyleBackColor = true;
            // 
            // chkDrugAlcohol
            // 
            chkDrugAlcohol.AutoSize = true;
            chkDrugAlcohol.Location = new Point(104, 100);
            chkDrugAlcohol.Name = "chkDrugAlcohol";
            chkDrugAlcohol.Size = new Size(96, 17);
            chkDrugAlcohol.TabIndex = 10;
            chkDrugAlcohol.Text = "Drug && Alcohol";
            chkDrugAlcohol.UseVisualStyleBackColor = true;
            // 
            // chkRoadsideInspections
            // 
            chkRoadsideInspections.AutoSize = true;
            chkRoadsideInspections.Location = new Point(104, 77);
            chkRoadsideInspections.Name = "chkRoadsideInspections";
            chkRoadsideInspections.Size = new Size(128, 17);
            chkRoadsideInspections.TabIndex = 9;
            chkRoadsideInspections.Text = "Roadside Inspections";
            chkRoadsideInspections.UseVisualStyleBackColor = true;
            // 
            // chkAccidents
            // 
            chkAccidents.AutoSize = true;
            chkAccidents.Location = new Point(104, 54);
            chkAccidents.Name = "chkAccidents";
            chkAccidents.Size = new Size(73, 17);
            chkAccidents.TabIndex = 8;
            chkAccidents.Text = "Accidents";
            chkAccidents.UseVisualStyleBackColor = true;
            // 
            // chkDrivers
            // 
            chkDrivers.AutoSize = true;
            chkDrivers.Location = new Point(6, 100);
            chkDrivers.Name = "chkDrivers";
            chkDrivers.Size = new Size(59, 17);
            chkDrivers.TabIndex = 7;
            chkDrivers.Text = "Drivers";
            chkDrivers.UseVisualStyleBackColor = true;
            // 
            // chkVehicles
            // 
            chkVehicles.AutoSize = true;
            chkVehicles.Location = new Point(6, 77);
            chkVehicles.Name = "chkVehicles";
            chkVehicles.Size = new Size(66, 17);
            chkVehicles.TabIndex = 6;
            chkVehicles.Text = "Vehicles";
            chkVehicles.UseVisualStyleBackColor = true;
            // 
            // chkContract
            // 
            chkContract.AutoSize = true;
            chkContract.Location = new Point(6, 54);
            chkContract.Name = "chkContract";
            chkContract.Size = new Size(92, 17);
            chkContract.TabIndex = 5;
            chkContract.Text = "Contract Data";
            chkContract.UseVisualStyleBackColor = true;
            // 
            // btnSelectNone
            // 
            btnSelectNone.Location = new Point(577, 18);
            btnSelectNone.Name = "btnSelectNone";
            btnSelectNone.Size = new Size(75, 23);
            btnSelectNone.TabIndex = 4;
            btnSelectNone.Text = "Select None";
            btnSelectNone.UseVisualStyleBackColor = true;
            // 
            // btnSelectAll
            // 
            btnSelectAll.Location = new Point(496, 18);
            btnSelectAll.Name = "btnSelectAll";
            btnSelectAll.Size = new Size(75, 23);
            btnSelectAll.TabIndex = 3;
            btnSelectAll.Text = "Select All";
            btnSelectAll.UseVisualStyleBackColor = true;
            // 
            // btnReset
            // 
            btnReset.Location = new Point(415, 18);
            btnReset.Name = "btnReset";
            btnReset.Size = new Size(75, 23);
            btnReset.TabIndex = 2;
            btnReset.Text = "Reset";
            btnReset.UseVisualStyleBackColor = true;
            // 
            // btnSearch
            // 
            btnSearch.Location = new Point(334, 18);
            btnSearch.Name = "btnSearch";
            btnSearch.Size = new Size(75, 23);
            btnSearch.TabIndex = 1;
            btnSearch.Text = "Search";
            btnSearch.UseVisualStyleBackColor = true;
            // 
            // txtQuery
            // 
            txtQuery.Location = new Point(80, 19);
            txtQuery.Name = "txtQuery";
            txtQuery.Size = new Size(248, 20);
            txtQuery.TabIndex = 0;
            // 
            // gvResults
            // 
            gvResults.AllowUserToAddRows = false;
            gvResults.AllowUserToDeleteRows = false;
            gvResults.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvResults.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvResults.Columns.AddRange(new DataGridViewColumn[] { colLocation, colCustomer, colId, colItemDesc, colItemId, colDate });
            gvResults.Location = new Point(12, 141);
            gvResults.Name = "gvResults";
            gvResults.ReadOnly = true;
            gvResults.Size = new Size(833, 277);
            gvResults.TabIndex = 1;
            // 
            // colLocation
            // 
            colLocation.HeaderText = "Location";
            colLocation.Name = "colLocation";
            colLocation.ReadOnly = true;
            // 
            // colCustomer
            // 
            colCustomer.HeaderText = "Customer";
            colCustomer.Name = "colCustomer";
            colCustomer.ReadOnly = true;
            // 
            // colId
            // 
            colId.HeaderText = "ID";
            colId.Name = "colId";
            colId.ReadOnly = true;
            // 
            // colItemDesc
            // 
            colItemDesc.HeaderText = "Item Desc.";
            colItemDesc.Name = "colItemDesc";
            colItemDesc.ReadOnly = true;
            // 
            // colItemId
            // 
            colItemId.HeaderText = "Item ID";
            colItemId.Name = "colItemId";
            colItemId.ReadOnly = true;
            // 
            // colDate
            // 
            colDate.HeaderText = "Date";
            colDate.Name = "colDate";
            colDate.ReadOnly = true;
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;
            // 
            // chkClientStaff
            // 
            chkClientStaff.AutoSize = true;
            chkClientStaff.Location = new Point(383, 100);
            chkClientStaff.Name = "chkClientStaff";
            chkClientStaff.Size = new Size(77, 17);
            chkClientStaff.TabIndex = 24;
            chkClientStaff.Text = "Client Staff";
            chkClientStaff.UseVisualStyleBackColor = true;
            // 
            // SearchNavigator
            // 
            AutoScaleMode = AutoScaleMode.None;
            ClientSize = new Size(857, 430);
            Controls.Add(gvResults);
            Controls.Add(GroupBox1);
            MinimumSize = new Size(741, 433);
            Name = "SearchNavigator";
            Text = "Search Navigator";
            Icon = ((Icon)(resources.GetObject("$this.Icon")));
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            ((ISupportInitialize)gvResults).EndInit();
            ((ISupportInitialize)validator).EndInit();
            ResumeLayout(false);
        }

        internal virtual GroupBox GroupBox1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _GroupBox1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _GroupBox1 = value; }
        }

        internal virtual Label Label1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _Label1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        internal virtual CheckBox chkProspectContact
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkProspectContact; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkProspectContact = value; }
        }

        internal virtual CheckBox chkProspectData
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkProspectData; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkProspectData = value; }
        }

        internal virtual CheckBox chkVendor
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkVendor; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkVendor = value; }
        }

        internal virtual CheckBox chkPositiveTest
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkPositiveTest; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkPositiveTest = value; }
        }

        internal virtual CheckBox chkEmployeeTime
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkEmployeeTime; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkEmployeeTime = value; }
        }

        internal virtual CheckBox chkIssues
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkIssues; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkIssues = value; }
        }

        internal virtual CheckBox chkNotes
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkNotes; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkNotes = value; }
        }

        internal virtual CheckBox chkClientContacts
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkClientContacts; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkClientContacts = value; }
        }

        internal virtual CheckBox chkSafetyScores
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkSafetyScores; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkSafetyScores = value; }
        }

        internal virtual CheckBox chkRegistrationDocs
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkRegistrationDocs; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkRegistrationDocs = value; }
        }

        internal virtual CheckBox chkDrugAlcohol
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkDrugAlcohol; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkDrugAlcohol = value; }
        }

        internal virtual CheckBox chkRoadsideInspections
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkRoadsideInspections; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkRoadsideInspections = value; }
        }

        internal virtual CheckBox chkAccidents
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkAccidents; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkAccidents = value; }
        }

        internal virtual CheckBox chkDrivers
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkDrivers; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkDrivers = value; }
        }

        internal virtual CheckBox chkVehicles
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkVehicles; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkVehicles = value; }
        }

        internal virtual CheckBox chkContract
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkContract; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkContract = value; }
        }

        internal virtual Button btnSelectNone
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _btnSelectNone; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = new EventHandler(btnSelectNone_Click);
                if (_btnSelectNone is not null)
                {
                    _btnSelectNone.Click -= value_Click;
                }

                _btnSelectNone = value;
                if (_btnSelectNone is not null)
                {
                    _btnSelectNone.Click += value_Click;
                }
            }
        }

        internal virtual Button btnSelectAll
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _btnSelectAll; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = new EventHandler(btnSelectAll_Click);
                if (_btnSelectAll is not null)
                {
                    _btnSelectAll.Click -= value_Click;
                }

                _btnSelectAll = value;
                if (_btnSelectAll is not null)
                {
                    _btnSelectAll.Click += value_Click;
                }
            }
        }

        internal virtual Button btnReset
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _btnReset; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = new EventHandler(btnReset_Click);
                if (_btnReset is not null)
                {
                    _btnReset.Click -= value_Click;
                }

                _btnReset = value;
                if (_btnReset is not null)
                {
                    _btnReset.Click += value_Click;
                }
            }
        }

        internal virtual Button btnSearch
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _btnSearch; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_Click = new EventHandler(btnSearch_Click);
                if (_btnSearch is not null)
                {
                    _btnSearch.Click -= value_Click;
                }

                _btnSearch = value;
                if (_btnSearch is not null)
                {
                    _btnSearch.Click += value_Click;
                }
            }
        }

        internal virtual TextBox txtQuery
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _txtQuery; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_TextChanged = new EventHandler(txtQuery_TextChanged);
                if (_txtQuery is not null)
                {
                    _txtQuery.TextChanged -= value_TextChanged;
                }

                _txtQuery = value;
                if (_txtQuery is not null)
                {
                    _txtQuery.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual DataGridView gvResults
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _gvResults; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                DataGridViewCellEventHandler value_CellDoubleClick = new DataGridViewCellEventHandler(gvResults_CellDoubleClick);
                if (_gvResults is not null)
                {
                    _gvResults.CellDoubleClick -= value_CellDoubleClick;
                }

                _gvResults = value;
                if (_gvResults is not null)
                {
                    _gvResults.CellDoubleClick += value_CellDoubleClick;
                }
            }
        }

        internal virtual DataGridViewTextBoxColumn colLocation
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _colLocation; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _colLocation = value; }
        }

        internal virtual DataGridViewTextBoxColumn colCustomer
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _colCustomer; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _colCustomer = value; }
        }

        internal virtual DataGridViewTextBoxColumn colId
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _colId; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _colId = value; }
        }

        internal virtual DataGridViewTextBoxColumn colItemDesc
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _colItemDesc; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _colItemDesc = value; }
        }

        internal virtual DataGridViewTextBoxColumn colItemId
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _colItemId; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _colItemId = value; }
        }

        internal virtual DataGridViewTextBoxColumn colDate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _colDate; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _colDate = value; }
        }

        internal virtual Validator validator
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _validator; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _validator = value; }
        }

        internal virtual CheckBox chkClientStaff
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get { return _chkClientStaff; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkClientStaff = value; }
        }
    }
}
