using System;
using System.Drawing.Printing;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class HoursOfService : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var colDriver_DefaultCellStyle = new System.Windows.Forms.DataGridViewCellStyle();
            var colHireTerm_DefaultCellStyle = new System.Windows.Forms.DataGridViewCellStyle();
            var colLog_DefaultCellStyle = new System.Windows.Forms.DataGridViewCellStyle();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(HoursOfService));
            this.ddlContract = new HintedComboBox();
            this.chkActiveContracts = new System.Windows.Forms.CheckBox();
            this.btnPrevious = new System.Windows.Forms.Button();
            this.btnNext = new System.Windows.Forms.Button();
            this.Label1 = new System.Windows.Forms.Label();
            this.dtCurrent = new System.Windows.Forms.DateTimePicker();
            this.btnPrintHOS = new System.Windows.Forms.Button();
            this.btnExit = new System.Windows.Forms.Button();
            this.btnMax = new System.Windows.Forms.Button();
            this.GroupBox1 = new System.Windows.Forms.GroupBox();
            this.lblDifferent = new System.Windows.Forms.Label();
            this.txtLocation = new System.Windows.Forms.TextBox();
            this.Label3 = new System.Windows.Forms.Label();
            this.chkError10 = new System.Windows.Forms.CheckBox();
            this.chkError9 = new System.Windows.Forms.CheckBox();
            this.chkError8 = new System.Windows.Forms.CheckBox();
            this.chkError7 = new System.Windows.Forms.CheckBox();
            this.chkError6 = new System.Windows.Forms.CheckBox();
            this.chkError5 = new System.Windows.Forms.CheckBox();
            this.chkError4 = new System.Windows.Forms.CheckBox();
            this.chkError3 = new System.Windows.Forms.CheckBox();
            this.chkError2 = new System.Windows.Forms.CheckBox();
            this.chkError1 = new System.Windows.Forms.CheckBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.btnUpdate = new System.Windows.Forms.Button();
            this.chkAllGood = new System.Windows.Forms.CheckBox();
            this.chkActiveDrivers = new System.Windows.Forms.CheckBox();
            this.btnPrintErrors = new System.Windows.Forms.Button();
            this.Label5 = new System.Windows.Forms.Label();
            this.dtReportEnd = new System.Windows.Forms.DateTimePicker();
            this.dtReportStart = new System.Windows.Forms.DateTimePicker();
            this.Label4 = new System.Windows.Forms.Label();
            this.gvSchedule = new System.Windows.Forms.DataGridView();
            this.colDriver = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colHireTerm = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colLog = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay0 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay12 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay13 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay14 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay15 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay16 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay17 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay18 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay19 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay20 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay21 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay22 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay23 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay24 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay25 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay26 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay27 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay28 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay29 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.colDay30 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.printerDocument = new System.Drawing.Printing.PrintDocument();
            this.printerPreview = new System.Windows.Forms.PrintPreviewDialog();
            this.GroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.gvSchedule).BeginInit();
            this.SuspendLayout();
            // 
            // ddlContract
            // 
            this.ddlContract.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.ddlContract.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.ddlContract.FormattingEnabled = true;
            this.ddlContract.Location = new System.Drawing.Point(68, 14);
            this.ddlContract.Name = "ddlContract";
            this.ddlContract.Size = new System.Drawing.Size(240, 21);
            this.ddlContract.Strict = true;
            this.ddlContract.TabIndex = 0;
            // 
            // chkActiveContracts
            // 
            this.chkActiveContracts.AutoSize = true;
            this.chkActiveContracts.Location = new System.Drawing.Point(314, 16);
            this.chkActiveContracts.Name = "chkActiveContracts";
            this.chkActiveContracts.Size = new System.Drawing.Size(80, 17);
            this.chkActiveContracts.TabIndex = 1;
            this.chkActiveContracts.Text = "Active Only";
            this.chkActiveContracts.UseVisualStyleBackColor = true;
            // 
            // btnPrevious
            // 
            this.btnPrevious.Location = new System.Drawing.Point(406, 12);
            this.btnPrevious.Name = "btnPrevious";
            this.btnPrevious.Size = new System.Drawing.Size(23, 23);
            this.btnPrevious.TabIndex = 5;
            this.btnPrevious.UseVisualStyleBackColor = true;
            // 
            // btnNext
            // 
            this.btnNext.Location = new System.Drawing.Point(541, 12);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new System.Drawing.Size(23, 23);
            this.btnNext.TabIndex = 7;
            this.btnNext.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(12, 17);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(50, 13);
            this.Label1.TabIndex = 6;
            this.Label1.Text = "Contract:";
            // 
            // dtCurrent
            // 
            this.dtCurrent.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtCurrent.Location = new System.Drawing.Point(435, 14);
            this.dtCurrent.Name = "dtCurrent";
            this.dtCurrent.Size = new System.Drawing.Size(100, 20);
            this.dtCurrent.TabIndex = 6;
            // 
            // btnPrintHOS
            // 
            this.btnPrintHOS.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.btnPrintHOS.Location = new System.Drawing.Point(592, 12);
            this.btnPrintHOS.Name = "btnPrintHOS";
            this.btnPrintHOS.Size = new System.Drawing.Size(75, 23);
            this.btnPrintHOS.TabIndex = 8;
            this.btnPrintHOS.Text = "Print";
            this.btnPrintHOS.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            this.btnExit.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.btnExit.Location = new System.Drawing.Point(673, 12);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(75, 23);
            this.btnExit.TabIndex = 9;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            // 
            // btnMax
            // 
            this.btnMax.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.btnMax.Location = new System.Drawing.Point(754, 12);
            this.btnMax.Name = "btnMax";
            this.btnMax.Size = new System.Drawing.Size(75, 23);
            this.btnMax.TabIndex = 10;
            this.btnMax.Text = "Max";
            this.btnMax.UseVisualStyleBackColor = true;
            // 
            // GroupBox1
            // 
            this.GroupBox1.Controls.Add(this.lblDifferent);
            this.GroupBox1.Controls.Add(this.txtLocation);
            this.GroupBox1.Controls.Add(this.Label3);
            this.GroupBox1.Controls.Add(this.chkError10);
            this.GroupBox1.Controls.Add(this.chkError9);
            this.GroupBox1.Controls.Add(this.chkError8);
            this.GroupBox1.Controls.Add(this.chkError7);
            this.GroupBox1.Controls.Add(this.chkError6);
            this.GroupBox1.Controls.Add(this.chkError5);
            this.GroupBox1.Controls.Add(this.chkError4);
            this.GroupBox1.Controls.Add(this.chkError3);
            this.GroupBox1.Controls.Add(this.chkError2);
            this.GroupBox1.Controls.Add(this.chkError1);
            this.GroupBox1.Controls.Add(this.Label2);
            this.GroupBox1.Controls.Add(this.btnUpdate);
            this.GroupBox1.Controls.Add(this.chkAllGood);
            this.GroupBox1.Location = new System.Drawing.Point(12, 41);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(588, 91);
            this.GroupBox1.TabIndex = 11;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Status";
            // 
            // lblDifferent
            // 
            this.lblDifferent.AutoSize = true;
            this.lblDifferent.ForeColor = System.Drawing.Color.Crimson;
            this.lblDifferent.Location = new System.Drawing.Point(307, 68);
            this.lblDifferent.Name = "lblDifferent";
            this.lblDifferent.Size = new System.Drawing.Size(223, 13);
            this.lblDifferent.TabIndex = 15;
            this.lblDifferent.Text = "Locations are different and will be overwritten.";
            this.lblDifferent.Visible = false;
            // 
            // txtLocation
            // 
            this.txtLocation.Location = new System.Drawing.Point(151, 65);
            this.txtLocation.Name = "txtLocation";
            this.txtLocation.Size = new System.Drawing.Size(150, 20);
            this.txtLocation.TabIndex = 14;
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(94, 68);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(51, 13);
            this.Label3.TabIndex = 13;
            this.Label3.Text = "Location:";
            // 
            // chkError10
            // 
            this.chkError10.AutoSize = true;
            this.chkError10.Location = new System.Drawing.Point(494, 42);
            this.chkError10.Name = "chkError10";
            this.chkError10.Size = new System.Drawing.Size(87, 17);
            this.chkError10.TabIndex = 12;
            this.chkError10.Text = "CheckBox12";
            this.chkError10.UseVisualStyleBackColor = true;
            // 
            // chkError9
            // 
            this.chkError9.AutoSize = true;
            this.chkError9.Location = new System.Drawing.Point(494, 19);
            this.chkError9.Name = "chkError9";
            this.chkError9.Size = new System.Drawing.Size(87, 17);
            this.chkError9.TabIndex = 11;
            this.chkError9.Text = "CheckBox11";
            this.chkError9.UseVisualStyleBackColor = true;
            // 
            // chkError8
            // 
            this.chkError8.AutoSize = true;
            this.chkError8.Location = new System.Drawing.Point(394, 42);
            this.chkError8.Name = "chkError8";
            this.chkError8.Size = new System.Drawing.Size(87, 17);
            this.chkError8.TabIndex = 10;
            this.chkError8.Text = "CheckBox10";
            this.chkError8.UseVisualStyleBackColor = true;
            // 
            // chkError7
            // 
            this.chkError7.AutoSize = true;
            this.chkError7.Location = new System.Drawing.Point(394, 19);
            this.chkError7.Name = "chkError7";
            this.chkError7.Size = new System.Drawing.Size(81, 17);
            this.chkError7.TabIndex = 9;
            this.chkError7.Text = "CheckBox9";
            this.chkError7.UseVisualStyleBackColor = true;
            // 
            // chkError6
            // 
            this.chkError6.AutoSize = true;
            this.chkError6.Location = new System.Drawing.Point(294, 42);
            this.chkError6.Name = "chkError6";
            this.chkError6.Size = new System.Drawing.Size(81, 17);
            this.chkError6.TabIndex = 8;
            this.chkError6.Text = "CheckBox8";
            this.chkError6.UseVisualStyleBackColor = true;
            // 
            // chkError5
            // 
            this.chkError5.AutoSize = true;
            this.chkError5.Location = new System.Drawing.Point(294, 19);
            this.chkError5.Name = "chkError5";
            this.chkError5.Size = new System.Drawing.Size(81, 17);
            this.chkError5.TabIndex = 7;
            this.chkError5.Text = "CheckBox7";
            this.chkError5.UseVisualStyleBackColor = true;
            // 
            // chkError4
            // 
            this.chkError4.AutoSize = true;
            this.chkError4.Location = new System.Drawing.Point(194, 42);
            this.chkError4.Name = "chkError4";
            this.chkError4.Size = new System.Drawing.Size(81, 17);
            this.chkError4.TabIndex = 6;
            this.chkError4.Text = "CheckBox6";
            this.chkError4.UseVisualStyleBackColor = true;
            // 
            // chkError3
            // 
            this.chkError3.AutoSize = true;
            this.chkError3.Location = new System.Drawing.Point(194, 19);
            this.chkError3.Name = "chkError3";
            this.chkError3.Size = new System.Drawing.Size(81, 17);
            this.chkError3.TabIndex = 5;
            this.chkError3.Text = "CheckBox5";
            this.chkError3.UseVisualStyleBackColor = true;
            // 
            // chkError2
            // 
            this.chkError2.AutoSize = true;
            this.chkError2.Location = new System.Drawing.Point(94, 42);
            this.chkError2.Name = "chkError2";
            this.chkError2.Size = new System.Drawing.Size(81, 17);
            this.chkError2.TabIndex = 4;
            this.chkError2.Text = "CheckBox4";
            this.chkError2.UseVisualStyleBackColor = true;
            // 
            // chkError1
            // 
            this.chkError1.AutoSize = true;
            this.chkError1.Location = new System.Drawing.Point(94, 19);
            this.chkError1.Name = "chkError1";
            this.chkError1.Size = new System.Drawing.Size(81, 17);
            this.chkError1.TabIndex = 3;
            this.chkError1.Text = "CheckBox3";
            this.chkError1.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            this.Label2.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            this.Label2.BackColor = System.Drawing.SystemColors.ControlLight;
            this.Label2.Location = new System.Drawing.Point(87, 10);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(1, 78);
            this.Label2.TabIndex = 2;
            // 
            // btnUpdate
            // 
            this.btnUpdate.Location = new System.Drawing.Point(6, 42);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new System.Drawing.Size(75, 43);
            this.btnUpdate.TabIndex = 1;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            // 
            // chkAllGood
            // 
            this.chkAllGood.AutoSize = true;
            this.chkAllGood.Location = new System.Drawing.Point(6, 19);
            this.chkAllGood.Name = "chkAllGood";
            this.chkAllGood.Size = new System.Drawing.Size(66, 17);
            this.chkAllGood.TabIndex = 0;
            this.chkAllGood.Text = "All Good";
            this.chkAllGood.UseVisualStyleBackColor = true;
            // 
            // chkActiveDrivers
            // 
            this.chkActiveDrivers.AutoSize = true;
            this.chkActiveDrivers.Checked = true;
            this.chkActiveDrivers.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkActiveDrivers.Location = new System.Drawing.Point(606, 115);
            this.chkActiveDrivers.Name = "chkActiveDrivers";
            this.chkActiveDrivers.Size = new System.Drawing.Size(116, 17);
            this.chkActiveDrivers.TabIndex = 12;
            this.chkActiveDrivers.Text = "Active Drivers Only";
            this.chkActiveDrivers.UseVisualStyleBackColor = true;
            // 
            // btnPrintErrors
            // 
            this.btnPrintErrors.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.btnPrintErrors.Location = new System.Drawing.Point(754, 109);
            this.btnPrintErrors.Name = "btnPrintErrors";
            this.btnPrintErrors.Size = new System.Drawing.Size(75, 23);
            this.btnPrintErrors.TabIndex = 10;
            this.btnPrintErrors.Text = "Print Errors";
            this.btnPrintErrors.UseVisualStyleBackColor = true;
            // 
            // Label5
            // 
            this.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(694, 80);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(29, 13);
            this.Label5.TabIndex = 9;
            this.Label5.Text = "End:";
            // 
            // dtReportEnd
            // 
            this.dtReportEnd.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.dtReportEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtReportEnd.Location = new System.Drawing.Point(729, 77);
            this.dtReportEnd.Name = "dtReportEnd";
            this.dtReportEnd.Size = new System.Drawing.Size(100, 20);
            this.dtReportEnd.TabIndex = 8;
            // 
            // dtReportStart
            // 
            this.dtReportStart.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.dtReportStart.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dtReportStart.Location = new System.Drawing.Point(729, 51);
            this.dtReportStart.Name = "dtReportStart";
            this.dtReportStart.Size = new System.Drawing.Size(100, 20);
            this.dtReportStart.TabIndex = 7;
            // 
            // Label4
            // 
            this.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(691, 54);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(32, 13);
            this.Label4.TabIndex = 0;
            this.Label4.Text = "Start:";
            // 
            // gvSchedule
            // 
            this.gvSchedule.AllowUserToAddRows = false;
            this.gvSchedule.AllowUserToDeleteRows = false;
            this.gvSchedule.AllowUserToResizeRows = false;
            this.gvSchedule.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            this.gvSchedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gvSchedule.ColumnHeadersVisible = false;
            this.gvSchedule.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] { this.colDriver, this.colHireTerm, this.colLog, this.colDay0, this.colDay1, this.colDay2, this.colDay3, this.colDay4, this.colDay5, this.colDay6, this.colDay7, this.colDay8, this.colDay9, this.colDay10, this.colDay11, this.colDay12, this.colDay13, this.colDay14, this.colDay15, this.colDay16, this.colDay17, this.colDay18, this.colDay19, this.colDay20, this.colDay21, this.colDay22, this.colDay23, this.colDay24, this.colDay25, this.colDay26, this.colDay27, this.colDay28, this.colDay29, this.colDay30 });
            this.gvSchedule.Location = new System.Drawing.Point(12, 138);
            this.gvSchedule.Name = "gvSchedule";
            this.gvSchedule.ReadOnly = true;
            this.gvSchedule.RowHeadersVisible = false;
            this.gvSchedule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect;
            this.gvSchedule.Size = new System.Drawing.Size(817, 355);
            this.gvSchedule.TabIndex = 14;
            // 
            // colDriver
            // 
            colDriver_DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control;
            this.colDriver.DefaultCellStyle = colDriver_DefaultCellStyle;
            this.colDriver.Frozen = true;
            this.colDriver.HeaderText = "";
            this.colDriver.Name = "colDriver";
            this.colDriver.ReadOnly = true;
            // 
            // colHireTerm
            // 
            colHireTerm_DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control;
            this.colHireTerm.DefaultCellStyle = colHireTerm_DefaultCellStyle;
            this.colHireTerm.Frozen = true;
            this.colHireTerm.HeaderText = "";
            this.colHireTerm.Name = "colHireTerm";
            this.colHireTerm.ReadOnly = true;
            // 
            // colLog
            // 
            colLog_DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control;
            this.colLog.DefaultCellStyle = colLog_DefaultCellStyle;
            this.colLog.Frozen = true;
            this.colLog.HeaderText = "";
            this.colLog.Name = "colLog";
            this.colLog.ReadOnly = true;
            // 
            // colDay0
            // 
            this.colDay0.HeaderText = "colDay0";
            this.colDay0.Name = "colDay0";
            this.colDay0.ReadOnly = true;
            // 
            // colDay1
            // 
            this.colDay1.HeaderText = "colDay1";
            this.colDay1.Name = "colDay1";
            this.colDay1.ReadOnly = true;
            // 
            // colDay2
            // 
            this.colDay2.HeaderText = "colDay2";
            this.colDay2.Name = "colDay2";
            this.colDay2.ReadOnly = true;
            // 
            // colDay3
            // 
            this.colDay3.HeaderText = "colDay3";
            this.colDay3.Name = "colDay3";
            this.colDay3.ReadOnly = true;
            // 
            // colDay4
            // 
            this.colDay4.HeaderText = "colDay4";
            this.colDay4.Name = "colDay4";
            this.colDay4.ReadOnly = true;
            // 
            // colDay5
            // 
            this.colDay5.HeaderText = "colDay5";
            this.colDay5.Name = "colDay5";
            this.colDay5.ReadOnly = true;
            // 
            // colDay6
            // 
            this.colDay6.HeaderText = "colDay6";
            this.colDay6.Name = "colDay6";
            this.colDay6.ReadOnly = true;
            // 
            // colDay7
            // 
            this.colDay7.HeaderText = "colDay7";
            this.colDay7.Name = "colDay7";
            this.colDay7.ReadOnly = true;
            // 
            // colDay8
            // 
            this.colDay8.HeaderText = "colDay8";
            this.colDay8.Name = "colDay8";
            this.colDay8.ReadOnly = true;
            // 
            // colDay9
            // 
            this.colDay9.HeaderText = "colDay9";
            this.colDay9.Name = "colDay9";
            this.colDay9.ReadOnly = true;
            // 
            // colDay10
            // 
            this.colDay10.HeaderText = "colDay10";
            this.colDay10.Name = "colDay10";
            this.colDay10.ReadOnly = true;
            // 
            // colDay11
            // 
            this.colDay11.HeaderText = "colDay11";
            this.colDay11.Name = "colDay11";
            this.colDay11.ReadOnly = true;
            // 
            // colDay12
            // 
            this.colDay12.HeaderText = "colDay12";
            this.colDay12.Name = "colDay12";
            this.colDay12.ReadOnly = true;
            // 
            // colDay13
            // 
            this.colDay13.HeaderText = "colDay13";
            this.colDay13.Name = "colDay13";
            this.colDay13.ReadOnly = true;
            // 
            // colDay14
            // 
            this.colDay14.HeaderText = "colDay14";
            this.colDay14.Name = "colDay14";
            this.colDay14.ReadOnly = true;
            // 
            // colDay15
            // 
            this.colDay15.HeaderText = "colDay15";
            this.colDay15.Name = "colDay15";
            this.colDay15.ReadOnly = true;
            // 
            // colDay16
            // 
            this.colDay16.HeaderText = "colDay16";
            this.colDay16.Name = "colDay16";
            this.colDay16.ReadOnly = true;
            // 
            // colDay17
            // 
            this.colDay17.HeaderText = "colDay17";
            this.colDay17.Name = "colDay17";
            this.colDay17.ReadOnly = true;
            // 
            // colDay18
            // 
            this.colDay18.HeaderText = "colDay18";
            this.colDay18.Name = "colDay18";
            this.colDay18.ReadOnly = true;
            // 
            // colDay19
            // 
            this.colDay19.HeaderText = "colDay19";
            this.colDay19.Name = "colDay19";
            this.colDay19.ReadOnly = true;
            // 
            // colDay20
            // 
            this.colDay20.HeaderText = "colDay20";
            this.colDay20.Name = "colDay20";
            this.colDay20.ReadOnly = true;
            // 
            // colDay21
            // 
            this.colDay21.HeaderText = "colDay21";
            this.colDay21.Name = "colDay21";
            this.colDay21.ReadOnly = true;
            // 
            // colDay22
            // 
            this.colDay22.HeaderText = "colDay22";
            this.colDay22.Name = "colDay22";
            this.colDay22.ReadOnly = true;
            // 
            // colDay23
            // 
            this.colDay23.HeaderText = "colDay23";
            this.colDay23.Name = "colDay23";
            this.colDay23.ReadOnly = true;
            // 
            // colDay24
            // 
            this.colDay24.HeaderText = "colDay24";
            this.colDay24.Name = "colDay24";
            this.colDay24.ReadOnly = true;
            // 
            // colDay25
            // 
            this.colDay25.HeaderText = "colDay25";
            this.colDay25.Name = "colDay25";
            this.colDay25.ReadOnly = true;
            // 
            // colDay26
            // 
            this.colDay26.HeaderText = "colDay26";
            this.colDay26.Name = "colDay26";
            this.colDay26.ReadOnly = true;
            // 
            // colDay27
            // 
            this.colDay27.HeaderText = "colDay27";
            this.colDay27.Name = "colDay27";
            this.colDay27.ReadOnly = true;
            // 
            // colDay28
            // 
            this.colDay28.HeaderText = "colDay28";
            this.colDay28.Name = "colDay28";
            this.colDay28.ReadOnly = true;
            // 
            // colDay29
            // 
            this.colDay29.HeaderText = "colDay29";
            this.colDay29.Name = "colDay29";
            this.colDay29.ReadOnly = true;
            // 
            // colDay30
            // 
            this.colDay30.HeaderText = "colDay30";
            this.colDay30.Name = "colDay30";
            this.colDay30.ReadOnly = true;
            // 
            // printerPreview
            // 
            this.printerPreview.AutoScrollMargin = new System.Drawing.Size(0, 0);
            this.printerPreview.AutoScrollMinSize = new System.Drawing.Size(0, 0);
            this.printerPreview.ClientSize = new System.Drawing.Size(400, 300);
            this.printerPreview.Document = this.printerDocument;
            this.printerPreview.Enabled = true;
            this.printerPreview.Icon = (System.Drawing.Icon)resources.GetObject("printerPreview.Icon");
            this.printerPreview.Name = "printerPreview";
            this.printerPreview.Visible = false;
            // 
            // HoursOfService
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(841, 505);
            this.Controls.Add(this.Label5);
            this.Controls.Add(this.btnPrintErrors);
            this.Controls.Add(this.dtReportEnd);
            this.Controls.Add(this.gvSchedule);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.dtReportStart);
            this.Controls.Add(this.chkActiveDrivers);
            this.Controls.Add(this.GroupBox1);
            this.Controls.Add(this.btnMax);
            this.Controls.Add(this.btnPrintHOS);
            this.Controls.Add(this.btnExit);
            this.Controls.Add(this.dtCurrent);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.btnNext);
            this.Controls.Add(this.btnPrevious);
            this.Controls.Add(this.chkActiveContracts);
            this.Controls.Add(this.ddlContract);
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.MinimumSize = new System.Drawing.Size(857, 544);
            this.Name = "HoursOfService";
            this.Text = "Hours of Service";
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.gvSchedule).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        private HintedComboBox _ddlContract;

        internal virtual HintedComboBox ddlContract
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ddlContract;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => ddlContract_SelectedIndexChanged();
                if (_ddlContract is not null)
                    _ddlContract.SelectedIndexChanged -= value1;
                _ddlContract = value;
                if (_ddlContract is not null)
                    _ddlContract.SelectedIndexChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkActiveContracts;

        internal virtual System.Windows.Forms.CheckBox chkActiveContracts
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkActiveContracts;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => chkActiveContracts_CheckedChanged();
                if (_chkActiveContracts is not null)
                    _chkActiveContracts.CheckedChanged -= value1;
                _chkActiveContracts = value;
                if (_chkActiveContracts is not null)
                    _chkActiveContracts.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.Button _btnPrevious;

        internal virtual System.Windows.Forms.Button btnPrevious
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnPrevious;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnPrevious_Click();
                if (_btnPrevious is not null)
                    _btnPrevious.Click -= value1;
                _btnPrevious = value;
                if (_btnPrevious is not null)
                    _btnPrevious.Click += value1;
            }
        }

        private System.Windows.Forms.Button _btnNext;

        internal virtual System.Windows.Forms.Button btnNext
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnNext;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnNext_Click();
                if (_btnNext is not null)
                    _btnNext.Click -= value1;
                _btnNext = value;
                if (_btnNext is not null)
                    _btnNext.Click += value1;
            }
        }

        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtCurrent;

        internal virtual System.Windows.Forms.DateTimePicker dtCurrent
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dtCurrent;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => dtCurrent_ValueChanged();
                if (_dtCurrent is not null)
                    _dtCurrent.ValueChanged -= value1;
                _dtCurrent = value;
                if (_dtCurrent is not null)
                    _dtCurrent.ValueChanged += value1;
            }
        }

        private System.Windows.Forms.Button _btnPrintHOS;

        internal virtual System.Windows.Forms.Button btnPrintHOS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnPrintHOS;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnPrintHOS_Click();
                if (_btnPrintHOS is not null)
                    _btnPrintHOS.Click -= value1;
                _btnPrintHOS = value;
                if (_btnPrintHOS is not null)
                    _btnPrintHOS.Click += value1;
            }
        }

        private System.Windows.Forms.Button _btnExit;

        internal virtual System.Windows.Forms.Button btnExit
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnExit;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnExit_Click();
                if (_btnExit is not null)
                    _btnExit.Click -= value1;
                _btnExit = value;
                if (_btnExit is not null)
                    _btnExit.Click += value1;
            }
        }

        private System.Windows.Forms.Button _btnMax;

        internal virtual System.Windows.Forms.Button btnMax
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnMax;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnMax_Click();
                if (_btnMax is not null)
                    _btnMax.Click -= value1;
                _btnMax = value;
                if (_btnMax is not null)
                    _btnMax.Click += value1;
            }
        }

        private System.Windows.Forms.GroupBox _GroupBox1;

        internal virtual System.Windows.Forms.GroupBox GroupBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GroupBox1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkAllGood;

        internal virtual System.Windows.Forms.CheckBox chkAllGood
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkAllGood;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => chkAllGood_CheckedChanged();
                if (_chkAllGood is not null)
                    _chkAllGood.CheckedChanged -= value1;
                _chkAllGood = value;
                if (_chkAllGood is not null)
                    _chkAllGood.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.Button _btnUpdate;

        internal virtual System.Windows.Forms.Button btnUpdate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnUpdate;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnUpdate_Click();
                if (_btnUpdate is not null)
                    _btnUpdate.Click -= value1;
                _btnUpdate = value;
                if (_btnUpdate is not null)
                    _btnUpdate.Click += value1;
            }
        }

        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label2;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkError10;

        internal virtual System.Windows.Forms.CheckBox chkError10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError10;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError10 is not null)
                    _chkError10.CheckedChanged -= value1;
                _chkError10 = value;
                if (_chkError10 is not null)
                    _chkError10.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError9;

        internal virtual System.Windows.Forms.CheckBox chkError9
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError9;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError9 is not null)
                    _chkError9.CheckedChanged -= value1;
                _chkError9 = value;
                if (_chkError9 is not null)
                    _chkError9.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError8;

        internal virtual System.Windows.Forms.CheckBox chkError8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError8;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError8 is not null)
                    _chkError8.CheckedChanged -= value1;
                _chkError8 = value;
                if (_chkError8 is not null)
                    _chkError8.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError7;

        internal virtual System.Windows.Forms.CheckBox chkError7
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError7;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError7 is not null)
                    _chkError7.CheckedChanged -= value1;
                _chkError7 = value;
                if (_chkError7 is not null)
                    _chkError7.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError6;

        internal virtual System.Windows.Forms.CheckBox chkError6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError6;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError6 is not null)
                    _chkError6.CheckedChanged -= value1;
                _chkError6 = value;
                if (_chkError6 is not null)
                    _chkError6.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError5;

        internal virtual System.Windows.Forms.CheckBox chkError5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError5;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError5 is not null)
                    _chkError5.CheckedChanged -= value1;
                _chkError5 = value;
                if (_chkError5 is not null)
                    _chkError5.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError4;

        internal virtual System.Windows.Forms.CheckBox chkError4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError4;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError4 is not null)
                    _chkError4.CheckedChanged -= value1;
                _chkError4 = value;
                if (_chkError4 is not null)
                    _chkError4.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError3;

        internal virtual System.Windows.Forms.CheckBox chkError3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError3;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError3 is not null)
                    _chkError3.CheckedChanged -= value1;
                _chkError3 = value;
                if (_chkError3 is not null)
                    _chkError3.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError2;

        internal virtual System.Windows.Forms.CheckBox chkError2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError2;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError2 is not null)
                    _chkError2.CheckedChanged -= value1;
                _chkError2 = value;
                if (_chkError2 is not null)
                    _chkError2.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.CheckBox _chkError1;

        internal virtual System.Windows.Forms.CheckBox chkError1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkError1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = chkError_CheckedChanged;
                if (_chkError1 is not null)
                    _chkError1.CheckedChanged -= value1;
                _chkError1 = value;
                if (_chkError1 is not null)
                    _chkError1.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.Label _Label3;

        internal virtual System.Windows.Forms.Label Label3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label3;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLocation;

        internal virtual System.Windows.Forms.TextBox txtLocation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLocation;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLocation = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkActiveDrivers;

        internal virtual System.Windows.Forms.CheckBox chkActiveDrivers
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkActiveDrivers;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => chkActiveDrivers_CheckedChanged();
                if (_chkActiveDrivers is not null)
                    _chkActiveDrivers.CheckedChanged -= value1;
                _chkActiveDrivers = value;
                if (_chkActiveDrivers is not null)
                    _chkActiveDrivers.CheckedChanged += value1;
            }
        }

        private System.Windows.Forms.Button _btnPrintErrors;

        internal virtual System.Windows.Forms.Button btnPrintErrors
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnPrintErrors;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => btnPrintErrors_Click();
                if (_btnPrintErrors is not null)
                    _btnPrintErrors.Click -= value1;
                _btnPrintErrors = value;
                if (_btnPrintErrors is not null)
                    _btnPrintErrors.Click += value1;
            }
        }

        private System.Windows.Forms.Label _Label5;

        internal virtual System.Windows.Forms.Label Label5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label5;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtReportEnd;

        internal virtual System.Windows.Forms.DateTimePicker dtReportEnd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dtReportEnd;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtReportEnd = value;
            }
        }

        private System.Windows.Forms.DateTimePicker _dtReportStart;

        internal virtual System.Windows.Forms.DateTimePicker dtReportStart
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _dtReportStart;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtReportStart = value;
            }
        }

        private System.Windows.Forms.Label _Label4;

        internal virtual System.Windows.Forms.Label Label4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label4;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        private System.Windows.Forms.DataGridView _gvSchedule;

        internal virtual System.Windows.Forms.DataGridView gvSchedule
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _gvSchedule;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var valueEventHandler = new System.Windows.Forms.DataGridViewCellPaintingEventHandler(gvSchedule_CellPainting);
                EventHandler value1 = (sender, e) => gvSchedule_SelectionChanged();
                if (_gvSchedule is not null)
                {
                    _gvSchedule.CellPainting -= valueEventHandler;
                    _gvSchedule.SelectionChanged -= value1;
                }

                _gvSchedule = value;
                if (_gvSchedule is not null)
                {
                    _gvSchedule.CellPainting += valueEventHandler;
                    _gvSchedule.SelectionChanged += value1;
                }
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDriver;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDriver
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDriver;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDriver = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colHireTerm;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colHireTerm
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colHireTerm;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colHireTerm = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colLog;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLog
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colLog;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colLog = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay0;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay0
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay0;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay0 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay1;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay1 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay2;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay2;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay2 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay3;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay3;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay3 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay4;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay4;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay4 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay5;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay5;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay5 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay6;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay6;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay6 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay7;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay7
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay7;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay7 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay8;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay8;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay8 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay9;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay9
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay9;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay9 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay10;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay10;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay10 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay11;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay11
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay11;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay11 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay12;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay12
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay12;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay12 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay13;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay13;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay13 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay14;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay14
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay14;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay14 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay15;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay15
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay15;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay15 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay16;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay16
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay16;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay16 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay17;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay17
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay17;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay17 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay18;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay18
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay18;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay18 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay19;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay19
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay19;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay19 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay20;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay20
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay20;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay20 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay21;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay21
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay21;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay21 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay22;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay22
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay22;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay22 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay23;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay23
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay23;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay23 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay24;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay24
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay24;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay24 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay25;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay25;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay25 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay26;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay26
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay26;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay26 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay27;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay27
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay27;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay27 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay28;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay28
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay28;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay28 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay29;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay29
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay29;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay29 = value;
            }
        }

        private System.Windows.Forms.DataGridViewTextBoxColumn _colDay30;

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colDay30
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _colDay30;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _colDay30 = value;
            }
        }

        private System.Drawing.Printing.PrintDocument _printerDocument;

        internal virtual System.Drawing.Printing.PrintDocument printerDocument
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _printerDocument;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                PrintPageEventHandler value1 = printer_PrintPage;
                if (_printerDocument is not null)
                    _printerDocument.PrintPage -= value1;
                _printerDocument = value;
                if (_printerDocument is not null)
                    _printerDocument.PrintPage += value1;
            }
        }

        private System.Windows.Forms.PrintPreviewDialog _printerPreview;

        internal virtual System.Windows.Forms.PrintPreviewDialog printerPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _printerPreview;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _printerPreview = value;
            }
        }

        private System.Windows.Forms.Label _lblDifferent;

        internal virtual System.Windows.Forms.Label lblDifferent
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblDifferent;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblDifferent = value;
            }
        }
    }
}
