namespace GUI
{
    using System;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;
    using Logic;
    using Microsoft.VisualBasic.CompilerServices;

    [DesignerGenerated()]
    public partial class DrugSelectionTest : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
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

        private System.ComponentModel.IContainer components;

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DrugSelectionTest));
            TabControl1 = new System.Windows.Forms.TabControl();
            TabPage1 = new System.Windows.Forms.TabPage();
            GroupBox1 = new System.Windows.Forms.GroupBox();
            GroupBox3 = new System.Windows.Forms.GroupBox();
            Label8 = new System.Windows.Forms.Label();
            Label9 = new System.Windows.Forms.Label();
            Label10 = new System.Windows.Forms.Label();
            Label11 = new System.Windows.Forms.Label();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            Label7 = new System.Windows.Forms.Label();
            Label6 = new System.Windows.Forms.Label();
            Label5 = new System.Windows.Forms.Label();
            Label4 = new System.Windows.Forms.Label();
            Label3 = new System.Windows.Forms.Label();
            dtDueDate = new System.Windows.Forms.DateTimePicker();
            Label2 = new System.Windows.Forms.Label();
            dtTestDate = new System.Windows.Forms.DateTimePicker();
            btnLoadProfile = new System.Windows.Forms.Button();
            Label1 = new System.Windows.Forms.Label();
            TabPage2 = new System.Windows.Forms.TabPage();
            gvPool = new System.Windows.Forms.DataGridView();
            btnRefreshPool = new System.Windows.Forms.Button();
            Label13 = new System.Windows.Forms.Label();
            txtCurrentPoolSize = new System.Windows.Forms.TextBox();
            Label12 = new System.Windows.Forms.Label();
            txtPoolSize = new System.Windows.Forms.TextBox();
            TabPage3 = new System.Windows.Forms.TabPage();
            gvSelection = new System.Windows.Forms.DataGridView();
            Label17 = new System.Windows.Forms.Label();
            Label16 = new System.Windows.Forms.Label();
            txtSelectionAlcoholAlternates = new System.Windows.Forms.TextBox();
            txtSelectionAlcoholCount = new System.Windows.Forms.TextBox();
            Label15 = new System.Windows.Forms.Label();
            Label14 = new System.Windows.Forms.Label();
            txtSelectionDrugAlternates = new System.Windows.Forms.TextBox();
            txtSelectionDrugCount = new System.Windows.Forms.TextBox();
            btnRefreshSelection = new System.Windows.Forms.Button();
            Column6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            ID = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            Column5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            txtAlcoholAlternatesCount = new NumericTextbox();
            txtAlcoholCount = new NumericTextbox();
            txtAlcoholRate = new NumericTextbox();
            ddlAlcoholType = new HintedComboBox();
            txtDrugAlternatesCount = new NumericTextbox();
            txtDrugCount = new NumericTextbox();
            txtDrugRate = new NumericTextbox();
            ddlDrugType = new HintedComboBox();
            ddlProfile = new HintedComboBox();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            GroupBox1.SuspendLayout();
            GroupBox3.SuspendLayout();
            GroupBox2.SuspendLayout();
            TabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)gvPool).BeginInit();
            TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)gvSelection).BeginInit();
            SuspendLayout();
            // 
            // TabControl1
            // 
            TabControl1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Controls.Add(TabPage3);
            TabControl1.Location = new System.Drawing.Point(12, 12);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new System.Drawing.Size(512, 274);
            TabControl1.TabIndex = 0;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(GroupBox1);
            TabPage1.Controls.Add(btnLoadProfile);
            TabPage1.Controls.Add(Label1);
            TabPage1.Controls.Add(ddlProfile);
            TabPage1.Location = new System.Drawing.Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new System.Windows.Forms.Padding(3);
            TabPage1.Size = new System.Drawing.Size(504, 248);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "Profile";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            GroupBox1.Controls.Add(GroupBox3);
            GroupBox1.Controls.Add(GroupBox2);
            GroupBox1.Controls.Add(Label3);
            GroupBox1.Controls.Add(dtDueDate);
            GroupBox1.Controls.Add(Label2);
            GroupBox1.Controls.Add(dtTestDate);
            GroupBox1.Location = new System.Drawing.Point(6, 35);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(492, 207);
            GroupBox1.TabIndex = 3;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Parameters";
            // 
            // GroupBox3
            // 
            GroupBox3.Controls.Add(Label8);
            GroupBox3.Controls.Add(Label9);
            GroupBox3.Controls.Add(Label10);
            GroupBox3.Controls.Add(txtAlcoholAlternatesCount);
            GroupBox3.Controls.Add(txtAlcoholCount);
            GroupBox3.Controls.Add(txtAlcoholRate);
            GroupBox3.Controls.Add(Label11);
            GroupBox3.Controls.Add(ddlAlcoholType);
            GroupBox3.Location = new System.Drawing.Point(252, 71);
            GroupBox3.Name = "GroupBox3";
            GroupBox3.Size = new System.Drawing.Size(234, 128);
            GroupBox3.TabIndex = 12;
            GroupBox3.TabStop = false;
            GroupBox3.Text = "Alcohol:";
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new System.Drawing.Point(6, 102);
            Label8.Name = "Label8";
            Label8.Size = new System.Drawing.Size(116, 13);
            Label8.TabIndex = 11;
            Label8.Text = "TargetAlternatesCount:";
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Location = new System.Drawing.Point(6, 76);
            Label9.Name = "Label9";
            Label9.Size = new System.Drawing.Size(116, 13);
            Label9.TabIndex = 10;
            Label9.Text = "TargetCount (override):";
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Location = new System.Drawing.Point(6, 50);
            Label10.Name = "Label10";
            Label10.Size = new System.Drawing.Size(64, 13);
            Label10.TabIndex = 9;
            Label10.Text = "TargetRate:";
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.Location = new System.Drawing.Point(6, 22);
            Label11.Name = "Label11";
            Label11.Size = new System.Drawing.Size(34, 13);
            Label11.TabIndex = 5;
            Label11.Text = "Type:";
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(Label7);
            GroupBox2.Controls.Add(Label6);
            GroupBox2.Controls.Add(Label5);
            GroupBox2.Controls.Add(txtDrugAlternatesCount);
            GroupBox2.Controls.Add(txtDrugCount);
            GroupBox2.Controls.Add(txtDrugRate);
            GroupBox2.Controls.Add(Label4);
            GroupBox2.Controls.Add(ddlDrugType);
            GroupBox2.Location = new System.Drawing.Point(6, 71);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(234, 128);
            GroupBox2.TabIndex = 4;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Drug:";
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new System.Drawing.Point(6, 102);
            Label7.Name = "Label7";
            Label7.Size = new System.Drawing.Size(116, 13);
            Label7.TabIndex = 11;
            Label7.Text = "TargetAlternatesCount:";
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(6, 76);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(116, 13);
            Label6.TabIndex = 10;
            Label6.Text = "TargetCount (override):";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(6, 50);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(64, 13);
            Label5.TabIndex = 9;
            Label5.Text = "TargetRate:";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(6, 22);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(34, 13);
            Label4.TabIndex = 5;
            Label4.Text = "Type:";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(6, 48);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(53, 13);
            Label3.TabIndex = 3;
            Label3.Text = "DueDate:";
            // 
            // dtDueDate
            // 
            dtDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtDueDate.Location = new System.Drawing.Point(66, 45);
            dtDueDate.Name = "dtDueDate";
            dtDueDate.Size = new System.Drawing.Size(100, 20);
            dtDueDate.TabIndex = 2;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(6, 22);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(54, 13);
            Label2.TabIndex = 1;
            Label2.Text = "TestDate:";
            // 
            // dtTestDate
            // 
            dtTestDate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            dtTestDate.Location = new System.Drawing.Point(66, 19);
            dtTestDate.Name = "dtTestDate";
            dtTestDate.Size = new System.Drawing.Size(100, 20);
            dtTestDate.TabIndex = 0;
            // 
            // btnLoadProfile
            // 
            btnLoadProfile.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            btnLoadProfile.Location = new System.Drawing.Point(423, 5);
            btnLoadProfile.Name = "btnLoadProfile";
            btnLoadProfile.Size = new System.Drawing.Size(75, 23);
            btnLoadProfile.TabIndex = 2;
            btnLoadProfile.Text = "Load";
            btnLoadProfile.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(6, 11);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(39, 13);
            Label1.TabIndex = 1;
            Label1.Text = "Profile:";
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(gvPool);
            TabPage2.Controls.Add(btnRefreshPool);
            TabPage2.Controls.Add(Label13);
            TabPage2.Controls.Add(txtCurrentPoolSize);
            TabPage2.Controls.Add(Label12);
            TabPage2.Controls.Add(txtPoolSize);
            TabPage2.Location = new System.Drawing.Point(4, 22);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new System.Windows.Forms.Padding(3);
            TabPage2.Size = new System.Drawing.Size(504, 248);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "Pool";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // gvPool
            // 
            gvPool.AllowUserToAddRows = false;
            gvPool.AllowUserToDeleteRows = false;
            gvPool.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            gvPool.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvPool.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { Column6, Column7, ID, Column8, Column1, Column2, Column3 });
            gvPool.Location = new System.Drawing.Point(6, 58);
            gvPool.Name = "gvPool";
            gvPool.ReadOnly = true;
            gvPool.Size = new System.Drawing.Size(492, 184);
            gvPool.TabIndex = 5;
            // 
            // btnRefreshPool
            // 
            btnRefreshPool.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            btnRefreshPool.Location = new System.Drawing.Point(6, 3);
            btnRefreshPool.Name = "btnRefreshPool";
            btnRefreshPool.Size = new System.Drawing.Size(492, 23);
            btnRefreshPool.TabIndex = 4;
            btnRefreshPool.Text = "Refresh";
            btnRefreshPool.UseVisualStyleBackColor = true;
            // 
            // Label13
            // 
            Label13.AutoSize = true;
            Label13.Location = new System.Drawing.Point(181, 35);
            Label13.Name = "Label13";
            Label13.Size = new System.Drawing.Size(85, 13);
            Label13.TabIndex = 3;
            Label13.Text = "CurrentPoolSize:";
            // 
            // txtCurrentPoolSize
            // 
            txtCurrentPoolSize.Location = new System.Drawing.Point(272, 32);
            txtCurrentPoolSize.Name = "txtCurrentPoolSize";
            txtCurrentPoolSize.ReadOnly = true;
            txtCurrentPoolSize.Size = new System.Drawing.Size(100, 20);
            txtCurrentPoolSize.TabIndex = 2;
            // 
            // Label12
            // 
            Label12.AutoSize = true;
            Label12.Location = new System.Drawing.Point(6, 35);
            Label12.Name = "Label12";
            Label12.Size = new System.Drawing.Size(51, 13);
            Label12.TabIndex = 1;
            Label12.Text = "PoolSize:";
            // 
            // txtPoolSize
            // 
            txtPoolSize.Location = new System.Drawing.Point(63, 32);
            txtPoolSize.Name = "txtPoolSize";
            txtPoolSize.ReadOnly = true;
            txtPoolSize.Size = new System.Drawing.Size(100, 20);
            txtPoolSize.TabIndex = 1;
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(gvSelection);
            TabPage3.Controls.Add(Label17);
            TabPage3.Controls.Add(Label16);
            TabPage3.Controls.Add(txtSelectionAlcoholAlternates);
            TabPage3.Controls.Add(txtSelectionAlcoholCount);
            TabPage3.Controls.Add(Label15);
            TabPage3.Controls.Add(Label14);
            TabPage3.Controls.Add(txtSelectionDrugAlternates);
            TabPage3.Controls.Add(txtSelectionDrugCount);
            TabPage3.Controls.Add(btnRefreshSelection);
            TabPage3.Location = new System.Drawing.Point(4, 22);
            TabPage3.Name = "TabPage3";
            TabPage3.Size = new System.Drawing.Size(504, 248);
            TabPage3.TabIndex = 2;
            TabPage3.Text = "Selection";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // gvSelection
            // 
            gvSelection.AllowUserToAddRows = false;
            gvSelection.AllowUserToDeleteRows = false;
            gvSelection.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            gvSelection.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvSelection.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { Column4, Column9, Column10, Column11, Column5 });
            gvSelection.Location = new System.Drawing.Point(3, 84);
            gvSelection.Name = "gvSelection";
            gvSelection.ReadOnly = true;
            gvSelection.Size = new System.Drawing.Size(498, 161);
            gvSelection.TabIndex = 10;
            // 
            // Label17
            // 
            Label17.AutoSize = true;
            Label17.Location = new System.Drawing.Point(138, 61);
            Label17.Name = "Label17";
            Label17.Size = new System.Drawing.Size(57, 13);
            Label17.TabIndex = 9;
            Label17.Text = "Alternates:";
            // 
            // Label16
            // 
            Label16.AutoSize = true;
            Label16.Location = new System.Drawing.Point(3, 61);
            Label16.Name = "Label16";
            Label16.Size = new System.Drawing.Size(73, 13);
            Label16.TabIndex = 8;
            Label16.Text = "AlcoholCount:";
            // 
            // txtSelectionAlcoholAlternates
            // 
            txtSelectionAlcoholAlternates.Location = new System.Drawing.Point(201, 58);
            txtSelectionAlcoholAlternates.Name = "txtSelectionAlcoholAlternates";
            txtSelectionAlcoholAlternates.ReadOnly = true;
            txtSelectionAlcoholAlternates.Size = new System.Drawing.Size(50, 20);
            txtSelectionAlcoholAlternates.TabIndex = 7;
            // 
            // txtSelectionAlcoholCount
            // 
            txtSelectionAlcoholCount.Location = new System.Drawing.Point(82, 58);
            txtSelectionAlcoholCount.Name = "txtSelectionAlcoholCount";
            txtSelectionAlcoholCount.ReadOnly = true;
            txtSelectionAlcoholCount.Size = new System.Drawing.Size(50, 20);
            txtSelectionAlcoholCount.TabIndex = 6;
            // 
            // Label15
            // 
            Label15.AutoSize = true;
            Label15.Location = new System.Drawing.Point(138, 35);
            Label15.Name = "Label15";
            Label15.Size = new System.Drawing.Size(57, 13);
            Label15.TabIndex = 5;
            Label15.Text = "Alternates:";
            // 
            // Label14
            // 
            Label14.AutoSize = true;
            Label14.Location = new System.Drawing.Point(3, 35);
            Label14.Name = "Label14";
            Label14.Size = new System.Drawing.Size(61, 13);
            Label14.TabIndex = 4;
            Label14.Text = "DrugCount:";
            // 
            // txtSelectionDrugAlternates
            // 
            txtSelectionDrugAlternates.Location = new System.Drawing.Point(201, 32);
            txtSelectionDrugAlternates.Name = "txtSelectionDrugAlternates";
            txtSelectionDrugAlternates.ReadOnly = true;
            txtSelectionDrugAlternates.Size = new System.Drawing.Size(50, 20);
            txtSelectionDrugAlternates.TabIndex = 3;
            // 
            // txtSelectionDrugCount
            // 
            txtSelectionDrugCount.Location = new System.Drawing.Point(82, 32);
            txtSelectionDrugCount.Name = "txtSelectionDrugCount";
            txtSelectionDrugCount.ReadOnly = true;
            txtSelectionDrugCount.Size = new System.Drawing.Size(50, 20);
            txtSelectionDrugCount.TabIndex = 2;
            // 
            // btnRefreshSelection
            // 
            btnRefreshSelection.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            btnRefreshSelection.Location = new System.Drawing.Point(3, 3);
            btnRefreshSelection.Name = "btnRefreshSelection";
            btnRefreshSelection.Size = new System.Drawing.Size(498, 23);
            btnRefreshSelection.TabIndex = 1;
            btnRefreshSelection.Text = "Refresh";
            btnRefreshSelection.UseVisualStyleBackColor = true;
            // 
            // Column6
            // 
            Column6.HeaderText = "ContractId";
            Column6.Name = "Column6";
            Column6.ReadOnly = true;
            // 
            // Column7
            // 
            Column7.HeaderText = "Contract";
            Column7.Name = "Column7";
            Column7.ReadOnly = true;
            // 
            // ID
            // 
            ID.HeaderText = "DriverId";
            ID.Name = "ID";
            ID.ReadOnly = true;
            // 
            // Column8
            // 
            Column8.HeaderText = "Driver";
            Column8.Name = "Column8";
            Column8.ReadOnly = true;
            // 
            // Column1
            // 
            Column1.HeaderText = "DrugTestCount";
            Column1.Name = "Column1";
            Column1.ReadOnly = true;
            // 
            // Column2
            // 
            Column2.HeaderText = "AlcoholTestCount";
            Column2.Name = "Column2";
            Column2.ReadOnly = true;
            // 
            // Column3
            // 
            Column3.HeaderText = "OtherTestCount";
            Column3.Name = "Column3";
            Column3.ReadOnly = true;
            // 
            // Column4
            // 
            Column4.HeaderText = "ContractId";
            Column4.Name = "Column4";
            Column4.ReadOnly = true;
            // 
            // Column9
            // 
            Column9.HeaderText = "Contract";
            Column9.Name = "Column9";
            Column9.ReadOnly = true;
            // 
            // Column10
            // 
            Column10.HeaderText = "DriverId";
            Column10.Name = "Column10";
            Column10.ReadOnly = true;
            // 
            // Column11
            // 
            Column11.HeaderText = "Driver";
            Column11.Name = "Column11";
            Column11.ReadOnly = true;
            // 
            // Column5
            // 
            Column5.HeaderText = "TestType";
            Column5.Name = "Column5";
            Column5.ReadOnly = true;
            // 
            // txtAlcoholAlternatesCount
            // 
            txtAlcoholAlternatesCount.allowDecimals = false;
            txtAlcoholAlternatesCount.Location = new System.Drawing.Point(128, 99);
            txtAlcoholAlternatesCount.Name = "txtAlcoholAlternatesCount";
            txtAlcoholAlternatesCount.paddedLength = 0;
            txtAlcoholAlternatesCount.Size = new System.Drawing.Size(100, 20);
            txtAlcoholAlternatesCount.TabIndex = 8;
            // 
            // txtAlcoholCount
            // 
            txtAlcoholCount.allowDecimals = false;
            txtAlcoholCount.Location = new System.Drawing.Point(128, 73);
            txtAlcoholCount.Name = "txtAlcoholCount";
            txtAlcoholCount.paddedLength = 0;
            txtAlcoholCount.Size = new System.Drawing.Size(100, 20);
            txtAlcoholCount.TabIndex = 7;
            // 
            // txtAlcoholRate
            // 
            txtAlcoholRate.allowDecimals = false;
            txtAlcoholRate.Location = new System.Drawing.Point(128, 47);
            txtAlcoholRate.Name = "txtAlcoholRate";
            txtAlcoholRate.paddedLength = 0;
            txtAlcoholRate.Size = new System.Drawing.Size(100, 20);
            txtAlcoholRate.TabIndex = 6;
            // 
            // ddlAlcoholType
            // 
            ddlAlcoholType.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            ddlAlcoholType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlAlcoholType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlAlcoholType.FormattingEnabled = true;
            ddlAlcoholType.Location = new System.Drawing.Point(46, 19);
            ddlAlcoholType.Name = "ddlAlcoholType";
            ddlAlcoholType.Size = new System.Drawing.Size(182, 21);
            ddlAlcoholType.Strict = true;
            ddlAlcoholType.TabIndex = 4;
            // 
            // txtDrugAlternatesCount
            // 
            txtDrugAlternatesCount.allowDecimals = false;
            txtDrugAlternatesCount.Location = new System.Drawing.Point(128, 99);
            txtDrugAlternatesCount.Name = "txtDrugAlternatesCount";
            txtDrugAlternatesCount.paddedLength = 0;
            txtDrugAlternatesCount.Size = new System.Drawing.Size(100, 20);
            txtDrugAlternatesCount.TabIndex = 8;
            // 
            // txtDrugCount
            // 
            txtDrugCount.allowDecimals = false;
            txtDrugCount.Location = new System.Drawing.Point(128, 73);
            txtDrugCount.Name = "txtDrugCount";
            txtDrugCount.paddedLength = 0;
            txtDrugCount.Size = new System.Drawing.Size(100, 20);
            txtDrugCount.TabIndex = 7;
            // 
            // txtDrugRate
            // 
            txtDrugRate.allowDecimals = false;
            txtDrugRate.Location = new System.Drawing.Point(128, 47);
            txtDrugRate.Name = "txtDrugRate";
            txtDrugRate.paddedLength = 0;
            txtDrugRate.Size = new System.Drawing.Size(100, 20);
            txtDrugRate.TabIndex = 6;
            // 
            // ddlDrugType
            // 
            ddlDrugType.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            ddlDrugType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlDrugType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlDrugType.FormattingEnabled = true;
            ddlDrugType.Location = new System.Drawing.Point(46, 19);
            ddlDrugType.Name = "ddlDrugType";
            ddlDrugType.Size = new System.Drawing.Size(182, 21);
            ddlDrugType.Strict = true;
            ddlDrugType.TabIndex = 4;
            // 
            // ddlProfile
            // 
            ddlProfile.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            ddlProfile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlProfile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlProfile.FormattingEnabled = true;
            ddlProfile.Location = new System.Drawing.Point(51, 6);
            ddlProfile.Name = "ddlProfile";
            ddlProfile.Size = new System.Drawing.Size(366, 21);
            ddlProfile.Strict = true;
            ddlProfile.TabIndex = 0;
            // 
            // DrugSelectionTest
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0F, 13.0F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(536, 298);
            Controls.Add(TabControl1);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "DrugSelectionTest";
            Text = "Drug Selection Test";
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage1.PerformLayout();
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            GroupBox3.ResumeLayout(false);
            GroupBox3.PerformLayout();
            GroupBox2.ResumeLayout(false);
            GroupBox2.PerformLayout();
            TabPage2.ResumeLayout(false);
            TabPage2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)gvPool).EndInit();
            TabPage3.ResumeLayout(false);
            TabPage3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)gvSelection).EndInit();
            ResumeLayout(false);
        }

        private System.Windows.Forms.Button _btnLoadProfile;
        private System.Windows.Forms.Button _btnRefreshPool;
        private System.Windows.Forms.Button _btnRefreshSelection;

        internal virtual System.Windows.Forms.TabControl TabControl1 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage1 { get; set; }
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual HintedComboBox ddlProfile { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage2 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage3 { get; set; }

        internal virtual System.Windows.Forms.Button btnLoadProfile
        {
            get
            {
                return _btnLoadProfile;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_Click = new EventHandler((sender, e) => btnLoadProfile_Click());
                if (_btnLoadProfile is object)
                {
                    _btnLoadProfile.Click -= withEventsField_Click;
                }

                _btnLoadProfile = value;
                if (_btnLoadProfile is object)
                {
                    _btnLoadProfile.Click += withEventsField_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.GroupBox GroupBox1 { get; set; }
        internal virtual System.Windows.Forms.GroupBox GroupBox2 { get; set; }
        internal virtual System.Windows.Forms.Label Label7 { get; set; }
        internal virtual System.Windows.Forms.Label Label6 { get; set; }
        internal virtual System.Windows.Forms.Label Label5 { get; set; }
        internal virtual NumericTextbox txtDrugAlternatesCount { get; set; }
        internal virtual NumericTextbox txtDrugCount { get; set; }
        internal virtual NumericTextbox txtDrugRate { get; set; }
        internal virtual System.Windows.Forms.Label Label4 { get; set; }
        internal virtual HintedComboBox ddlDrugType { get; set; }
        internal virtual System.Windows.Forms.Label Label3 { get; set; }
        internal virtual System.Windows.Forms.DateTimePicker dtDueDate { get; set; }
        internal virtual System.Windows.Forms.Label Label2 { get; set; }
        internal virtual System.Windows.Forms.DateTimePicker dtTestDate { get; set; }
        internal virtual System.Windows.Forms.GroupBox GroupBox3 { get; set; }
        internal virtual System.Windows.Forms.Label Label8 { get; set; }
        internal virtual System.Windows.Forms.Label Label9 { get; set; }
        internal virtual System.Windows.Forms.Label Label10 { get; set; }
        internal virtual NumericTextbox txtAlcoholAlternatesCount { get; set; }
        internal virtual NumericTextbox txtAlcoholCount { get; set; }
        internal virtual NumericTextbox txtAlcoholRate { get; set; }
        internal virtual System.Windows.Forms.Label Label11 { get; set; }
        internal virtual HintedComboBox ddlAlcoholType { get; set; }
        internal virtual System.Windows.Forms.Label Label12 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtPoolSize { get; set; }
        internal virtual System.Windows.Forms.DataGridView gvPool { get; set; }

        internal virtual System.Windows.Forms.Button btnRefreshPool
        {
            get
            {
                return _btnRefreshPool;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_Click = new EventHandler((sender, e) => btnRefreshPool_Click());
                if (_btnRefreshPool is object)
                {
                    _btnRefreshPool.Click -= withEventsField_Click;
                }

                _btnRefreshPool = value;
                if (_btnRefreshPool is object)
                {
                    _btnRefreshPool.Click += withEventsField_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label13 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtCurrentPoolSize { get; set; }
        internal virtual System.Windows.Forms.DataGridView gvSelection { get; set; }
        internal virtual System.Windows.Forms.Label Label17 { get; set; }
        internal virtual System.Windows.Forms.Label Label16 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSelectionAlcoholAlternates { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSelectionAlcoholCount { get; set; }
        internal virtual System.Windows.Forms.Label Label15 { get; set; }
        internal virtual System.Windows.Forms.Label Label14 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSelectionDrugAlternates { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSelectionDrugCount { get; set; }

        internal virtual System.Windows.Forms.Button btnRefreshSelection
        {
            get
            {
                return _btnRefreshSelection;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEventsField_Click = new EventHandler((sender, e) => btnRefreshSelection_Click());
                if (_btnRefreshSelection is object)
                {
                    _btnRefreshSelection.Click -= withEventsField_Click;
                }

                _btnRefreshSelection = value;
                if (_btnRefreshSelection is object)
                {
                    _btnRefreshSelection.Click += withEventsField_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column6 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column7 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn ID { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column8 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column1 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column2 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column3 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column4 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column9 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column10 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column11 { get; set; }
        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn Column5 { get; set; }
    }
}
