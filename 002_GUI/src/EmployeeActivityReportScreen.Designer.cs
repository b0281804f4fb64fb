using System;
using System.Windows.Forms;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class EmployeeActivityReportScreen : Form
    {
        private System.ComponentModel.IContainer components;

        public EmployeeActivityReportScreen()
        {
            Load += Me_Load;
            InitializeComponent();
        }
        [System.Diagnostics.DebuggerNonUserCode()]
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

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(EmployeeActivityReportScreen));
            dtStart = new DateTimePicker();
            dtEnd = new DateTimePicker();
            Label1 = new Label();
            Label2 = new Label();
            ddlContract = new HintedComboBox();
            ddlEmployee = new HintedComboBox();
            Label3 = new Label();
            Label4 = new Label();
            btnPrint = new Button();
            btnExit = new Button();
            rbGroupByContract = new RadioButton();
            rbGroupByUser = new RadioButton();
            SuspendLayout();
            // 
            // dtStart
            // 
            dtStart.Format = DateTimePickerFormat.Short;
            dtStart.Location = new System.Drawing.Point(86, 12);
            dtStart.Name = "dtStart";
            dtStart.Size = new System.Drawing.Size(100, 20);
            dtStart.TabIndex = 0;
            // 
            // dtEnd
            // 
            dtEnd.Format = DateTimePickerFormat.Short;
            dtEnd.Location = new System.Drawing.Point(234, 12);
            dtEnd.Name = "dtEnd";
            dtEnd.Size = new System.Drawing.Size(100, 20);
            dtEnd.TabIndex = 1;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(68, 13);
            Label1.TabIndex = 2;
            Label1.Text = "Date Range:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(209, 15);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(19, 13);
            Label2.TabIndex = 3;
            Label2.Text = "to:";
            // 
            // ddlContract
            // 
            ddlContract.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlContract.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlContract.FormattingEnabled = true;
            ddlContract.Location = new System.Drawing.Point(86, 38);
            ddlContract.Name = "ddlContract";
            ddlContract.Size = new System.Drawing.Size(248, 21);
            ddlContract.Strict = true;
            ddlContract.TabIndex = 4;
            // 
            // ddlEmployee
            // 
            ddlEmployee.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlEmployee.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlEmployee.FormattingEnabled = true;
            ddlEmployee.Location = new System.Drawing.Point(86, 65);
            ddlEmployee.Name = "ddlEmployee";
            ddlEmployee.Size = new System.Drawing.Size(248, 21);
            ddlEmployee.Strict = true;
            ddlEmployee.TabIndex = 5;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(24, 68);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(56, 13);
            Label3.TabIndex = 6;
            Label3.Text = "Employee:";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(30, 41);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(50, 13);
            Label4.TabIndex = 7;
            Label4.Text = "Contract:";
            // 
            // btnPrint
            // 
            btnPrint.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnPrint.Location = new System.Drawing.Point(178, 121);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new System.Drawing.Size(75, 23);
            btnPrint.TabIndex = 8;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(259, 121);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 9;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // rbGroupByContract
            // 
            rbGroupByContract.AutoSize = true;
            rbGroupByContract.Checked = true;
            rbGroupByContract.Location = new System.Drawing.Point(86, 92);
            rbGroupByContract.Name = "rbGroupByContract";
            rbGroupByContract.Size = new System.Drawing.Size(111, 17);
            rbGroupByContract.TabIndex = 10;
            rbGroupByContract.TabStop = true;
            rbGroupByContract.Text = "Group by Contract";
            rbGroupByContract.UseVisualStyleBackColor = true;
            // 
            // rbGroupByUser
            // 
            rbGroupByUser.AutoSize = true;
            rbGroupByUser.Location = new System.Drawing.Point(203, 92);
            rbGroupByUser.Name = "rbGroupByUser";
            rbGroupByUser.Size = new System.Drawing.Size(93, 17);
            rbGroupByUser.TabIndex = 11;
            rbGroupByUser.Text = "Group by User";
            rbGroupByUser.UseVisualStyleBackColor = true;
            // 
            // EmployeeActivityReportScreen
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(346, 156);
            Controls.Add(rbGroupByUser);
            Controls.Add(rbGroupByContract);
            Controls.Add(btnExit);
            Controls.Add(btnPrint);
            Controls.Add(Label4);
            Controls.Add(Label3);
            Controls.Add(ddlEmployee);
            Controls.Add(ddlContract);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(dtEnd);
            Controls.Add(dtStart);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "EmployeeActivityReportScreen";
            Text = "Employee Activity Report";
            ResumeLayout(false);
            PerformLayout();
        }

        private DateTimePicker _dtStart;

        internal virtual DateTimePicker dtStart
        {
            get
            {
                return _dtStart;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtStart = value;
            }
        }

        private DateTimePicker _dtEnd;

        internal virtual DateTimePicker dtEnd
        {
            get
            {
                return _dtEnd;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _dtEnd = value;
            }
        }

        private Label _Label1;

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private Label _Label2;

        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private HintedComboBox _ddlContract;

        internal virtual HintedComboBox ddlContract
        {
            get
            {
                return _ddlContract;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlContract = value;
            }
        }

        private HintedComboBox _ddlEmployee;

        internal virtual HintedComboBox ddlEmployee
        {
            get
            {
                return _ddlEmployee;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ddlEmployee = value;
            }
        }

        private Label _Label3;

        internal virtual Label Label3
        {
            get
            {
                return _Label3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private Label _Label4;

        internal virtual Label Label4
        {
            get
            {
                return _Label4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        private Button _btnPrint;

        internal virtual Button btnPrint
        {
            get
            {
                return _btnPrint;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnPrint_Click;
                if (_btnPrint != null)
                {
                    _btnPrint.Click -= value2;
                }

                _btnPrint = value;
                if (_btnPrint != null)
                {
                    _btnPrint.Click += value2;
                }
            }
        }

        private Button _btnExit;

        internal virtual Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnExit_Click;
                if (_btnExit != null)
                {
                    _btnExit.Click -= value2;
                }

                _btnExit = value;
                if (_btnExit != null)
                {
                    _btnExit.Click += value2;
                }
            }
        }

        private RadioButton _rbGroupByContract;

        internal virtual RadioButton rbGroupByContract
        {
            get
            {
                return _rbGroupByContract;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _rbGroupByContract = value;
            }
        }

        private RadioButton _rbGroupByUser;

        internal virtual RadioButton rbGroupByUser
        {
            get
            {
                return _rbGroupByUser;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _rbGroupByUser = value;
            }
        }
    }
}
