namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ContractManagerRevenueReportScreen : global::System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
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
        private global::System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new global::System.ComponentModel.ComponentResourceManager(typeof(ContractManagerRevenueReportScreen));
            dtStart = new global::System.Windows.Forms.DateTimePicker();
            dtEnd = new global::System.Windows.Forms.DateTimePicker();
            chkHideDetails = new global::System.Windows.Forms.CheckBox();
            btnPrint = new global::System.Windows.Forms.Button();
            btnExit = new global::System.Windows.Forms.Button();
            Label1 = new global::System.Windows.Forms.Label();
            Label2 = new global::System.Windows.Forms.Label();
            chkExport = new global::System.Windows.Forms.CheckBox();
            SuspendLayout();
            // 
            // dtStart
            // 
            dtStart.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            dtStart.Location = new global::System.Drawing.Point(50, 12);
            dtStart.Name = "dtStart";
            dtStart.Size = new global::System.Drawing.Size(100, 20);
            dtStart.TabIndex = 0;
            // 
            // dtEnd
            // 
            dtEnd.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            dtEnd.Location = new global::System.Drawing.Point(50, 38);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new global::System.Drawing.Size(100, 20);
            dtEnd.TabIndex = 1;
            // 
            // chkHideDetails
            // 
            chkHideDetails.AutoSize = true;
            chkHideDetails.Location = new global::System.Drawing.Point(50, 64);
            chkHideDetails.Name = "chkHideDetails";
            chkHideDetails.Size = new global::System.Drawing.Size(83, 17);
            chkHideDetails.TabIndex = 2;
            chkHideDetails.Text = "Hide Details";
            chkHideDetails.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Right;
            btnPrint.Location = new global::System.Drawing.Point(127, 93);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new global::System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 3;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Right;
            btnExit.Location = new global::System.Drawing.Point(208, 93);
            btnExit.Name = "btnExit";
            btnExit.Size = new global::System.Drawing.Size(75, 23);
            btnExit.TabIndex = 4;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new global::System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new global::System.Drawing.Size(32, 13);
            Label1.TabIndex = 5;
            Label1.Text = "Start:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new global::System.Drawing.Point(15, 41);
            Label2.Name = "Label2";
            Label2.Size = new global::System.Drawing.Size(29, 13);
            Label2.TabIndex = 6;
            Label2.Text = "End:";
            // 
            // chkExport
            // 
            chkExport.AutoSize = true;
            chkExport.Location = new global::System.Drawing.Point(139, 64);
            chkExport.Name = "chkExport";
            chkExport.Size = new global::System.Drawing.Size(95, 17);
            chkExport.TabIndex = 21;
            chkExport.Text = "Export Friendly";
            chkExport.UseVisualStyleBackColor = true;
            // 
            // ContractManagerRevenueReportScreen
            // 
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.None;
            ClientSize = new global::System.Drawing.Size(295, 128);
            Controls.Add(chkExport);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(chkHideDetails);
            Controls.Add(dtEnd);
            Controls.Add(dtStart);
            FormBorderStyle = global::System.Windows.Forms.FormBorderStyle.FixedDialog;
            Icon = (global::System.Drawing.Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "ContractManagerRevenueReportScreen";
            Text = "Contract Manager Revenue Report";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual global::System.Windows.Forms.DateTimePicker dtStart { get; set; }

        internal virtual global::System.Windows.Forms.DateTimePicker dtEnd { get; set; }

        internal virtual global::System.Windows.Forms.CheckBox chkHideDetails { get; set; }

        private global::System.Windows.Forms.Button _btnPrint;

        internal virtual global::System.Windows.Forms.Button btnPrint
        {
            get => _btnPrint;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_btnPrint != null)
                {
                    _btnPrint.Click -= btnPrint_Click;
                }
                _btnPrint = value;
                if (_btnPrint != null)
                {
                    _btnPrint.Click += btnPrint_Click;
                }
            }
        }

        private global::System.Windows.Forms.Button _btnExit;

        internal virtual global::System.Windows.Forms.Button btnExit
        {
            get => _btnExit;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_btnExit != null)
                {
                    _btnExit.Click -= btnExit_Click;
                }
                _btnExit = value;
                if (_btnExit != null)
                {
                    _btnExit.Click += btnExit_Click;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label1 { get; set; }

        internal virtual global::System.Windows.Forms.Label Label2 { get; set; }

        internal virtual global::System.Windows.Forms.CheckBox chkExport { get; set; }
    }
}
