namespace GUI
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class ContractLoadReportScreen : global::System.Windows.Forms.Form
    {

        // Form overrides Dispose to clean up the component list.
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
            var resources = new global::System.ComponentModel.ComponentResourceManager(typeof(ContractLoadReportScreen));
            chkExport = new global::System.Windows.Forms.CheckBox();
            Label2 = new global::System.Windows.Forms.Label();
            Label1 = new global::System.Windows.Forms.Label();
            btnExit = new global::System.Windows.Forms.Button();
            btnPrint = new global::System.Windows.Forms.Button();
            dtEnd = new global::System.Windows.Forms.DateTimePicker();
            dtStart = new global::System.Windows.Forms.DateTimePicker();
            Label3 = new global::System.Windows.Forms.Label();
            ddlSpecialist = new HintedComboBox();
            SuspendLayout();
            // 
            // chkExport
            // 
            chkExport.AutoSize = true;
            chkExport.Location = new global::System.Drawing.Point(66, 103);
            chkExport.Name = "chkExport";
            chkExport.Size = new global::System.Drawing.Size(95, 17);
            chkExport.TabIndex = 36;
            chkExport.Text = "Export Friendly";
            chkExport.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new global::System.Drawing.Point(31, 68);
            Label2.Name = "Label2";
            Label2.Size = new global::System.Drawing.Size(29, 13);
            Label2.TabIndex = 35;
            Label2.Text = "End:";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new global::System.Drawing.Point(28, 42);
            Label1.Name = "Label1";
            Label1.Size = new global::System.Drawing.Size(32, 13);
            Label1.TabIndex = 34;
            Label1.Text = "Start:";
            // 
            // btnExit
            // 
            btnExit.Anchor = global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Right;
            btnExit.Location = new global::System.Drawing.Point(239, 133);
            btnExit.Name = "btnExit";
            btnExit.Size = new global::System.Drawing.Size(75, 23);
            btnExit.TabIndex = 33;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Anchor = global::System.Windows.Forms.AnchorStyles.Bottom | global::System.Windows.Forms.AnchorStyles.Right;
            btnPrint.Location = new global::System.Drawing.Point(158, 133);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new global::System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 32;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // dtEnd
            // 
            dtEnd.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            dtEnd.Location = new global::System.Drawing.Point(66, 65);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new global::System.Drawing.Size(100, 20);
            dtEnd.TabIndex = 31;
            // 
            // dtStart
            // 
            dtStart.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            dtStart.Location = new global::System.Drawing.Point(66, 39);
            dtStart.Name = "dtStart";
            dtStart.Size = new global::System.Drawing.Size(100, 20);
            dtStart.TabIndex = 30;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new global::System.Drawing.Point(4, 15);
            Label3.Name = "Label3";
            Label3.Size = new global::System.Drawing.Size(55, 13);
            Label3.TabIndex = 38;
            Label3.Text = "Specialist:";
            // 
            // ddlSpecialist
            // 
            ddlSpecialist.AutoCompleteMode = global::System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            ddlSpecialist.AutoCompleteSource = global::System.Windows.Forms.AutoCompleteSource.ListItems;
            ddlSpecialist.FormattingEnabled = true;
            ddlSpecialist.Location = new global::System.Drawing.Point(66, 12);
            ddlSpecialist.Name = "ddlSpecialist";
            ddlSpecialist.Size = new global::System.Drawing.Size(248, 21);
            ddlSpecialist.Strict = true;
            ddlSpecialist.TabIndex = 37;
            // 
            // ContractLoadReportScreen
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new global::System.Drawing.Size(326, 168);
            Controls.Add(Label3);
            Controls.Add(ddlSpecialist);
            Controls.Add(chkExport);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(dtEnd);
            Controls.Add(dtStart);
            Icon = (global::System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "ContractLoadReportScreen";
            Text = "Contract Load Report Screen";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual global::System.Windows.Forms.CheckBox chkExport { get; set; }

        internal virtual global::System.Windows.Forms.Label Label2 { get; set; }

        internal virtual global::System.Windows.Forms.Label Label1 { get; set; }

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

        internal virtual global::System.Windows.Forms.DateTimePicker dtEnd { get; set; }

        internal virtual global::System.Windows.Forms.DateTimePicker dtStart { get; set; }

        internal virtual global::System.Windows.Forms.Label Label3 { get; set; }

        internal virtual HintedComboBox ddlSpecialist { get; set; }
    }
}
