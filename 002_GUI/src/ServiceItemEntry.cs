/*
 * Lets a user create or edit one vehicle service item: the record lives in a VehicleServiceItem,
 * _FillForm copies it into the controls and _GetUserEdits copies the controls back before Save.
 * The Load methods choose the item and contract. _FillForm then queries the vehicles and, through
 * _RefreshServiceTypes, the active maintenance schedules, caching each schedule's day and mileage
 * intervals in _ScheduleInfos. Those cached intervals set the derived next service date and decide
 * which fields the validator marks as required, both in the change handlers and again in _Validate
 * before saving. The contract and item ids are kept in static fields, so every open instance of
 * the form shares them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    /// <summary>
    /// Designer-built form for one service item. Each event-carrying control is a property whose
    /// setter moves the handler from the old control to the new one, so the control assignments in
    /// InitializeComponent are also what wire the Click, SelectedIndexChanged, ValueChanged and
    /// TextChanged handlers.
    /// </summary>
    [DesignerGenerated]
    public class ServiceItemEntry : Form
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            // The base disposal runs in the finally block, so it still happens if disposing the
            // component container throws.
            try
            {
                if (disposing && components is object)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ServiceItemEntry));
            btnExit = new Button();
            Label1 = new Label();
            txtDescription = new TextBox();
            Label2 = new Label();
            dtService = new DateTimePicker();
            dtNextService = new DateTimePicker();
            Label3 = new Label();
            Label4 = new Label();
            Label5 = new Label();
            Label6 = new Label();
            txtEntered = new TextBox();
            txtEdited = new TextBox();
            Label7 = new Label();
            Label8 = new Label();
            txtCost = new NumericTextbox();
            txtOdometer = new NumericTextbox();
            ddlServiceType = new HintedComboBox();
            btnSave = new PermissionButton();
            btnNew = new PermissionButton();
            validator = new Validator();
            Label9 = new Label();
            ddlVehicle = new HintedComboBox();
            txtMechanic = new TextBox();
            Label10 = new Label();
            TabControl1 = new TabControl();
            TabPage1 = new TabPage();
            lstMaintenanceSchedules = new CheckedListBox();
            TabPage2 = new TabPage();
            MaintenanceDocuments1 = new MaintenanceDocuments();
            ((ISupportInitialize)validator).BeginInit();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            TabPage2.SuspendLayout();
            SuspendLayout();
            // 
            // btnExit
            // 
            btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnExit.Location = new Point(1003, 649);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(75, 23);
            btnExit.TabIndex = 103;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(35, 72);
            Label1.Name = "Label1";
            Label1.Size = new Size(78, 13);
            Label1.TabIndex = 105;
            Label1.Text = "Service Tasks:";
            // 
            // txtDescription
            // 
            txtDescription.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            txtDescription.Location = new Point(120, 271);
            txtDescription.MaxLength = 4000;
            txtDescription.Multiline = true;
            txtDescription.Name = "txtDescription";
            txtDescription.Size = new Size(932, 217);
            txtDescription.TabIndex = 5;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(51, 271);
            Label2.Name = "Label2";
            Label2.Size = new Size(63, 13);
            Label2.TabIndex = 107;
            Label2.Text = "Description:";
            // 
            // dtService
            // 
            dtService.Format = DateTimePickerFormat.Short;
            dtService.Location = new Point(120, 216);
            dtService.Name = "dtService";
            dtService.Size = new Size(100, 20);
            dtService.TabIndex = 3;
            // 
            // dtNextService
            // 
            dtNextService.Format = DateTimePickerFormat.Short;
            dtNextService.Location = new Point(120, 242);
            dtNextService.Name = "dtNextService";
            dtNextService.Size = new Size(100, 20);
            dtNextService.TabIndex = 4;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(42, 219);
            Label3.Name = "Label3";
            Label3.Size = new Size(72, 13);
            Label3.TabIndex = 110;
            Label3.Text = "Service Date:";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new Point(17, 245);
            Label4.Name = "Label4";
            Label4.Size = new Size(97, 13);
            Label4.TabIndex = 111;
            Label4.Text = "Next Service Date:";
            // 
            // Label5
            // 
            Label5.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Label5.AutoSize = true;
            Label5.Location = new Point(57, 497);
            Label5.Name = "Label5";
            Label5.Size = new Size(56, 13);
            Label5.TabIndex = 114;
            Label5.Text = "Odometer:";
            // 
            // Label6
            // 
            Label6.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Label6.AutoSize = true;
            Label6.Location = new Point(82, 523);
            Label6.Name = "Label6";
            Label6.Size = new Size(31, 13);
            Label6.TabIndex = 115;
            Label6.Text = "Cost:";
            // 
            // txtEntered
            // 
            txtEntered.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            txtEntered.Enabled = false;
            txtEntered.Location = new Point(119, 546);
            txtEntered.Name = "txtEntered";
            txtEntered.Size = new Size(248, 20);
            txtEntered.TabIndex = 116;
            // 
            // txtEdited
            // 
            txtEdited.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            txtEdited.Enabled = false;
            txtEdited.Location = new Point(119, 572);
            txtEdited.Name = "txtEdited";
            txtEdited.Size = new Size(248, 20);
            txtEdited.TabIndex = 117;
            // 
            // Label7
            // 
            Label7.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Label7.AutoSize = true;
            Label7.Location = new Point(66, 549);
            Label7.Name = "Label7";
            Label7.Size = new Size(47, 13);
            Label7.TabIndex = 118;
            Label7.Text = "Entered:";
            // 
            // Label8
            // 
            Label8.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            Label8.AutoSize = true;
            Label8.Location = new Point(73, 575);
            Label8.Name = "Label8";
            Label8.Size = new Size(40, 13);
            Label8.TabIndex = 119;
            Label8.Text = "Edited:";
            // 
            // txtCost
            // 
            txtCost.allowDecimals = true;
            txtCost.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            txtCost.Location = new Point(119, 520);
            txtCost.Name = "txtCost";
            txtCost.paddedLength = 0;
            txtCost.Size = new Size(100, 20);
            txtCost.TabIndex = 7;
            // 
            // txtOdometer
            // 
            txtOdometer.allowDecimals = false;
            txtOdometer.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            txtOdometer.Location = new Point(119, 494);
            txtOdometer.Name = "txtOdometer";
            txtOdometer.paddedLength = 0;
            txtOdometer.Size = new Size(100, 20);
            txtOdometer.TabIndex = 6;
            // 
            // ddlServiceType
            // 
            ddlServiceType.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlServiceType.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlServiceType.FormattingEnabled = true;
            ddlServiceType.Location = new Point(643, 64);
            ddlServiceType.Name = "ddlServiceType";
            ddlServiceType.Size = new Size(248, 21);
            ddlServiceType.Strict = true;
            ddlServiceType.TabIndex = 2;
            ddlServiceType.Visible = false;
            // 
            // btnSave
            // 
            btnSave.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnSave.HasPermission = true;
            btnSave.Location = new Point(922, 649);
            btnSave.Name = "btnSave";
            btnSave.Size = new Size(75, 23);
            btnSave.TabIndex = 102;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            // 
            // btnNew
            // 
            btnNew.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnNew.HasPermission = true;
            btnNew.Location = new Point(841, 649);
            btnNew.Name = "btnNew";
            btnNew.Size = new Size(75, 23);
            btnNew.TabIndex = 100;
            btnNew.Text = "New";
            btnNew.UseVisualStyleBackColor = true;
            // 
            // validator
            // 
            validator.ContainerControl = this;
            validator.Enabled = true;
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Location = new Point(68, 19);
            Label9.Name = "Label9";
            Label9.Size = new Size(45, 13);
            Label9.TabIndex = 120;
            Label9.Text = "Vehicle:";
            // 
            // ddlVehicle
            // 
            ddlVehicle.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlVehicle.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlVehicle.FormattingEnabled = true;
            ddlVehicle.Location = new Point(119, 16);
            ddlVehicle.Name = "ddlVehicle";
            ddlVehicle.Size = new Size(248, 21);
            ddlVehicle.Strict = true;
            ddlVehicle.TabIndex = 0;
            // 
            // txtMechanic
            // 
            txtMechanic.Location = new Point(119, 43);
            txtMechanic.MaxLength = 100;
            txtMechanic.Name = "txtMechanic";
            txtMechanic.Size = new Size(248, 20);
            txtMechanic.TabIndex = 1;
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Location = new Point(17, 46);
            Label10.Name = "Label10";
            Label10.Size = new Size(96, 13);
            Label10.TabIndex = 122;
            Label10.Text = "Vendor/Mechanic:";
            // 
            // TabControl1
            // 
            TabControl1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Location = new Point(12, 12);
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new Size(1066, 631);
            TabControl1.TabIndex = 123;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(lstMaintenanceSchedules);
            TabPage1.Controls.Add(ddlVehicle);
            TabPage1.Controls.Add(Label10);
            TabPage1.Controls.Add(ddlServiceType);
            TabPage1.Controls.Add(txtMechanic);
            TabPage1.Controls.Add(Label1);
            TabPage1.Controls.Add(txtDescription);
            TabPage1.Controls.Add(Label9);
            TabPage1.Controls.Add(Label2);
            TabPage1.Controls.Add(Label8);
            TabPage1.Controls.Add(dtService);
            TabPage1.Controls.Add(Label7);
            TabPage1.Controls.Add(dtNextService);
            TabPage1.Controls.Add(txtEdited);
            TabPage1.Controls.Add(Label3);
            TabPage1.Controls.Add(txtEntered);
            TabPage1.Controls.Add(Label4);
            TabPage1.Controls.Add(Label6);
            TabPage1.Controls.Add(txtOdometer);
            TabPage1.Controls.Add(Label5);
            TabPage1.Controls.Add(txtCost);
            TabPage1.Location = new Point(4, 22);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new Padding(3);
            TabPage1.Size = new Size(1058, 605);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "Service Item";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // lstMaintenanceSchedules
            // 
            lstMaintenanceSchedules.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            lstMaintenanceSchedules.FormattingEnabled = true;
            lstMaintenanceSchedules.IntegralHeight = false;
            lstMaintenanceSchedules.Location = new Point(119, 72);
            lstMaintenanceSchedules.MaximumSize = new Size(248, 1000);
            lstMaintenanceSchedules.Name = "lstMaintenanceSchedules";
            lstMaintenanceSchedules.Size = new Size(248, 138);
            lstMaintenanceSchedules.TabIndex = 123;
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(MaintenanceDocuments1);
            TabPage2.Location = new Point(4, 22);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new Padding(3);
            TabPage2.Size = new Size(1058, 605);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "Documents";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // MaintenanceDocuments1
            // 
            MaintenanceDocuments1.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            MaintenanceDocuments1.Location = new Point(6, 6);
            MaintenanceDocuments1.Name = "MaintenanceDocuments1";
            MaintenanceDocuments1.Size = new Size(1046, 593);
            MaintenanceDocuments1.TabIndex = 0;
            // 
            // ServiceItemEntry
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1090, 684);
            Controls.Add(TabControl1);
            Controls.Add(btnExit);
            Controls.Add(btnSave);
            Controls.Add(btnNew);
            Icon = (Icon)resources.GetObject("$this.Icon");
            MinimumSize = new Size(367, 359);
            Name = "ServiceItemEntry";
            Text = "Service Item Entry";
            ((ISupportInitialize)validator).EndInit();
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage1.PerformLayout();
            TabPage2.ResumeLayout(false);
            ResumeLayout(false);
        }

        /// <summary>
        /// The setter detaches btnNew_Click from the outgoing button before attaching it to the
        /// incoming one, so reassigning the control never leaves a handler on both. A null value
        /// only detaches.
        /// </summary>
        internal virtual PermissionButton btnNew
        {
            get => _btnNew;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnNew != null)
                    _btnNew.Click -= btnNew_Click;
                _btnNew = value;
                if (_btnNew != null)
                    _btnNew.Click += btnNew_Click;
            }
        }

        internal virtual PermissionButton btnSave
        {
            get => _btnSave;
            // Synchronized locks on the form instance for the duration of the setter.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnSave != null)
                    _btnSave.Click -= btnSave_Click;
                _btnSave = value;
                if (_btnSave != null)
                    _btnSave.Click += btnSave_Click;
            }
        }

        internal virtual Button btnExit
        {
            get => _btnExit;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnExit != null)
                    _btnExit.Click -= btnExit_Click;
                _btnExit = value;
                if (_btnExit != null)
                    _btnExit.Click += btnExit_Click;
            }
        }

        /// <summary>
        /// The handler is wired here, so it also fires for changes made in code, such as SelectId
        /// and Items.Clear in _RefreshServiceTypes and ddlVehicle_SelectedIndexChanged, not only
        /// for user picks.
        /// </summary>
        internal virtual HintedComboBox ddlServiceType
        {
            get => _ddlServiceType;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ddlServiceType != null)
                    _ddlServiceType.SelectedIndexChanged -= ddlServiceType_SelectedIndexChanged;
                _ddlServiceType = value;
                if (_ddlServiceType != null)
                    _ddlServiceType.SelectedIndexChanged += ddlServiceType_SelectedIndexChanged;
            }
        }

        internal virtual Label Label1 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label1; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label1 = value; }

        internal virtual TextBox txtDescription { [MethodImpl(MethodImplOptions.Synchronized)] get => _txtDescription; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtDescription = value; }

        internal virtual Label Label2 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label2; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label2 = value; }

        internal virtual DateTimePicker dtService { [MethodImpl(MethodImplOptions.Synchronized)] get => _dtService; [MethodImpl(MethodImplOptions.Synchronized)] set => _dtService = value; }

        /// <summary>
        /// ValueChanged fires whenever _FillForm or ddlServiceType_SelectedIndexChanged assigns
        /// Value, so the required check re-runs on every programmatic date change.
        /// </summary>
        internal virtual DateTimePicker dtNextService
        {
            get => _dtNextService;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_dtNextService != null)
                    _dtNextService.ValueChanged -= dtNextService_ValueChanged;
                _dtNextService = value;
                if (_dtNextService != null)
                    _dtNextService.ValueChanged += dtNextService_ValueChanged;
            }
        }

        internal virtual Label Label3 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label3; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label3 = value; }

        internal virtual Label Label4 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label4; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label4 = value; }

        internal virtual NumericTextbox txtOdometer
        {
            get => _txtOdometer;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOdometer != null)
                    _txtOdometer.TextChanged -= txtOdometer_TextChanged;
                _txtOdometer = value;
                if (_txtOdometer != null)
                    _txtOdometer.TextChanged += txtOdometer_TextChanged;
            }
        }

        internal virtual NumericTextbox txtCost { [MethodImpl(MethodImplOptions.Synchronized)] get => _txtCost; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtCost = value; }

        internal virtual Label Label5 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label5; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label5 = value; }

        internal virtual Label Label6 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label6; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label6 = value; }

        internal virtual TextBox txtEntered { [MethodImpl(MethodImplOptions.Synchronized)] get => _txtEntered; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtEntered = value; }

        internal virtual TextBox txtEdited { [MethodImpl(MethodImplOptions.Synchronized)] get => _txtEdited; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtEdited = value; }

        internal virtual Label Label7 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label7; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label7 = value; }

        internal virtual Label Label8 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label8; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label8 = value; }

        internal virtual Validator validator { [MethodImpl(MethodImplOptions.Synchronized)] get => _validator; [MethodImpl(MethodImplOptions.Synchronized)] set => _validator = value; }

        /// <summary>
        /// The vehicle handler rewrites _serviceItem.vehicleId and rebuilds the service type list,
        /// so changing the vehicle discards the current schedule choice.
        /// </summary>
        internal virtual HintedComboBox ddlVehicle
        {
            get => _ddlVehicle;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ddlVehicle != null)
                    _ddlVehicle.SelectedIndexChanged -= ddlVehicle_SelectedIndexChanged;
                _ddlVehicle = value;
                if (_ddlVehicle != null)
                    _ddlVehicle.SelectedIndexChanged += ddlVehicle_SelectedIndexChanged;
            }
        }

        internal virtual Label Label9 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label9; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label9 = value; }

        internal virtual Label Label10 { [MethodImpl(MethodImplOptions.Synchronized)] get => _Label10; [MethodImpl(MethodImplOptions.Synchronized)] set => _Label10 = value; }

        internal virtual TextBox txtMechanic { [MethodImpl(MethodImplOptions.Synchronized)] get => _txtMechanic; [MethodImpl(MethodImplOptions.Synchronized)] set => _txtMechanic = value; }

        internal virtual TabControl TabControl1 { [MethodImpl(MethodImplOptions.Synchronized)] get => _TabControl1; [MethodImpl(MethodImplOptions.Synchronized)] set => _TabControl1 = value; }

        internal virtual TabPage TabPage1 { [MethodImpl(MethodImplOptions.Synchronized)] get => _TabPage1; [MethodImpl(MethodImplOptions.Synchronized)] set => _TabPage1 = value; }

        internal virtual TabPage TabPage2 { [MethodImpl(MethodImplOptions.Synchronized)] get => _TabPage2; [MethodImpl(MethodImplOptions.Synchronized)] set => _TabPage2 = value; }

        internal virtual CheckedListBox lstMaintenanceSchedules { [MethodImpl(MethodImplOptions.Synchronized)] get => _lstMaintenanceSchedules; [MethodImpl(MethodImplOptions.Synchronized)] set => _lstMaintenanceSchedules = value; }

        internal virtual MaintenanceDocuments MaintenanceDocuments1 { [MethodImpl(MethodImplOptions.Synchronized)] get => _MaintenanceDocuments1; [MethodImpl(MethodImplOptions.Synchronized)] set => _MaintenanceDocuments1 = value; }

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private PermissionButton _btnNew;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private PermissionButton _btnSave;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Button _btnExit;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private HintedComboBox _ddlServiceType;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TextBox _txtDescription;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label2;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTimePicker _dtService;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private DateTimePicker _dtNextService;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label3;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label4;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private NumericTextbox _txtOdometer;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private NumericTextbox _txtCost;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label5;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label6;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TextBox _txtEntered;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TextBox _txtEdited;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label7;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label8;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Validator _validator;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private HintedComboBox _ddlVehicle;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label9;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Label _Label10;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TextBox _txtMechanic;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TabControl _TabControl1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TabPage _TabPage1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private TabPage _TabPage2;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private CheckedListBox _lstMaintenanceSchedules;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private MaintenanceDocuments _MaintenanceDocuments1;

        /// <summary>
        /// The item being edited. It is replaced by each Load method and is null only until the
        /// constructor assigns it, which is after InitializeComponent has run.
        /// </summary>
        private VehicleServiceItem _serviceItem;
        /// <summary>
        /// Created before InitializeComponent with this form. After each successful save it is
        /// signalled with btnSave.
        /// </summary>
        private readonly SaveMonitor _monitor;

        /// <summary>
        /// Repeat intervals of one maintenance schedule, read from daySchedule and mileageSchedule.
        /// A null interval means the schedule does not repeat by that measure, so the matching
        /// field is not required.
        /// </summary>
        private struct ScheduleInfo
        {
            [DebuggerBrowsable(DebuggerBrowsableState.Never)]
            private int? _daySchedule;

            public int? daySchedule { get => _daySchedule; set => _daySchedule = value; }

            [DebuggerBrowsable(DebuggerBrowsableState.Never)]
            private int? _mileageSchedule;

            public int? mileageSchedule { get => _mileageSchedule; set => _mileageSchedule = value; }
        }

        /// <summary>
        /// Keyed by schedule id and rebuilt by _RefreshServiceTypes. The lookups in
        /// GetNextServiceDate, IsNextServiceDateRequired, IsMileageRequired and _GetUserEdits all
        /// treat a missing id, including the blank id 0, as a schedule with no intervals.
        /// </summary>
        private readonly Dictionary<int, ScheduleInfo> _ScheduleInfos = new Dictionary<int, ScheduleInfo>();

        public delegate void OnChangeDelegate();

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private OnChangeDelegate _OnChange;

        /// <summary>
        /// Optional callback, invoked only after a save has finished without throwing.
        /// </summary>
        public OnChangeDelegate OnChange { get => _OnChange; set => _OnChange = value; }

        /// <summary>
        /// Static, so a Load call on any instance changes the contract id that later
        /// LoadNewForVehicle calls and queries on every instance use.
        /// </summary>
        public static int _contractId = 0;
        public static long _serviceItemID = 0L;

        /// <summary> Constructor for creating a new service item for a contract.</summary>
        public ServiceItemEntry()
        {
            _monitor = new SaveMonitor(this, null);
            InitializeComponent();
            Load += ServiceItemEntry_Load;
            // Permissions are applied only when a user is logged in; otherwise both buttons keep
            // the HasPermission = true set by the designer.
            if (User.current is object)
                UpdatePerPermissions(User.current.GeneratePermissionFunc());
            // Takes the contract id held by ServiceContractEntry_OBDAVIO._ContractId. The checked
            // cast throws OverflowException if that value is outside the int range.
            _contractId = checked((int)ServiceContractEntry_OBDAVIO._ContractId);
            _serviceItem = new VehicleServiceItem(_contractId, 0);
            // The contract id is read back from the new item, so whatever contractId
            // VehicleServiceItem assigns is the one the form keeps.
            _contractId = _serviceItem.contractId;
        }

        /// <summary> Load form for service item not yet saved to the database </summary>
        public void LoadNewForContract(int contractId)
        {
            ddlVehicle.Enabled = true;
            // The vehicle picker stays enabled, and with vehicleId still 0 the schedule query in
            // _RefreshServiceTypes lists the schedules for the whole contract.
            _contractId = contractId;
            _serviceItem = new VehicleServiceItem(_contractId, 0);
            _FillForm();
        }

        /// <summary> Load form for service item not yet saved to the database </summary>
        public void LoadNewForVehicle(int vehicleId)
        {
            // The vehicle is fixed for this item. The item is built with whatever static
            // _contractId currently holds, and the contract id is then taken back from the item.
            ddlVehicle.Enabled = false;
            _serviceItem = new VehicleServiceItem(_contractId, 0);
            _serviceItem.vehicleId = vehicleId;
            _contractId = _serviceItem.contractId;
            _FillForm();
        }

        /// <summary> Load form for an existing service item </summary>
        public void LoadById(int serviceItemId, int contractId = 0)
        {
            // contractId defaults to 0. In that case the vehicle query in _FillForm returns only
            // the item's own vehicle, unless VehicleServiceItem fills in contractId.
            _contractId = contractId;
            _serviceItem = new VehicleServiceItem(_contractId, serviceItemId);
            _FillForm();
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            // Without entry/edit permission the form closes, inside the constructor as soon as
            // it is shown.
            if (!permFunc.Invoke("Vehicle Service Item Entry/Edit"))
                { if (IsHandleCreated) Close(); else Shown += (s, e) => Close(); }
            else
            {
                // Reached only when the permission was granted, so both buttons end up with
                // HasPermission true.
                btnSave.HasPermission = permFunc.Invoke("Vehicle Service Item Entry/Edit");
                btnNew.HasPermission = permFunc.Invoke("Vehicle Service Item Entry/Edit");
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnNew_Click(object sender, EventArgs e)
        {
            try
            {
                // Starts a fresh unsaved item for the same vehicle as the current one. Loading
                // errors are reported instead of being thrown out of the click.
                LoadNewForVehicle(_serviceItem.vehicleId);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening vehicle service item.", ex);
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // Validation runs first, so an invalid form never changes _serviceItem or the
            // database.
            if (!_Validate())
                return;
            try
            {
                // The edits are copied into the item first, because Save persists the item and not
                // the controls. Any exception, including the checked odometer cast, is reported
                // through HandleException, and in that case the monitor and OnChange are skipped.
                _GetUserEdits();
                _serviceItem.Save(User.current.username);
                _monitor.SignalSave(btnSave);
                OnChange?.Invoke();
            }
            catch (Exception ex)
            {
                this.HandleException("Error saving vehicle service item.", ex);
            }
        }

        private void ddlServiceType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The next date is recomputed from the newly selected schedule. A schedule without
            // daySchedule resets it to the no-date marker.
            dtNextService.Value = GetNextServiceDate();

            // The blank id 0 entry has empty text, so picking it marks the combo as required.
            if (ddlServiceType.Text.Length != 0)
                validator.SetError(ddlServiceType, null);
            else
            {
                validator.SetError(ddlServiceType, "required");
            }
        }

        private void ddlVehicle_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Events raised while InitializeComponent builds the controls arrive before the
            // constructor has created _serviceItem, so they are ignored.
            if (_serviceItem is null)
                return;
            try
            {
                _serviceItem.vehicleId = ddlVehicle.SelectedId();
                // The service type is cleared before the list is rebuilt, so a schedule id from
                // the old vehicle is not kept.
                ddlServiceType.SelectId(0, true);
                _RefreshServiceTypes();
            }
            catch (Exception ex)
            {
                this.HandleException("Cannot load vehicle's service types", ex);
            }
        }

        private void dtNextService_ValueChanged(object sender, EventArgs e)
        {
            // The error is cleared first, so it stays clear unless the selected schedule has a day
            // interval and the date is still the no-date marker.
            validator.SetError(dtNextService, null);
            if (IsNextServiceDateRequired() && (DateTime.Compare(dtNextService.Value, new DateTime(3154965120000000000L)) == 0))
                validator.SetError(dtNextService, "required");
        }

        private void txtOdometer_TextChanged(object sender, EventArgs e)
        {
            validator.SetError(txtOdometer, null);
            // The odometer is flagged only while the selected schedule has a mileage interval and
            // the box is empty.
            if (IsMileageRequired() & (txtOdometer.Text.Length == 0))
                validator.SetError(txtOdometer, "required");
        }

        /// <summary>
        /// Derives the next service date as the service date plus the schedule's day interval. For
        /// example, with daySchedule 90 the result is 90 days after dtService.Value. If there is no
        /// schedule or no day interval, it returns the no-date marker.
        /// </summary>
        private DateTime GetNextServiceDate()
        {
            int scheduleId = ddlServiceType.SelectedId();
            if (!_ScheduleInfos.ContainsKey(scheduleId))
            {
                return new DateTime(3154965120000000000L);
            }
            if (!_ScheduleInfos[scheduleId].daySchedule.HasValue)
            {
                return new DateTime(3154965120000000000L);
            }
            var serviceDate = dtService.Value;
            return serviceDate.AddDays(_ScheduleInfos[scheduleId].daySchedule.Value);
        }

        /// <summary>
        /// A next date is required exactly when the selected schedule repeats by days. Unknown or
        /// blank selections never require it.
        /// </summary>
        private bool IsNextServiceDateRequired()
        {
            int scheduleId = ddlServiceType.SelectedId();
            if (!_ScheduleInfos.ContainsKey(scheduleId))
            {
                return false;
            }
            return _ScheduleInfos[scheduleId].daySchedule.HasValue;
        }

        /// <summary>
        /// The odometer is required exactly when the selected schedule repeats by mileage.
        /// </summary>
        private bool IsMileageRequired()
        {
            int scheduleId = ddlServiceType.SelectedId();
            if (!_ScheduleInfos.ContainsKey(scheduleId))
            {
                return false;
            }
            return _ScheduleInfos[scheduleId].mileageSchedule.HasValue;
        }

        private void _FillForm()
        {
            // Both static ids are refreshed from the loaded item, so they follow the most recently
            // filled form.
            _serviceItemID = _serviceItem.id;
            _contractId = _serviceItem.contractId;

            // display vehicles with this service item's vehicle included in case it is for an old contract
            ddlVehicle.Items.Clear();
            // The "(all)" entry has id 0, which _RefreshServiceTypes reads as "list schedules for
            // the contract".
            ddlVehicle.Items.Add(new ListItem("(all)", 0));
            string vehicle;
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // The id=@vehicleId branch keeps the item's own vehicle in the list even when it
                // belongs to another contract. When the contract id is 0, only that vehicle is
                // returned.
                var cmd = new SqlCommand(@"SELECT id, unit, vin FROM Vehicle
                WHERE (contractId=@contractId AND @contractId<>0) OR id=@vehicleId
                ORDER BY unit, vin, id", conn);
                cmd.Parameters.AddWithValue("contractId", _contractId);
                cmd.Parameters.AddWithValue("vehicleId", _serviceItem.vehicleId);
                var rdrVehicle = cmd.ExecuteReader();
                while (rdrVehicle.Read())
                {
                    vehicle = "" + rdrVehicle[1] + " - vin:" + rdrVehicle[2] + " - id:" + rdrVehicle[0];
                    ddlVehicle.Items.Add(new ListItem(vehicle, Conversions.ToInteger(rdrVehicle[0])));
                }
            }

            // Fills the schedule list and the _ScheduleInfos cache before any selection is
            // applied, so the SelectId calls below can find their ids and the required checks see
            // the right intervals.
            _RefreshServiceTypes();
            var item = _serviceItem;

            // The vehicle is selected before the service type because
            // ddlVehicle_SelectedIndexChanged clears the service type and reloads its list.
            // Setting the schedule afterwards keeps the item's scheduleId.
            ddlVehicle.SelectId(_serviceItem.vehicleId, true);
            txtMechanic.Text = item.mechanic;
            // A null scheduleId selects the blank id 0 entry.
            ddlServiceType.SelectId(item.scheduleId ?? 0, true);
            dtService.Value = item.serviceDate;
            // A null next date is shown as the no-date marker. Assigning it raises
            // dtNextService_ValueChanged, which re-checks the required flag.
            dtNextService.Value = item.nextServiceDate ?? new DateTime(3154965120000000000L);

            txtDescription.Text = item.description;
            // A null mileage or cost is shown as an empty box. _GetUserEdits maps an empty box
            // back to null, so null survives a round trip.
            txtOdometer.Text = Conversions.ToString(item.miles.HasValue ? (object)item.miles.Value : "");
            txtCost.Text = Conversions.ToString(item.cost.HasValue ? (object)item.cost.Value : "");
            txtEntered.Text = item.enteredBy + " - " + Conversions.ToString(item.enteredDate);
            txtEdited.Text = item.editedBy + " - " + Conversions.ToString(item.editedDate);

            lstMaintenanceSchedules.Items.Clear();
            // Each available schedule pair becomes a checkbox item, with the pair's Value as text
            // and its Key as id. The item's selected ids are then checked.
            lstMaintenanceSchedules.Items.AddRange(item.availableMaintenanceSchedules.Select(schedule => new ListItem(schedule.Value, schedule.Key)).ToArray());
            lstMaintenanceSchedules.SelectIds(item.selectedMaintenanceScheduleIds);

            item = null;
        }

        private void _GetUserEdits()
        {
            // The blank entry yields 0, which is stored as a null scheduleId just below.
            int scheduleId = ddlServiceType.SelectedId();

            var item = _serviceItem;
            item.vehicleId = ddlVehicle.SelectedId();
            item.mechanic = txtMechanic.Text;
            item.scheduleId = scheduleId;
            if (scheduleId == 0)
                item.scheduleId = null;
            // The combo text replaces the label when the pick is a loaded schedule or the item has
            // no label yet. An existing label therefore survives when the blank entry is chosen.
            if (_ScheduleInfos.ContainsKey(scheduleId) | (item.label is null))
                item.label = ddlServiceType.Text;
            item.serviceDate = dtService.Value;
            // Only dates before the no-date marker are stored. The marker itself, or anything
            // later, saves as null.
            if (DateTime.Compare(dtNextService.Value, new DateTime(3154965120000000000L)) < 0)
                item.nextServiceDate = dtNextService.Value;
            else
                item.nextServiceDate = null;
            item.description = txtDescription.Text;
            // The numeric value is rounded and cast with overflow checking. A value beyond the int
            // range throws, and btnSave_Click catches it.
            if (txtOdometer.Text.Length != 0)
                item.miles = checked((int)Math.Round(txtOdometer.Value));
            else
                item.miles = null;
            if (txtCost.Text.Length != 0)
                item.cost = txtCost.Value;
            else
                item.cost = null;
            // The form's current contract id, which may have been changed by another instance
            // through the shared static field, overwrites the item's own value.
            item.contractId = _contractId;
            item.selectedMaintenanceScheduleIds = lstMaintenanceSchedules.SelectedIds();
            item = null;
        }

        private void _RefreshServiceTypes()
        {
            _ScheduleInfos.Clear();
            // The selection is cleared before the items are removed. That selection change raises
            // ddlServiceType_SelectedIndexChanged while _ScheduleInfos is already empty.
            ddlServiceType.SelectedIndex = -1;
            ddlServiceType.Items.Clear();
            // The blank id 0 entry lets the user pick no schedule, and it maps to a null
            // scheduleId on save.
            ddlServiceType.Items.Add(new ListItem("", 0));
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // With a positive vehicle id, the query returns that vehicle's active schedules.
                // With 0, it returns the contract's schedules. A negative id matches neither
                // branch, so the list stays blank.
                var cmd = new SqlCommand(@"SELECT cSchedules.id, label, daySchedule, mileageSchedule
                FROM VehicleMaintenanceSchedules vSchedules
                LEFT JOIN MaintenanceSchedules cSchedules ON vSchedules.scheduleId=cSchedules.id
                WHERE isActive=1 AND (
                    (vSchedules.vehicleId=@vehicleId AND @vehicleId>0) OR
                    (@vehicleId=0 AND contractId=@contractId))
                GROUP BY cSchedules.id, label, daySchedule, mileageSchedule -- contract returns multiple
                ORDER BY label", conn);
                cmd.Parameters.AddWithValue("vehicleId", _serviceItem.vehicleId);
                cmd.Parameters.AddWithValue("contractId", _contractId);
                var rdrScheduleType = cmd.ExecuteReader();
                while (rdrScheduleType.Read())
                {
                    // Dictionary.Add throws on a repeated id. The GROUP BY makes each schedule id
                    // appear once.
                    _ScheduleInfos.Add(Conversions.ToInteger(rdrScheduleType[0]), new ScheduleInfo()
                    {
                        daySchedule = Information.IsDBNull(rdrScheduleType[2]) ? (int?)null : (int?)rdrScheduleType[2],
                        mileageSchedule = Information.IsDBNull(rdrScheduleType[3]) ? (int?)null : (int?)rdrScheduleType[3]
                    });
                    ddlServiceType.Items.Add(new ListItem(Conversions.ToString(rdrScheduleType[1]), Conversions.ToInteger(rdrScheduleType[0])));
                }
            }
        }

        /// <summary>
        /// Clears all previous errors, then requires at least one checked maintenance schedule,
        /// plus the next date and odometer when the selected schedule's intervals call for them. It
        /// returns true only if no error is left.
        /// </summary>
        private bool _Validate()
        {
            validator.Clear();
            if (lstMaintenanceSchedules.SelectedIds().Count == 0)
                validator.SetError(lstMaintenanceSchedules, "required");
            if (IsNextServiceDateRequired() && (DateTime.Compare(dtNextService.Value, new DateTime(3154965120000000000L)) == 0))
                validator.SetError(dtNextService, "required");
            if (IsMileageRequired() && (txtOdometer.Text.Length == 0))
                validator.SetError(txtOdometer, "required");
            return !validator.HasErrors();
        }


        private void ServiceItemEntry_Load(object sender, EventArgs e)
        {

        }
    }
}
