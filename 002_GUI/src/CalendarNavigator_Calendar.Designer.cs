using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class CalendarNavigator_Calendar : System.Windows.Forms.UserControl
    {

        // UserControl overrides dispose to clean up the component list.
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(CalendarNavigator_Calendar));
            btnPrevious = new Button();
            dtCurrent = new DateTimePicker();
            gvCalendar = new DataGridView();
            colSunday = new DataGridViewTextBoxColumn();
            colMonday = new DataGridViewTextBoxColumn();
            colTuesday = new DataGridViewTextBoxColumn();
            colWednesday = new DataGridViewTextBoxColumn();
            colThursday = new DataGridViewTextBoxColumn();
            colFriday = new DataGridViewTextBoxColumn();
            colSaturday = new DataGridViewTextBoxColumn();
            GroupBox1 = new GroupBox();
            gvDetails = new DataGridView();
            colCustomer = new DataGridViewTextBoxColumn();
            colContract = new DataGridViewTextBoxColumn();
            colItemId = new DataGridViewTextBoxColumn();
            colType = new DataGridViewTextBoxColumn();
            colDescription = new DataGridViewTextBoxColumn();
            btnExit = new Button();
            btnPrint = new Button();
            btnOpenItem = new Button();
            btnNext = new Button();
            SplitContainer1 = new SplitContainer();
            btnOpenContract = new PermissionButton();
            ((ISupportInitialize)gvCalendar).BeginInit();
            GroupBox1.SuspendLayout();
            ((ISupportInitialize)gvDetails).BeginInit();
            ((ISupportInitialize)SplitContainer1).BeginInit();
            SplitContainer1.Panel1.SuspendLayout();
            SplitContainer1.Panel2.SuspendLayout();
            SplitContainer1.SuspendLayout();
            SuspendLayout();
            // 
            // btnPrevious
            // 
            btnPrevious.Anchor = AnchorStyles.Top;
            btnPrevious.ImageKey = "(none)";
            btnPrevious.Location = new Point(268, 3);
            btnPrevious.Name = "btnPrevious";
            btnPrevious.Size = new Size(23, 23);
            btnPrevious.TabIndex = 0;
            btnPrevious.UseVisualStyleBackColor = true;
            // 
            // dtCurrent
            // 
            dtCurrent.Anchor = AnchorStyles.Top;
            dtCurrent.CustomFormat = "MMMM yyyy";
            dtCurrent.Format = DateTimePickerFormat.Custom;
            dtCurrent.Location = new Point(297, 5);
            dtCurrent.Name = "dtCurrent";
            dtCurrent.Size = new Size(120, 20);
            dtCurrent.TabIndex = 1;
            // 
            // gvCalendar
            // 
            gvCalendar.AllowUserToAddRows = false;
            gvCalendar.AllowUserToDeleteRows = false;
            gvCalendar.AllowUserToResizeColumns = false;
            gvCalendar.AllowUserToResizeRows = false;
            gvCalendar.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvCalendar.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            gvCalendar.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvCalendar.Columns.AddRange(new DataGridViewColumn[] { colSunday, colMonday, colTuesday, colWednesday, colThursday, colFriday, colSaturday });
            gvCalendar.Location = new Point(3, 0);
            gvCalendar.MultiSelect = false;
            gvCalendar.Name = "gvCalendar";
            gvCalendar.ReadOnly = true;
            gvCalendar.RowHeadersVisible = false;
            gvCalendar.RowTemplate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft;
            gvCalendar.RowTemplate.DefaultCellStyle.BackColor = SystemColors.AppWorkspace;
            gvCalendar.RowTemplate.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
            gvCalendar.ScrollBars = ScrollBars.None;
            gvCalendar.SelectionMode = DataGridViewSelectionMode.CellSelect;
            gvCalendar.Size = new Size(702, 378);
            gvCalendar.TabIndex = 3;
            // 
            // colSunday
            // 
            colSunday.HeaderText = "Sunday";
            colSunday.Name = "colSunday";
            colSunday.ReadOnly = true;
            colSunday.Resizable = DataGridViewTriState.False;
            colSunday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // colMonday
            // 
            colMonday.HeaderText = "Monday";
            colMonday.Name = "colMonday";
            colMonday.ReadOnly = true;
            colMonday.Resizable = DataGridViewTriState.False;
            colMonday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // colTuesday
            // 
            colTuesday.HeaderText = "Tuesday";
            colTuesday.Name = "colTuesday";
            colTuesday.ReadOnly = true;
            colTuesday.Resizable = DataGridViewTriState.False;
            colTuesday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // colWednesday
            // 
            colWednesday.HeaderText = "Wednesday";
            colWednesday.Name = "colWednesday";
            colWednesday.ReadOnly = true;
            colWednesday.Resizable = DataGridViewTriState.False;
            colWednesday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // colThursday
            // 
            colThursday.HeaderText = "Thursday";
            colThursday.Name = "colThursday";
            colThursday.ReadOnly = true;
            colThursday.Resizable = DataGridViewTriState.False;
            colThursday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // colFriday
            // 
            colFriday.HeaderText = "Friday";
            colFriday.Name = "colFriday";
            colFriday.ReadOnly = true;
            colFriday.Resizable = DataGridViewTriState.False;
            colFriday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // colSaturday
            // 
            colSaturday.HeaderText = "Saturday";
            colSaturday.Name = "colSaturday";
            colSaturday.ReadOnly = true;
            colSaturday.Resizable = DataGridViewTriState.False;
            colSaturday.SortMode = DataGridViewColumnSortMode.NotSortable;
            // 
            // GroupBox1
            // 
            GroupBox1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            GroupBox1.Controls.Add(btnOpenContract);
            GroupBox1.Controls.Add(gvDetails);
            GroupBox1.Controls.Add(btnExit);
            GroupBox1.Controls.Add(btnPrint);
            GroupBox1.Controls.Add(btnOpenItem);
            GroupBox1.Location = new Point(3, 3);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(702, 140);
            GroupBox1.TabIndex = 4;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Details";
            // 
            // gvDetails
            // 
            gvDetails.AllowUserToAddRows = false;
            gvDetails.AllowUserToDeleteRows = false;
            gvDetails.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            gvDetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            gvDetails.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            gvDetails.Columns.AddRange(new DataGridViewColumn[] { colCustomer, colContract, colItemId, colType, colDescription });
            gvDetails.Location = new Point(112, 19);
            gvDetails.Name = "gvDetails";
            gvDetails.ReadOnly = true;
            gvDetails.Size = new Size(584, 115);
            gvDetails.TabIndex = 4;
            // 
            // colCustomer
            // 
            colCustomer.FillWeight = 20f;
            colCustomer.HeaderText = "Customer";
            colCustomer.Name = "colCustomer";
            colCustomer.ReadOnly = true;
            // 
            // colContract
            // 
            colContract.HeaderText = "Contract";
            colContract.Name = "colContract";
            colContract.ReadOnly = true;
            colContract.Visible = false;
            // 
            // colItemId
            // 
            colItemId.HeaderText = "Item Id";
            colItemId.Name = "colItemId";
            colItemId.ReadOnly = true;
            colItemId.Visible = false;
            // 
            // colType
            // 
            colType.FillWeight = 20f;
            colType.HeaderText = "Type";
            colType.Name = "colType";
            colType.ReadOnly = true;
            // 
            // colDescription
            // 
            colDescription.HeaderText = "Description";
            colDescription.Name = "colDescription";
            colDescription.ReadOnly = true;
            // 
            // btnExit
            // 
            btnExit.Location = new Point(6, 106);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(100, 23);
            btnExit.TabIndex = 3;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // btnPrint
            // 
            btnPrint.Location = new Point(6, 77);
            btnPrint.Name = "btnPrint";
            btnPrint.Size = new Size(100, 23);
            btnPrint.TabIndex = 2;
            btnPrint.Text = "Print";
            btnPrint.UseVisualStyleBackColor = true;
            // 
            // btnOpenItem
            // 
            btnOpenItem.Location = new Point(6, 19);
            btnOpenItem.Name = "btnOpenItem";
            btnOpenItem.Size = new Size(100, 23);
            btnOpenItem.TabIndex = 0;
            btnOpenItem.Text = "Open Item";
            btnOpenItem.UseVisualStyleBackColor = true;
            // 
            // btnNext
            // 
            btnNext.Anchor = AnchorStyles.Top;
            btnNext.Image = (Image)resources.GetObject("btnNext.Image");
            btnNext.Location = new Point(423, 3);
            btnNext.Name = "btnNext";
            btnNext.Size = new Size(23, 23);
            btnNext.TabIndex = 2;
            btnNext.UseVisualStyleBackColor = true;
            // 
            // SplitContainer1
            // 
            SplitContainer1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            SplitContainer1.Location = new Point(3, 32);
            SplitContainer1.Name = "SplitContainer1";
            SplitContainer1.Orientation = Orientation.Horizontal;
            // 
            // SplitContainer1.Panel1
            // 
            SplitContainer1.Panel1.Controls.Add(gvCalendar);
            SplitContainer1.Panel1MinSize = 300;
            // 
            // SplitContainer1.Panel2
            // 
            SplitContainer1.Panel2.Controls.Add(GroupBox1);
            SplitContainer1.Panel2MinSize = 146;
            SplitContainer1.Size = new Size(708, 531);
            SplitContainer1.SplitterDistance = 381;
            SplitContainer1.TabIndex = 5;
            // 
            // btnOpenContract
            // 
            btnOpenContract.HasPermission = true;
            btnOpenContract.Location = new Point(6, 48);
            btnOpenContract.Name = "btnOpenContract";
            btnOpenContract.Size = new Size(100, 23);
            btnOpenContract.TabIndex = 1;
            btnOpenContract.Text = "Open Contract";
            btnOpenContract.UseVisualStyleBackColor = true;
            // 
            // CalendarNavigator_Calendar
            // 
            AutoScaleMode = AutoScaleMode.None;
            Controls.Add(SplitContainer1);
            Controls.Add(btnNext);
            Controls.Add(dtCurrent);
            Controls.Add(btnPrevious);
            Name = "CalendarNavigator_Calendar";
            Size = new Size(714, 566);
            ((ISupportInitialize)gvCalendar).EndInit();
            GroupBox1.ResumeLayout(false);
            ((ISupportInitialize)gvDetails).EndInit();
            SplitContainer1.Panel1.ResumeLayout(false);
            SplitContainer1.Panel2.ResumeLayout(false);
            ((ISupportInitialize)SplitContainer1).EndInit();
            SplitContainer1.ResumeLayout(false);
            ResumeLayout(false);
        }

        internal virtual Button btnPrevious
        {
            get
            {
                return _btnPrevious;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = btnPrevious_Click;
                if (_btnPrevious is not null)
                {
                    _btnPrevious.Click -= value_default;
                }

                _btnPrevious = value;
                if (_btnPrevious is not null)
                {
                    _btnPrevious.Click += value_default;
                }
            }
        }

        private Button _btnPrevious;

        internal virtual DateTimePicker dtCurrent
        {
            get
            {
                return _dtCurrent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = dtCurrent_ValueChanged;
                if (_dtCurrent is not null)
                {
                    _dtCurrent.ValueChanged -= value_default;
                }

                _dtCurrent = value;
                if (_dtCurrent is not null)
                {
                    _dtCurrent.ValueChanged += value_default;
                }
            }
        }

        private DateTimePicker _dtCurrent;

        internal virtual Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = btnNext_Click;
                if (_btnNext is not null)
                {
                    _btnNext.Click -= value_default;
                }

                _btnNext = value;
                if (_btnNext is not null)
                {
                    _btnNext.Click += value_default;
                }
            }
        }

        private Button _btnNext;

        internal virtual DataGridView gvCalendar
        {
            get
            {
                return _gvCalendar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = gvCalendar_SelectionChanged;
                if (_gvCalendar is not null)
                {
                    _gvCalendar.SelectionChanged -= value_default;
                }

                _gvCalendar = value;
                if (_gvCalendar is not null)
                {
                    _gvCalendar.SelectionChanged += value_default;
                }
            }
        }

        private DataGridView _gvCalendar;

        internal virtual GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        private GroupBox _GroupBox1;

        internal virtual DataGridView gvDetails
        {
            get
            {
                return _gvDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _gvDetails = value;
            }
        }

        internal virtual Button btnExit
        {
            get
            {
                return _btnExit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = btnExit_Click;
                if (_btnExit is not null)
                {
                    _btnExit.Click -= value_default;
                }

                _btnExit = value;
                if (_btnExit is not null)
                {
                    _btnExit.Click += value_default;
                }
            }
        }

        internal virtual Button btnPrint
        {
            get
            {
                return _btnPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = btnPrint_Click;
                if (_btnPrint is not null)
                {
                    _btnPrint.Click -= value_default;
                }

                _btnPrint = value;
                if (_btnPrint is not null)
                {
                    _btnPrint.Click += value_default;
                }
            }
        }

        internal virtual Button btnOpenItem
        {
            get
            {
                return _btnOpenItem;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = btnOpenItem_Click;
                if (_btnOpenItem is not null)
                {
                    _btnOpenItem.Click -= value_default;
                }

                _btnOpenItem = value;
                if (_btnOpenItem is not null)
                {
                    _btnOpenItem.Click += value_default;
                }
            }
        }

        internal virtual DataGridViewTextBoxColumn colSunday
        {
            get
            {
                return _colSunday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colSunday = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colMonday
        {
            get
            {
                return _colMonday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colMonday = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colTuesday
        {
            get
            {
                return _colTuesday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colTuesday = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colWednesday
        {
            get
            {
                return _colWednesday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colWednesday = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colThursday
        {
            get
            {
                return _colThursday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colThursday = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colFriday
        {
            get
            {
                return _colFriday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colFriday = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colSaturday
        {
            get
            {
                return _colSaturday;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colSaturday = value;
            }
        }

        internal virtual PermissionButton btnOpenContract
        {
            get
            {
                return _btnOpenContract;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value_default = btnOpenContract_Click;
                if (_btnOpenContract is not null)
                {
                    _btnOpenContract.Click -= value_default;
                }

                _btnOpenContract = value;
                if (_btnOpenContract is not null)
                {
                    _btnOpenContract.Click += value_default;
                }
            }
        }

        internal virtual DataGridViewTextBoxColumn colCustomer
        {
            get
            {
                return _colCustomer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colCustomer = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colContract
        {
            get
            {
                return _colContract;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colContract = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colItemId
        {
            get
            {
                return _colItemId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colItemId = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colType
        {
            get
            {
                return _colType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colType = value;
            }
        }

        internal virtual DataGridViewTextBoxColumn colDescription
        {
            get
            {
                return _colDescription;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colDescription = value;
            }
        }

        internal virtual SplitContainer SplitContainer1
        {
            get
            {
                return _SplitContainer1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SplitterEventHandler value_default = SplitContainer1_SplitterMoved;
                if (_SplitContainer1 is not null)
                {
                    _SplitContainer1.SplitterMoved -= value_default;
                }

                _SplitContainer1 = value;
                if (_SplitContainer1 is not null)
                {
                    _SplitContainer1.SplitterMoved += value_default;
                }
            }
        }

        private DataGridViewTextBoxColumn _colSunday;

        private DataGridViewTextBoxColumn _colMonday;

        private DataGridViewTextBoxColumn _colTuesday;

        private DataGridViewTextBoxColumn _colWednesday;

        private DataGridViewTextBoxColumn _colThursday;

        private DataGridViewTextBoxColumn _colFriday;

        private DataGridViewTextBoxColumn _colSaturday;

        private DataGridView _gvDetails;

        private Button _btnExit;

        private Button _btnPrint;

        private Button _btnOpenItem;

        private PermissionButton _btnOpenContract;

        private DataGridViewTextBoxColumn _colCustomer;

        private DataGridViewTextBoxColumn _colContract;

        private DataGridViewTextBoxColumn _colItemId;

        private DataGridViewTextBoxColumn _colType;

        private DataGridViewTextBoxColumn _colDescription;

        private SplitContainer _SplitContainer1;
    }
}
