using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class HoursOfService_old : System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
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
        private Bitmap memoryImage;

        internal HintedComboBox ddlContract;
        internal CheckBox chkActiveContracts;
        internal Label Label1;
        internal Button btnPrevious;
        internal Button btnNext;
        internal DateTimePicker dtJump;
        internal Label Label2;
        internal Button btnGo;
        internal GroupBox GroupBox1;
        internal Label Label3;
        internal CheckBox chkError10;
        internal CheckBox chkError9;
        internal CheckBox chkError8;
        internal CheckBox chkError7;
        internal CheckBox chkError6;
        internal CheckBox chkError5;
        internal CheckBox chkError4;
        internal CheckBox chkError3;
        internal CheckBox chkGood;
        internal Button btnUpdate;
        internal CheckBox chkError2;
        internal CheckBox chkError1;
        internal CheckBox chkActiveDrivers;
        internal DateTimePicker dtStart;
        internal DateTimePicker dtEnd;
        internal Label Label4;
        internal Label Label5;
        internal Button btnPrintErrors;
        internal Button btnPrint;
        internal Button btnExit;
        internal Button btnMax;
        internal DataGridView gvDrivers;
        internal Label Label6;
        internal TextBox txtLocation;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(HoursOfService_old));
            chkActiveContracts = new CheckBox();
            chkActiveContracts.CheckedChanged += new System.EventHandler(chkActiveContracts_CheckedChanged);
            Label1 = new Label();
            btnPrevious = new Button();
            btnPrevious.Click += new System.EventHandler(btnPrevious_Click);
            btnNext = new Button();
            btnNext.Click += new System.EventHandler(btnNext_Click);
            dtJump = new DateTimePicker();
            Label2 = new Label();
            btnGo = new Button();
            btnGo.Click += new System.EventHandler(btnGo_Click);
            GroupBox1 = new GroupBox();
            Label6 = new Label();
            txtLocation = new TextBox();
            Label3 = new Label();
            chkError10 = new CheckBox();
            chkError10.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError9 = new CheckBox();
            chkError9.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError8 = new CheckBox();
            chkError8.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError7 = new CheckBox();
            chkError7.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError6 = new CheckBox();
            chkError6.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError5 = new CheckBox();
            chkError5.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError4 = new CheckBox();
            chkError4.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError3 = new CheckBox();
            chkError3.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkGood = new CheckBox();
            chkGood.CheckedChanged += new System.EventHandler(chkGood_CheckedChanged);
            btnUpdate = new Button();
            btnUpdate.Click += new System.EventHandler(btnUpdate_Click);
            chkError2 = new CheckBox();
            chkError2.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkError1 = new CheckBox();
            chkError1.CheckedChanged += new System.EventHandler(chkError_CheckedChanged);
            chkActiveDrivers = new CheckBox();
            dtStart = new DateTimePicker();
            dtEnd = new DateTimePicker();
            Label4 = new Label();
            Label5 = new Label();
            btnPrintErrors = new Button();
            btnPrintErrors.Click += new System.EventHandler(btnPrintErrors_Click);
            btnPrint = new Button();
            btnPrint.Click += new System.EventHandler(btnPrint_Click);
            btnExit = new Button();
            btnExit.Click += new System.EventHandler(btnExit_Click);
            btnMax = new Button();
            btnMax.Click += new System.EventHandler(btnMax_Click);
            gvDrivers = new DataGridView();
            gvDrivers.Scroll += new ScrollEventHandler(gvDrivers_Scroll);
            colId = new DataGridViewTextBoxColumn();
            colDriver = new DataGridViewTextBoxColumn();
            colHireTerm = new DataGridViewTextBoxColumn();
            colHOS = new DataGridViewTextBoxColumn();
            container = new SplitContainer();
            schedule = new LogBook();
            schedule.CellClicked += new LogBook.CellClickedEventHandler(schedule_CellClicked);
            schedule.VerticalScroll += new LogBook.VerticalScrollEventHandler(schedule_VerticalScroll);
            printerDocument = new System.Drawing.Printing.PrintDocument();
            printerDocument.PrintPage += new System.Drawing.Printing.PrintPageEventHandler(printer_PrintPage);
            printerPreview = new PrintPreviewDialog();
            ddlContract = new HintedComboBox();

            GroupBox1.SuspendLayout();
            ((ISupportInitialize)gvDrivers).BeginInit();
            ((ISupportInitialize)container).BeginInit();
            container.Panel1.SuspendLayout();
            container.Panel2.SuspendLayout();
            container.SuspendLayout();

            SuspendLayout();

            // 
            // chkActiveContracts
            // 
            chkActiveContracts.AutoSize = true;
            chkActiveContracts.Location = new System.Drawing.Point(322, 14);
            chkActiveContracts.Name = "chkActiveContracts";
            chkActiveContracts.Size = new System.Drawing.Size(80, 17);
            chkActiveContracts.TabIndex = 1;
            chkActiveContracts.Text = "Active Only";
            chkActiveContracts.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(50, 13);
            Label1.TabIndex = 2;
            Label1.Text = "Contract:";
            // 
            // btnPrevious
            // 
            btnPrevious.Location = new System.Drawing.Point(408, 10);
            btnPrevious.Name = "btnPrevious";
            btnPrevious.Size = new System.Drawing.Size(23, 23);
            btnPrevious.TabIndex = 3;
            btnPrevious.UseVisualStyleBackColor = true;
            // 
            // btnNext
            // 
            btnNext.Location = new System.Drawing.Point(437, 10);
            btnNext.Name = "btnNext";
            btnNext.Size = new System.Drawing.Size(23, 23);
            btnNext.TabIndex = 4;
            btnNext.UseVisualStyleBackColor = true;
            // 
            // dtJump
            // 
            dtJump.Format = DateTimePickerFormat.Short;
            dtJump.Location = new System.Drawing.Point(523, 12);
            dtJump.Name = "dtJump";
            dtJump.Size = new System.Drawing.Size(100, 20);
            dtJump.TabIndex = 5;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(469, 15);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(51, 13);
            Label2.TabIndex = 6;
            Label2.Text = "Jump To:";
            // 
            // btnGo
            // 
            btnGo.Location = new System.Drawing.Point(629, 10);
            btnGo.Name = "btnGo";
            btnGo.Size = new System.Drawing.Size(32, 23);
            btnGo.TabIndex = 7;
            btnGo.Text = "Go";
            btnGo.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(Label6);
            GroupBox1.Controls.Add(txtLocation);
            GroupBox1.Controls.Add(Label3);
            GroupBox1.Controls.Add(chkError10);
            GroupBox1.Controls.Add(chkError9);
            GroupBox1.Controls.Add(chkError8);
            GroupBox1.Controls.Add(chkError7);
            GroupBox1.Controls.Add(chkError6);
            GroupBox1.Controls.Add(chkError5);
            GroupBox1.Controls.Add(chkError4);
            GroupBox1.Controls.Add(chkError3);
            GroupBox1.Controls.Add(chkGood);
            GroupBox1.Controls.Add(btnUpdate);
            GroupBox1.Controls.Add(chkError2);
            GroupBox1.Controls.Add(chkError1);
            GroupBox1.Location = new System.Drawing.Point(12, 39);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(701, 69);
            GroupBox1.TabIndex = 8;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Status";
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new System.Drawing.Point(592, 20);
            Label6.Name = "Label6";
            Label6.Size = new System.Drawing.Size(51, 13);
            Label6.TabIndex = 14;
            Label6.Text = "Location:";
            // 
            // txtLocation
            // 
            txtLocation.Location = new System.Drawing.Point(595, 40);
            txtLocation.Name = "txtLocation";
            txtLocation.Size = new System.Drawing.Size(100, 20);
            txtLocation.TabIndex = 13;
            // 
            // Label3
            // 
            Label3.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            Label3.BorderStyle = BorderStyle.Fixed3D;
            Label3.Location = new System.Drawing.Point(87, 10);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(2, 56);
            Label3.TabIndex = 12;
            // 
            // chkError10
            // 
            chkError10.AutoSize = true;
            chkError10.Location = new System.Drawing.Point(495, 42);
            chkError10.Name = "chkError10";
            chkError10.Size = new System.Drawing.Size(87, 17);
            chkError10.TabIndex = 11;
            chkError10.Text = "CheckBox11";
            chkError10.UseVisualStyleBackColor = true;
            // 
            // chkError9
            // 
            chkError9.AutoSize = true;
            chkError9.Location = new System.Drawing.Point(495, 19);
            chkError9.Name = "chkError9";
            chkError9.Size = new System.Drawing.Size(87, 17);
            chkError9.TabIndex = 10;
            chkError9.Text = "CheckBox10";
            chkError9.UseVisualStyleBackColor = true;
            // 
            // chkError8
            // 
            chkError8.AutoSize = true;
            chkError8.Location = new System.Drawing.Point(395, 42);
            chkError8.Name = "chkError8";
            chkError8.Size = new System.Drawing.Size(81, 17);
            chkError8.TabIndex = 9;
            chkError8.Text = "CheckBox9";
            chkError8.UseVisualStyleBackColor = true;
            // 
            // chkError7
            // 
            chkError7.AutoSize = true;
            chkError7.Location = new System.Drawing.Point(395, 19);
            chkError7.Name = "chkError7";
            chkError7.Size = new System.Drawing.Size(81, 17);
            chkError7.TabIndex = 8;
            chkError7.Text = "CheckBox8";
            chkError7.UseVisualStyleBackColor = true;
            // 
            // chkError6
            // 
            chkError6.AutoSize = true;
            chkError6.Location = new System.Drawing.Point(295, 42);
            chkError6.Name = "chkError6";
            chkError6.Size = new System.Drawing.Size(81, 17);
            chkError6.TabIndex = 7;
            chkError6.Text = "CheckBox7";
            chkError6.UseVisualStyleBackColor = true;
            // 
            // chkError5
            // 
            chkError5.AutoSize = true;
            chkError5.Location = new System.Drawing.Point(295, 19);
            chkError5.Name = "chkError5";
            chkError5.Size = new System.Drawing.Size(81, 17);
            chkError5.TabIndex = 6;
            chkError5.Text = "CheckBox6";
            chkError5.UseVisualStyleBackColor = true;
            // 
            // chkError4
            // 
            chkError4.AutoSize = true;
            chkError4.Location = new System.Drawing.Point(195, 42);
            chkError4.Name = "chkError4";
            chkError4.Size = new System.Drawing.Size(81, 17);
            chkError4.TabIndex = 5;
            chkError4.Text = "CheckBox5";
            chkError4.UseVisualStyleBackColor = true;
            // 
            // chkError3
            // 
            chkError3.AutoSize = true;
            chkError3.Location = new System.Drawing.Point(195, 19);
            chkError3.Name = "chkError3";
            chkError3.Size = new System.Drawing.Size(81, 17);
            chkError3.TabIndex = 4;
            chkError3.Text = "CheckBox4";
            chkError3.UseVisualStyleBackColor = true;
            // 
            // chkGood
            // 
            chkGood.AutoSize = true;
            chkGood.Location = new System.Drawing.Point(6, 19);
            chkGood.Name = "chkGood";
            chkGood.Size = new System.Drawing.Size(66, 17);
            chkGood.TabIndex = 0;
            chkGood.Text = "All Good";
            chkGood.UseVisualStyleBackColor = true;
            // 
            // btnUpdate
            // 
            btnUpdate.Location = new System.Drawing.Point(6, 42);
            btnUpdate.Name = "btnUpdate";
            btnUpdate.Size = new System.Drawing.Size(75, 23);
            btnUpdate.TabIndex = 1;
            btnUpdate.Text = "Update";
            btnUpdate.UseVisualStyleBackColor = true;
            // 
            // chkError2
            // 
            chkError2.AutoSize = true;
            chkError2.Location = new System.Drawing.Point(95, 42);
            chkError2.Name = "chkError2";
            chkError2.Size = new System.Drawing.Size(81, 17);
            chkError2.TabIndex = 3;
            chkError2.Text = "CheckBox3";
            chkError2.UseVisualStyleBackColor = true;
            // 
            // chkError1
            // 
            chkError1.AutoSize = true;
            chkError1.Location = new System.Drawing.Point(95, 19);
            chkError1.Name = "chkError1";
            chkError1.Size = new System.Drawing.Size(87, 17);
            chkError1.TabIndex = 2;
            chkError1.Text = "Some Error 1";
            chkError1.UseVisualStyleBackColor = true;
            // 
            // chkActiveDrivers
            // 
            chkActiveDrivers.AutoSize = true;
            chkActiveDrivers.Checked = true;
            chkActiveDrivers.CheckState = CheckState.Checked;
            chkActiveDrivers.Location = new System.Drawing.Point(719, 58);
            chkActiveDrivers.Name = "chkActiveDrivers";
            chkActiveDrivers.Size = new System.Drawing.Size(116, 17);
            chkActiveDrivers.TabIndex = 9;
            chkActiveDrivers.Text = "Active Drivers Only";
            chkActiveDrivers.UseVisualStyleBackColor = true;
            // 
            // dtStart
            // 
            dtStart.Format = DateTimePickerFormat.Short;
            dtStart.Location = new System.Drawing.Point(879, 56);
            dtStart.Name = "dtStart";
            dtStart.Size = new System.Drawing.Size(100, 20);
            dtStart.TabIndex = 10;
            // 
            // dtEnd
            // 
            dtEnd.Format = DateTimePickerFormat.Short;
            dtEnd.Location = new System.Drawing.Point(879, 82);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new System.Drawing.Size(100, 20);
            dtEnd.TabIndex = 11;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(844, 59);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(32, 13);
            Label4.TabIndex = 12;
            Label4.Text = "Start:";
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(847, 86);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(29, 13);
            Label5.TabIndex = 13;
            Label5.Text = "End:";
            // 
            // btnPrintErrors
            // 
            btnPrintErrors.Location = new System.Drawing.Point(985, 54);
            btnPrintErrors.Name = "btnPrintErrors";
            btnPrintErrors.Size = new System.Drawing.Size(75, 23);
            btnPrintErrors.TabIndex = 14;
            btnPrintErrors.Text = "Print Errors";
            btnPrintErrors.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnPrint.Location = new System.Drawing.Point(822, 12);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 19;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(903, 12);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 20;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnMax
            // 
            btnMax.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btnMax.Location = new System.Drawing.Point(984, 12);
            btnMax.Name = "btnMax";
            btnMax.Size = new System.Drawing.Size(75, 23);
            btnMax.TabIndex = 21;
            btnMax.Text = "Max";
            btnMax.UseVisualStyleBackColor = true;
            // 
            // gvDrivers
            // 
            gvDrivers.AllowUserToAddRows = false;
            gvDrivers.AllowUserToDeleteRows = false;
            gvDrivers.AllowUserToResizeRows = false;
            gvDrivers.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvDrivers.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            gvDrivers.BackgroundColor = System.Drawing.Color.White;
            var _with1 = gvDrivers;
            var _with2 = new DataGridViewCellStyle();
            _with2.Alignment = DataGridViewContentAlignment.MiddleLeft;
            _with2.BackColor = System.Drawing.SystemColors.Control;
            _with2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0));
            _with2.ForeColor = System.Drawing.SystemColors.WindowText;
            _with2.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            _with2.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            _with2.WrapMode = DataGridViewTriState.False;
            _with1.ColumnHeadersDefaultCellStyle = _with2;
            _with1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            _with1.Columns.AddRange(new DataGridViewColumn[] {
            this.colId,
            this.colDriver,
            this.colHireTerm,
            this.colHOS});
            _with1.Location = new System.Drawing.Point(0, 41);
            _with1.Name = "gvDrivers";
            _with1.ReadOnly = true;
            _with1.RowHeadersVisible = false;
            _with1.ScrollBars = ScrollBars.None;
            _with1.Size = new System.Drawing.Size(349, 298);
            _with1.TabIndex = 18;
            // 
            // colId
            // 
            colId.HeaderText = "ID";
            colId.Name = "colId";
            colId.ReadOnly = true;
            // 
            // colDriver
            // 
            colDriver.HeaderText = "Driver";
            colDriver.Name = "colDriver";
            colDriver.ReadOnly = true;
            // 
            // colHireTerm
            // 
            colHireTerm.HeaderText = "Hire - Term";
            colHireTerm.Name = "colHireTerm";
            colHireTerm.ReadOnly = true;
            // 
            // colHOS
            // 
            colHOS.HeaderText = "HOS/Log";
            colHOS.Name = "colHOS";
            colHOS.ReadOnly = true;
            // 
            // container
            // 
            container.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            container.Location = new System.Drawing.Point(12, 114);
            container.Name = "container";
            // 
            // container.Panel1
            // 
            container.Panel1.Controls.Add(gvDrivers);
            // 
            // container.Panel2
            // 
            container.Panel2.AutoScroll = true;
            container.Panel2.Controls.Add(schedule);
            container.Size = new System.Drawing.Size(1047, 355);
            container.SplitterDistance = 349;
            container.TabIndex = 22;
            // 
            // schedule
            // 
            schedule.BorderStyle = BorderStyle.FixedSingle;
            schedule.Dock = DockStyle.Fill;
            schedule.Location = new System.Drawing.Point(0, 0);
            schedule.Name = "schedule";
            schedule.Size = new System.Drawing.Size(694, 355);
            schedule.TabIndex = 0;
            // 
            // printerPreview
            // 
            printerPreview.AutoScrollMargin = new System.Drawing.Size(0, 0);
            printerPreview.AutoScrollMinSize = new System.Drawing.Size(0, 0);
            printerPreview.ClientSize = new System.Drawing.Size(400, 300);
            printerPreview.Document = printerDocument;
            printerPreview.Enabled = true;
            printerPreview.Icon = (System.Drawing.Icon)resources.GetObject("printerPreview.Icon");
            printerPreview.Name = "printerPreview";
            printerPreview.Visible = false;
            // 
            // ddlContract
            // 
            ddlContract.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlContract.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlContract.FormattingEnabled = true;
            ddlContract.Location = new System.Drawing.Point(68, 12);
            ddlContract.Name = "ddlContract";
            ddlContract.Size = new System.Drawing.Size(248, 21);
            ddlContract.Strict = true;
            ddlContract.TabIndex = 0;

            // 
            // HoursOfService_old
            // 
            AutoScaleMode = AutoScaleMode.None;
            ClientSize = new System.Drawing.Size(1071, 481);
            Controls.Add(container);
            Controls.Add(btnMax);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(btnPrintErrors);
            Controls.Add(Label5);
            Controls.Add(Label4);
            Controls.Add(dtEnd);
            Controls.Add(dtStart);
            Controls.Add(chkActiveDrivers);
            Controls.Add(GroupBox1);
            Controls.Add(btnGo);
            Controls.Add(Label2);
            Controls.Add(dtJump);
            Controls.Add(btnNext);
            Controls.Add(btnPrevious);
            Controls.Add(Label1);
            Controls.Add(chkActiveContracts);
            Controls.Add(ddlContract);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MinimumSize = new System.Drawing.Size(1087, 520);
            Name = "HoursOfService";
            Text = "Hours Of Service";

            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            ((ISupportInitialize)gvDrivers).EndInit();
            container.Panel1.ResumeLayout(false);
            container.Panel2.ResumeLayout(false);
            ((ISupportInitialize)container).EndInit();
            container.ResumeLayout(false);

            ResumeLayout(false);
            PerformLayout();
        }
    }
}
