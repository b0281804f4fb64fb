/*
 * Windows Forms window that shows one MVR report in a Crystal Reports viewer, together with its
 * contract, its driver and any error text, and lets a user attach an unmatched report to a
 * contract and a driver. A caller picks one of two entry points: LoadForReportId or
 * LoadForRequestId. Each queries SQL Server directly, fills the two combo boxes, checks
 * permissions through UpdatePerPermissions and sizes the viewer around the error panel.
 * LoadForReportId then renders the report on a background thread and hands it back to the UI
 * thread with Invoke. The _contractId, _driverId, _reportId and _receivedDate fields carry state
 * between the loaders, the combo handlers, _Validate and btnSave_Click, while _EnableEvents keeps
 * the combo handlers inactive until loading finishes. Saving writes the chosen ids back, can move
 * the driver's MVR expiration and log that change, then reloads the form and raises OnChange.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using Logic;
using Microsoft.VisualBasic;
using CrystalDecisions.Windows.Forms;
using CrystalDecisions.CrystalReports;
using System.Linq;
using System.Data.SqlClient;
using ReportingClass;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{

    /// <summary>
    /// Controls are reached through the virtual properties below rather than the underscore fields,
    /// because the property setters are where event handlers get attached and detached.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class MVRViewer : System.Windows.Forms.Form
    {
        /// <summary>
        /// Container disposed in Dispose when it is not null; nothing in InitializeComponent
        /// assigns it.
        /// </summary>
        private System.ComponentModel.IContainer components;

        private System.Windows.Forms.Label _Label1;
        private HintedComboBox _ddlContract;
        private HintedComboBox _ddlDriver;
        private System.Windows.Forms.Label _Label2;
        private System.Windows.Forms.TextBox _txtId;
        private System.Windows.Forms.Label _Label3;
        private CrystalDecisions.Windows.Forms.CrystalReportViewer _ctlReport;
        private System.Windows.Forms.Button _btnSave;
        private System.Windows.Forms.Button _btnExit;
        private Validator _validator;
        private System.Windows.Forms.GroupBox _grpError;
        private System.Windows.Forms.TextBox _txtErrorDescription;
        private System.Windows.Forms.Label _Label5;
        private System.Windows.Forms.TextBox _txtErrorCode;
        private System.Windows.Forms.Label _Label4;
        private System.Windows.Forms.Button _btnEmailMVR;
        private System.Windows.Forms.Button _btnAnnualReview;

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes sure the base Form is disposed even if disposing the
            // component container throws.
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(MVRViewer));
            Label1 = new Label();
            Label2 = new Label();
            txtId = new TextBox();
            Label3 = new Label();
            ctlReport = new CrystalDecisions.Windows.Forms.CrystalReportViewer();
            btnSave = new Button();
            btnExit = new Button();
            grpError = new GroupBox();
            txtErrorDescription = new TextBox();
            Label5 = new Label();
            txtErrorCode = new TextBox();
            Label4 = new Label();
            btnAnnualReview = new Button();
            btnEmailMVR = new Button();
            ddlDriver = new HintedComboBox();
            ddlContract = new HintedComboBox();
            validator = new Validator();
            grpError.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)validator).BeginInit();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(151, 15);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(50, 13);
            Label1.TabIndex = 0;
            Label1.Text = "Contract:";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(459, 15);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(38, 13);
            Label2.TabIndex = 3;
            Label2.Text = "Driver:";
            // 
            // txtId
            // 
            txtId.Enabled = false;
            txtId.Location = new System.Drawing.Point(39, 12);
            txtId.Name = "txtId";
            txtId.Size = new System.Drawing.Size(100, 20);
            txtId.TabIndex = 4;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new System.Drawing.Point(12, 15);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(21, 13);
            Label3.TabIndex = 5;
            Label3.Text = "ID:";
            // 
            // ctlReport
            // 
            ctlReport.Anchor = ((System.Windows.Forms.AnchorStyles)(AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right));
            ctlReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            ctlReport.Cursor = System.Windows.Forms.Cursors.Default;
            ctlReport.ActiveViewIndex = -1;
            ctlReport.Location = new System.Drawing.Point(12, 38);
            ctlReport.Name = "ctlReport";
            ctlReport.ShowLogo = false;
            ctlReport.Size = new System.Drawing.Size(726, 249);
            ctlReport.TabIndex = 6;
            ctlReport.ShowCloseButton = false;
            ctlReport.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None;
            ctlReport.EnableDrillDown = false;
            // 
            // btnSave
            // 
            btnSave.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnSave.Location = new System.Drawing.Point(828, 293);
            btnSave.Name = "btnSave";
            btnSave.Size = new System.Drawing.Size(75, 23);
            btnSave.TabIndex = 7;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnExit.Location = new System.Drawing.Point(909, 293);
            btnExit.Name = "btnExit";
            btnExit.Size = new System.Drawing.Size(75, 23);
            btnExit.TabIndex = 8;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // grpError
            // 
            grpError.Anchor = ((System.Windows.Forms.AnchorStyles)((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Right));
            grpError.Controls.Add(txtErrorDescription);
            grpError.Controls.Add(Label5);
            grpError.Controls.Add(txtErrorCode);
            grpError.Controls.Add(Label4);
            grpError.Location = new System.Drawing.Point(744, 39);
            grpError.Name = "grpError";
            grpError.Size = new System.Drawing.Size(240, 248);
            grpError.TabIndex = 9;
            grpError.TabStop = false;
            grpError.Text = "Error:";
            // 
            // txtErrorDescription
            // 
            txtErrorDescription.Anchor = ((System.Windows.Forms.AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right));
            txtErrorDescription.Enabled = false;
            txtErrorDescription.Location = new System.Drawing.Point(6, 64);
            txtErrorDescription.Multiline = true;
            txtErrorDescription.Name = "txtErrorDescription";
            txtErrorDescription.Size = new System.Drawing.Size(228, 178);
            txtErrorDescription.TabIndex = 3;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(6, 48);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(63, 13);
            Label5.TabIndex = 2;
            Label5.Text = "Description:";
            // 
            // txtErrorCode
            // 
            txtErrorCode.Anchor = ((System.Windows.Forms.AnchorStyles)((AnchorStyles.Top | AnchorStyles.Left) 
            | AnchorStyles.Right));
            txtErrorCode.Enabled = false;
            txtErrorCode.Location = new System.Drawing.Point(47, 19);
            txtErrorCode.Name = "txtErrorCode";
            txtErrorCode.Size = new System.Drawing.Size(187, 20);
            txtErrorCode.TabIndex = 1;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(6, 22);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(35, 13);
            Label4.TabIndex = 0;
            Label4.Text = "Code:";
            // 
            // btnAnnualReview
            // 
            btnAnnualReview.Location = new System.Drawing.Point(762, 10);
            btnAnnualReview.Name = "btnAnnualReview";
            btnAnnualReview.Size = new System.Drawing.Size(110, 23);
            btnAnnualReview.TabIndex = 10;
            btnAnnualReview.Text = "Annual Review";
            btnAnnualReview.UseVisualStyleBackColor = true;
            // 
            // btnEmailMVR
            // 
            btnEmailMVR.Location = new System.Drawing.Point(878, 10);
            btnEmailMVR.Name = "btnEmailMVR";
            btnEmailMVR.Size = new System.Drawing.Size(110, 23);
            btnEmailMVR.TabIndex = 11;
            btnEmailMVR.Text = "Email MVR";
            btnEmailMVR.UseVisualStyleBackColor = true;
            // 
            // ddlDriver
            // 
            ddlDriver.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlDriver.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlDriver.FormattingEnabled = true;
            ddlDriver.Location = new System.Drawing.Point(503, 12);
            ddlDriver.Name = "ddlDriver";
            ddlDriver.Size = new System.Drawing.Size(240, 21);
            ddlDriver.Strict = true;
            ddlDriver.TabIndex = 2;
            // 
            // ddlContract
            // 
            ddlContract.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlContract.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlContract.FormattingEnabled = true;
            ddlContract.Location = new System.Drawing.Point(207, 12);
            ddlContract.Name = "ddlContract";
            ddlContract.Size = new System.Drawing.Size(240, 21);
            ddlContract.Strict = true;
            ddlContract.TabIndex = 1;
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;
            // 
            // MVRViewer
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(996, 328);
            Controls.Add(btnEmailMVR);
            Controls.Add(btnAnnualReview);
            Controls.Add(grpError);
            Controls.Add(btnExit);
            Controls.Add(btnSave);
            Controls.Add(ctlReport);
            Controls.Add(Label3);
            Controls.Add(txtId);
            Controls.Add(Label2);
            Controls.Add(ddlDriver);
            Controls.Add(ddlContract);
            Controls.Add(Label1);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MinimumSize = new System.Drawing.Size(771, 299);
            Name = "MVRViewer";
            Text = "MVR Viewer";
            grpError.ResumeLayout(false);
            grpError.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)validator).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Plain accessor; like every setter here, it locks on the form instance through
        /// MethodImplOptions.Synchronized.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label1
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

        /// <summary>
        /// InitializeComponent assigns through this property, so the setter is what wires
        /// SelectedIndexChanged. It detaches from the old combo and attaches to the new one, and
        /// assigning null only detaches.
        /// </summary>
        internal virtual HintedComboBox ddlContract
        {
            get
            {
                return _ddlContract;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The lambda forwards to the parameterless ddlContract_SelectedIndexChanged, which
                // does the work. The (object, EventArgs) overload subscribed alongside it has an
                // empty body.
                EventHandler handler = (a, b) => ddlContract_SelectedIndexChanged();
                EventHandler handler2 = ddlContract_SelectedIndexChanged;
                if (_ddlContract != null)
                {
                    _ddlContract.SelectedIndexChanged -= handler;
                    _ddlContract.SelectedIndexChanged -= handler2;
                }

                _ddlContract = value;
                if (_ddlContract != null)
                {
                    _ddlContract.SelectedIndexChanged += handler;
                    _ddlContract.SelectedIndexChanged += handler2;
                }
            }
        }

        /// <summary>
        /// Same wiring as ddlContract: the lambda reaches the parameterless handler, which
        /// validates the driver choice.
        /// </summary>
        internal virtual HintedComboBox ddlDriver
        {
            get
            {
                return _ddlDriver;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = (a, b) => ddlDriver_SelectedIndexChanged();
                EventHandler handler2 = ddlDriver_SelectedIndexChanged;
                if (_ddlDriver != null)
                {
                    _ddlDriver.SelectedIndexChanged -= handler;
                    _ddlDriver.SelectedIndexChanged -= handler2;
                }

                _ddlDriver = value;
                if (_ddlDriver != null)
                {
                    _ddlDriver.SelectedIndexChanged += handler;
                    _ddlDriver.SelectedIndexChanged += handler2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label2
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

        internal virtual System.Windows.Forms.TextBox txtId
        {
            get
            {
                return _txtId;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtId = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label3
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

        internal virtual CrystalDecisions.Windows.Forms.CrystalReportViewer ctlReport
        {
            get
            {
                return _ctlReport;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ctlReport = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnSave
        {
            get
            {
                return _btnSave;
            }

            // Click is routed through a lambda to the parameterless btnSave_Click that performs
            // the save, and also to the empty two-argument overload.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = (a, b) => btnSave_Click();
                EventHandler handler2 = btnSave_Click;
                if (_btnSave != null)
                {
                    _btnSave.Click -= handler;
                    _btnSave.Click -= handler2;
                }

                _btnSave = value;
                if (_btnSave != null)
                {
                    _btnSave.Click += handler;
                    _btnSave.Click += handler2;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnExit
        {
            get
            {
                return _btnExit;
            }

            // Exit has only the lambda handler, which closes the form.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = (a, b) => btnExit_Click();
                if (_btnExit != null)
                    _btnExit.Click -= handler;

                _btnExit = value;
                if (_btnExit != null)
                    _btnExit.Click += handler;
            }
        }

        internal virtual Validator validator
        {
            get
            {
                return _validator;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _validator = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grpError
        {
            get
            {
                return _grpError;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grpError = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtErrorDescription
        {
            get
            {
                return _txtErrorDescription;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtErrorDescription = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label5
        {
            get
            {
                return _Label5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtErrorCode
        {
            get
            {
                return _txtErrorCode;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtErrorCode = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label4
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

        internal virtual System.Windows.Forms.Button btnEmailMVR
        {
            get
            {
                return _btnEmailMVR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Unlike the lambda-based properties, this one subscribes the two-argument handler
                // directly, because that overload holds the logic.
                EventHandler handler = new EventHandler(btnEmailMVR_Click);
                if (_btnEmailMVR != null)
                    _btnEmailMVR.Click -= handler;

                _btnEmailMVR = value;
                if (_btnEmailMVR != null)
                    _btnEmailMVR.Click += handler;
            }
        }

        internal virtual System.Windows.Forms.Button btnAnnualReview
        {
            get
            {
                return _btnAnnualReview;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Subscribes the two-argument handler directly, as btnEmailMVR does.
                EventHandler handler = new EventHandler(btnAnnualReview_Click);
                if (_btnAnnualReview != null)
                    _btnAnnualReview.Click -= handler;

                _btnAnnualReview = value;
                if (_btnAnnualReview != null)
                    _btnAnnualReview.Click += handler;
            }
        }

        /// <summary>
        /// Parameterless callback type used to tell an owner that the report was saved.
        /// </summary>
        public delegate void OnChangeCallback();

        /// <summary>
        /// Invoked only at the end of a successful save and reload in btnSave_Click; it stays null
        /// unless a caller assigns it.
        /// </summary>
        public OnChangeCallback OnChange
        {
            get
            {
                return _OnChange;
            }

            set
            {
                _OnChange = value;
            }
        }
        private OnChangeCallback _OnChange;

        // autosave system
        SaveMonitor _SaveMonitor;

        // threading system
        private ThreadPool _ThreadPool;

        // event handling
        private bool _EnableEvents;

        // data keys
        private int _reportId;
        /// <summary>
        /// Zero means the report has no contract yet, so the user must choose one. A positive value
        /// locks the combo. LoadForRequestId can set -1 when the request resolves to no contract.
        /// </summary>
        private int _contractId;
        /// <summary>
        /// Same convention as _contractId: zero marks an unmatched driver that the user has to
        /// pick.
        /// </summary>
        private int _driverId;
        /// <summary>
        /// Read from the report row. btnSave_Click adds one year to it to get the new MVR
        /// expiration.
        /// </summary>
        private DateTime _receivedDate;

        /// <summary>
        /// The collaborators are built before InitializeComponent runs, and _EnableEvents starts
        /// false so that the property setters can attach combo handlers without those handlers
        /// acting during layout.
        /// </summary>
        public MVRViewer()
        {

            // Stops background report generation when the window closes; see Me_FormClosing.
            FormClosing += (a, b) => Me_FormClosing();

            // autosave system
            _SaveMonitor = new SaveMonitor(this, null);

            // threading system
            _ThreadPool = new ThreadPool(this);

            // event handling
            _EnableEvents = false;

            // call InitializeComponent at end (so that object are available)
            InitializeComponent();
        }

        #region Data Fetching

        /// <summary>
        /// Read-only view of an MVR request rather than a stored report. It resolves the request's
        /// contract and driver for display, shows the request's response errors, locks both combos
        /// and hides Save. _EnableEvents is never turned back on here.
        /// </summary>
        public void LoadForRequestId(int requestId)
        {

            // data keys
            _reportId = 0;
            // Replaces any date left over from an earlier load. Save is hidden in this mode, so
            // btnSave_Click cannot use the value.
            _receivedDate = new DateTime(9998, 9, 9);

            // event handling
            _EnableEvents = false;

            // reset form
            ddlContract.Items.Clear();
            // Each combo ends up with one display string, and neither has an item selected.
            ddlDriver.Items.Clear();

            // fetch data
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // One command object is reused for both queries, and its requestId parameter is
                // shared between them.
                var cmd = new SqlCommand("", conn);

                // convert request to contract and driver
                cmd.CommandText = @"SELECT ISNULL(sc.id, -1), ISNULL(cust.name, ''), ISNULL(d.id, -1), ISNULL(d.LastName+', '+d.FirstName+' '+d.MiddleName, rLastName+', '+rFirstName)
                FROM SuperVision_MVRRequest req LEFT JOIN Driver d ON d.id=req.driverId
                LEFT JOIN ServiceContract sc ON sc.id=ISNULL(d.contractId,req.rContractId) LEFT JOIN Customer cust ON cust.id=sc.customerId
                WHERE req.id=@requestId";
                // In SQL Server, string + NULL gives NULL. If MiddleName is NULL, the joined
                // driver name falls back to the request's rLastName and rFirstName. A missing
                // driver or contract row yields -1 in place of an id.
                cmd.Parameters.AddWithValue("requestId", requestId);
                using (var rd = cmd.ExecuteReader())
                {
                    // The request id must exist. If Read returns false, indexing rd throws.
                    rd.Read();
                    _contractId = Conversions.ToInteger(rd[0]);
                    ddlContract.Items.Add(rd[1]);
                    // A -1 from ISNULL is not 0, so UpdatePerPermissions takes the "View MVR"
                    // branch for an unresolved request.
                    _driverId = Conversions.ToInteger(rd[2]);
                    ddlDriver.Items.Add(rd[3]);
                }

                // set permissions
                UpdatePerPermissions(User.current.GeneratePermissionFunc());

                // get error
                cmd.CommandText = @"SELECT ISNULL(ResponseErrors,'') FROM SuperVision_MVRRequest WHERE id=@requestId";
                txtErrorCode.Text = "";
                txtErrorDescription.Text = Conversions.ToString(cmd.ExecuteScalar());
                // Narrows the viewer so it ends before the error panel. With the design layout
                // this is 744 minus the GroupBox default margin of 3 minus 12, which gives 729.
                // checked makes an overflow throw instead of wrapping.
                ctlReport.Width = checked(grpError.Left - grpError.Margin.Left - ctlReport.Left);
                grpError.Visible = true;
            }

            // disable user input
            ddlContract.Enabled = false;
            ddlDriver.Enabled = false;
            // The report viewer is never given a source in this mode; only the error text is
            // shown.
            btnSave.Visible = false;
        }

        /// <summary>
        /// Main entry point. It reads the report's keys, locks any combo whose id is already set
        /// and fills the other from active lists, shows or hides the error panel, starts report
        /// rendering, and only then re-enables combo events. btnSave_Click also calls it to refresh
        /// after a save.
        /// </summary>
        public void LoadForReportId(int reportId)
        {

            // data keys
            _reportId = reportId;
            // The id is shown in the disabled ID box as text.
            txtId.Text = Conversions.ToString(reportId);

            // event handling
            _EnableEvents = false;

            // reset form
            ddlContract.Items.Clear();
            // Clearing happens while _EnableEvents is false, so any SelectedIndexChanged raised by
            // the clear returns at once.
            ddlDriver.Items.Clear();

            // fetch data
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                var cmd = new SqlCommand(@"SELECT contractId,driverId,receivedDate FROM SuperVision_MVRReport WHERE id=@reportId", conn);
                cmd.Parameters.AddWithValue("reportId", reportId);
                // reportId must exist in SuperVision_MVRReport. Otherwise Read returns false and
                // the indexers throw.
                var rd = cmd.ExecuteReader();
                rd.Read();
                _contractId = rd[0].ToInteger();
                _driverId = rd[1].ToInteger();
                _receivedDate = rd[2].ToDate();
            }

            // set permissions
            UpdatePerPermissions(User.current.GeneratePermissionFunc());

            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // The command is reused, so the contractId parameter added in the first branch
                // stays in the collection when the driver query runs. SQL Server ignores the extra
                // parameter.
                var cmd = new SqlCommand("", conn);

                // show contract
                if (_contractId > 0)
                {
                    cmd.CommandText = "SELECT c.Name+' - '+CONVERT(VARCHAR,sc.id) FROM ServiceContract sc LEFT JOIN Customer c ON sc.CustomerID=c.ID WHERE sc.id=@contractId";
                    cmd.Parameters.AddWithValue("contractId", _contractId);
                    ddlContract.Items.Add(cmd.ExecuteScalar());
                    // Selecting index 0 here cannot trigger _RefreshDrivers because events are
                    // still disabled.
                    ddlContract.SelectedIndex = 0;
                    ddlContract.Enabled = false;
                }
                else
                    ddlContract.Items.AddRange(ServiceContract.ListActiveNotDPQ().Select(contract => new ListItem(contract.Value, contract.Key)).ToArray());

                // show driver
                if (_driverId > 0)
                {
                    cmd.CommandText = "SELECT LastName+', '+FirstName+' '+MiddleName FROM Driver WHERE id=@driverId";
                    cmd.Parameters.AddWithValue("driverId", _driverId);
                    ddlDriver.Items.Add(cmd.ExecuteScalar());
                    ddlDriver.SelectedIndex = 0;
                    ddlDriver.Enabled = false;
                }
                else
                {
                    // With no driver on the report, the driver list comes from the fixed contract
                    // or, when _contractId is 0, from whatever the contract combo currently
                    // selects.
                    _RefreshDrivers();
                }
            }

            // show error
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                var cmd = new SqlCommand("SELECT ErrorCode,ErrorDescription FROM SuperVision_MVRReport WHERE id=@reportId", conn);
                cmd.Parameters.AddWithValue("reportId", reportId);
                var rd = cmd.ExecuteReader();
                // A row with a NULL ErrorCode means no error: the panel is hidden and the viewer
                // widened.
                if (rd.Read() && Information.IsDBNull(rd["ErrorCode"]))
                {
                    txtErrorCode.Text = "";
                    txtErrorDescription.Text = "";
                    // Sets the width to the panel's right edge coordinate. At the design size that
                    // is 744 + 240 = 984, so a viewer starting at x 12 ends at 996, the client
                    // width.
                    ctlReport.Width = grpError.Right;
                    grpError.Visible = false;
                }
                else
                {
                    txtErrorCode.Text = Conversions.ToString(rd["ErrorCode"]);
                    txtErrorDescription.Text = Conversions.ToString(rd["ErrorDescription"]);
                    ctlReport.Width = checked(grpError.Left - grpError.Margin.Left - ctlReport.Left);
                    grpError.Visible = true;
                }
            }

            // fetch report
            _GenerateReportAsync();

            // show save button
            btnSave.Visible = (_contractId==0) | (_driverId==0);

            // event handling
            _EnableEvents = true;
        }

        /// <summary>
        /// Chooses which permission to check from the loaded ids: "Edit Unmatched MVR" when either
        /// id is 0, otherwise "View MVR". It closes the form when the permission is missing. The
        /// caller passes in the permission lookup.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            if ((_contractId == 0) | (_driverId == 0))
            {
                if (!permFunc("Edit Unmatched MVR")) Close();
            }
            else
            {
                if (!permFunc("View MVR")) Close();
            }
        }

        #endregion

        #region Controls & Events

        private void Me_FormClosing()
        {
            // Clearing the callbacks before Abort means a failure raised while stopping the worker
            // cannot reach the onError handler, which would Invoke onto this closing form and call
            // Close again.
            _ThreadPool.onError = null;
            _ThreadPool.onBusy = null;
            _ThreadPool.Abort();
        }

        private void btnExit_Click()
        {
            Close();
        }

        /// <summary>
        /// Save is visible only for unmatched reports. The order is: validate, ask about the
        /// expiration, write inside one connection, then reload and notify. An exception in the
        /// write step stops everything before the reload.
        /// </summary>
        private void btnSave_Click()
        {

            // verify changes
            if (!_Validate()) return;

            // prompt
            My.MyProject.Forms.YesNoPrompt.ShowDialog("Update MVR Expiration", "Would you like to update the MVR Expiration of the Driver?", null);
            // The prompt's answer is read from the shared YesNoPrompt form after its ShowDialog
            // returns.
            var setMVRExpire = My.MyProject.Forms.YesNoPrompt.choice;

            // save data
            try
            {
                using (var conn = new SqlConnection(Database.ConnectionString))
                {
                    conn.Open();
                    var cmd = new SqlCommand("", conn);

                    // save report
                    cmd.Parameters.AddWithValue("reportId", _reportId);
                    // A fixed driver id wins over the combo. The same @driverId value is reused by
                    // the edit-log insert and the Driver update below.
                    cmd.Parameters.AddWithValue("driverId", _driverId > 0 ? _driverId : ddlDriver.SelectedId());
                    // When the contract is already fixed, only the driver column is written.
                    // Otherwise the chosen contract is written too.
                    if (_contractId > 0)
                        cmd.CommandText = @"UPDATE SuperVision_MVRReport SET driverId=@driverId WHERE id=@reportId";
                    else
                    {
                        cmd.CommandText = @"UPDATE SuperVision_MVRReport SET contractId=@contractId,driverId=@driverId WHERE id=@reportId";
                        cmd.Parameters.AddWithValue("contractId", ddlContract.SelectedId());
                    }
                    cmd.ExecuteNonQuery();

                    if (setMVRExpire)
                    {

                        // get new mvr expiration date
                        var mvrExp = _receivedDate.AddYears(1);

                        // save log
                        cmd.CommandText = @"INSERT INTO EditLog (EditDate,EditBy,Item,ItemId,FieldName,OldValue,NewValue)
                        SELECT GETDATE(),@editedBy,'Driver',@driverId,'MVR Expire',mvrExpire,@mvrExpire
                        FROM Driver WHERE id=@driverId";
                        // These parameters join the ones already on the command and are shared by
                        // the insert and the update that follows.
                        cmd.Parameters.AddWithValue("mvrExpire", mvrExp);
                        cmd.Parameters.AddWithValue("editedBy", User.current.username);
                        cmd.ExecuteNonQuery();

                        // save driver data
                        cmd.CommandText = @"UPDATE Driver SET mvrExpire=@mvrExpire, 
                            EditedDate=GETDATE(),EditedBy=@editedBy
                        WHERE id=@driverId";
                        cmd.ExecuteNonQuery();
                    }
                }
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to save MVR.", ex);
                return;
            }

            // refresh
            try
            {
                // Reloading reads the now-saved ids back. With both ids non-zero, the combos lock
                // and Save is hidden again.
                _SaveMonitor.SignalSave(btnSave);
                LoadForReportId(_reportId);
                OnChange?.Invoke();
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to reload MVR.", ex);
            }
        }

        /// <summary>
        /// Ignored during loading. Otherwise it reloads the driver list for the newly chosen
        /// contract and refreshes the required-field markers.
        /// </summary>
        private void ddlContract_SelectedIndexChanged()
        {
            if ((!_EnableEvents)) return;
            _RefreshDrivers();
            _Validate();
        }

        /// <summary>
        /// Only re-runs validation so the driver's required marker clears or appears.
        /// </summary>
        private void ddlDriver_SelectedIndexChanged()
        {
            if ((!_EnableEvents)) return;
            _Validate();
        }

        #endregion

        #region Methods

        /// <summary>
        /// Any exception on the worker is marshalled to the UI thread, where it is reported and the
        /// form is closed. This callback stays in place until Me_FormClosing clears it.
        /// </summary>
        private void _GenerateReportAsync()
        {
            // configure threads
            _ThreadPool.onError = (ex) => Invoke(new MethodInvoker(() => { this.HandleException("Error opening MVR.", ex); Close(); }));

            // threads
            _ThreadPool.Start(() => { _GenerateReport(); });
        }

        /// <summary>
        /// Runs on the pool thread. It builds the report object for the current _reportId, then
        /// uses Invoke because the viewer control must be touched on the UI thread.
        /// </summary>
        private void _GenerateReport()
        {

            // generate reports
            object report = Reporting.MvrReportPrint(JR.CAMSReportingSetup, 2, _reportId, true);

            // update gui
            Invoke(new MethodInvoker(() =>
            {
                ctlReport.ReportSource = report;
            }));
        }

        /// <summary>
        /// The blank first item gives the combo an empty choice, so _Validate can flag it as
        /// required. Drivers come from the fixed contract when one is set, otherwise from the
        /// contract combo's selection.
        /// </summary>
        private void _RefreshDrivers()
        {
            ddlDriver.Items.Clear();
            ddlDriver.Items.Add(new ListItem());
            if (_contractId > 0)
            {
                ddlDriver.Items.AddRange(Driver.ListForContract(_contractId).Select(driver => new ListItem(driver.Value, driver.Key)).ToArray());
            }
            else
            {
                ddlDriver.Items.AddRange(Driver.ListForContract(ddlContract.SelectedId()).Select(driver => new ListItem(driver.Value, driver.Key)).ToArray());
            }
        }

        /// <summary>
        /// Returns false and marks the control with "required" when an id is both unset on the
        /// report and unselected in its combo. Example: _contractId 0 and no contract chosen marks
        /// ddlContract. A combo whose id is already fixed is never checked.
        /// </summary>
        private bool _Validate()
        {

            // reset validator
            validator.Clear();

            // validate
            if (_contractId == 0 && ddlContract.SelectedId() == 0) validator.SetError(ddlContract, "required");
            if (_driverId == 0 && ddlDriver.SelectedId() == 0) validator.SetError(ddlDriver, "required");

            // validation failed
            if (validator.HasErrors()) return false;
            return true;
        }

        #endregion

        /// <summary>
        /// Empty overload attached beside the lambda handler; the save logic is in the
        /// parameterless btnSave_Click.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
        }

        private void ddlDriver_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void ddlContract_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Passes the current contract, driver and report ids to the shared MVREmailClientStaff
        /// form, then shows it modally over this form's parent.
        /// </summary>
        private void btnEmailMVR_Click(object sender, EventArgs e)
        {
            

            try
            {

                // RefreshGridView runs before ShowModal, so the grid holds this report's data when
                // it opens.
                My.MyProject.Forms.MVREmailClientStaff.RefreshGridView(_contractId, _driverId, _reportId);
                ((Form)My.MyProject.Forms.MVREmailClientStaff).ShowModal(ParentForm);
                

            }
            catch (Exception ex)
            {

                this.HandleException("Unable to load MVR Email.", ex);
            }
        }

        /// <summary>
        /// Loads the shared annual review form for the current report and shows it modally over
        /// this form's parent. Any failure is reported through HandleException.
        /// </summary>
        private void btnAnnualReview_Click(object sender, EventArgs e)
        {
            try
            {
                
                // After LoadForRequestId, _reportId is 0, so this receives 0 in that mode.
                My.MyProject.Forms.DriverAnnualReviewForm.LoadForReportId(_reportId);
                My.MyProject.Forms.DriverAnnualReviewForm.ShowModal(ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Unable to load MVR Email.", ex);
            }
        }
    }
}
