using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class DocumentLogReportScreen : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && ((components is object)))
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
            System.Windows.Forms.Label Label1;
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(DocumentLogReportScreen));
            _Label3 = new Label();
            _Label2 = new Label();
            _btnExit = new Button();
            _btnExit.Click += new EventHandler(btnExit_Click);
            _btnPrint = new Button();
            _btnPrint.Click += new EventHandler(btnPrint_Click);
            _dtEnd = new DateTimePicker();
            _dtStart = new DateTimePicker();
            _ddlServiceContract = new HintedComboBox();
            Label1 = new Label();
            SuspendLayout();
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(88, 68);
            Label3.Name = "Label3";
            Label3.Size = new Size(29, 13);
            Label3.TabIndex = 15;
            Label3.Text = "End:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(85, 42);
            Label2.Name = "Label2";
            Label2.Size = new Size(32, 13);
            Label2.TabIndex = 14;
            Label2.Text = "Start:";
            // 
            // btnExit
            // 
            _btnExit.Location = new Point(169, 105);
            _btnExit.Name = "btnExit";
            _btnExit.Size = new Size(75, 23);
            _btnExit.TabIndex = 13;
            _btnExit.Text = "Exit";
            _btnExit.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            _btnPrint.Location = new Point(88, 105);
            _btnPrint.Name = "btnPrint";
            _btnPrint.Size = new Size(75, 23);
            _btnPrint.TabIndex = 12;
            _btnPrint.Text = "Print";
            _btnPrint.UseVisualStyleBackColor = true;
            // 
            // dtEnd
            // 
            _dtEnd.Format = DateTimePickerFormat.Short;
            _dtEnd.Location = new Point(123, 65);
            _dtEnd.Name = "dtEnd";
            _dtEnd.Size = new Size(100, 20);
            _dtEnd.TabIndex = 11;
            // 
            // dtStart
            // 
            _dtStart.Format = DateTimePickerFormat.Short;
            _dtStart.Location = new Point(123, 39);
            _dtStart.Name = "dtStart";
            _dtStart.Size = new Size(100, 20);
            _dtStart.TabIndex = 10;
            // 
            // ddlServiceContract
            // 
            _ddlServiceContract.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            _ddlServiceContract.AutoCompleteSource = AutoCompleteSource.ListItems;
            _ddlServiceContract.FormattingEnabled = true;
            _ddlServiceContract.Location = new Point(105, 12);
            _ddlServiceContract.Name = "ddlServiceContract";
            _ddlServiceContract.Size = new Size(258, 21);
            _ddlServiceContract.Strict = true;
            _ddlServiceContract.TabIndex = 398;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(13, 15);
            Label1.Name = "Label1";
            Label1.Size = new Size(86, 13);
            Label1.TabIndex = 399;
            Label1.Text = "Service Contract";
            // 
            // DocumentLogReportScreen
            // 
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(378, 144);
            Controls.Add(_ddlServiceContract);
            Controls.Add(Label1);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(_btnExit);
            Controls.Add(_btnPrint);
            Controls.Add(_dtEnd);
            Controls.Add(_dtStart);
            Icon = ((Icon)(resources.GetObject("$this.Icon")));
            Name = "DocumentLogReportScreen";
            Text = "Document Log Report Screen";
            ResumeLayout(false);
            PerformLayout();
        }
        internal virtual Label Label3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        private Label _Label3;
        internal virtual Label Label2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private Label _Label2;
        internal virtual Button btnExit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(btnExit_Click);
                if (_btnExit is object)
                {
                    _btnExit.Click -= EventHandler;
                }

                _btnExit = value;
                if (_btnExit is object)
                {
                    _btnExit.Click += EventHandler;
                }
            }
        }

        private Button _btnExit;
        internal virtual Button btnPrint
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = new EventHandler(btnPrint_Click);
                if (_btnPrint is object)
                {
                    _btnPrint.Click -= EventHandler;
                }

                _btnPrint = value;
                if (_btnPrint is object)
                {
                    _btnPrint.Click += EventHandler;
                }
            }
        }

        private Button _btnPrint;
        internal virtual DateTimePicker dtEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _dtEnd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _dtEnd = value;
            }
        }

        private DateTimePicker _dtEnd;
        internal virtual DateTimePicker dtStart
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _dtStart;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _dtStart = value;
            }
        }

        private DateTimePicker _dtStart;
        internal virtual HintedComboBox ddlServiceContract
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ddlServiceContract;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ddlServiceContract = value;
            }
        }

        private HintedComboBox _ddlServiceContract;
    }
}
