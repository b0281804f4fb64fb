using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
namespace GUI
{
    [DesignerGenerated()]
    public partial class ServiceContractEntry_ClientInfo_OBDAVIO : System.Windows.Forms.UserControl
    {
        internal virtual System.Windows.Forms.Label Label34 { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colTravel { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colOvernight { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colLoad { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colSpecialist { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colSpecialistId { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colId { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEntered { get; set; }

        internal virtual System.Windows.Forms.Label Label5 { get; set; }

        internal virtual NumericTextbox txtTravelTotal { get; set; }

        internal virtual System.Windows.Forms.Label Label4 { get; set; }

        internal virtual System.Windows.Forms.Label Label44 { get; set; }

        internal virtual System.Windows.Forms.Label Label43 { get; set; }

        internal virtual NumericTextbox txtOvernightTotal { get; set; }

        internal virtual NumericTextbox txtLoadtotal { get; set; }

        internal virtual System.Windows.Forms.DataGridView gvLoad { get; set; }

        internal virtual System.Windows.Forms.DataGridViewTextBoxColumn colEdited { get; set; }

        internal virtual System.Windows.Forms.GroupBox grpLoad { get; set; }

        internal virtual System.Windows.Forms.Button btnDeleteLoad
        {
            get
            {
                return _btnDeleteLoad;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnDeleteLoad_Click;
                var tmp = _btnDeleteLoad;
                if (tmp != null)
                    tmp.Click -= value1;
                _btnDeleteLoad = value;
                tmp = _btnDeleteLoad;
                if (tmp != null)
                    tmp.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.Button btnNewLoad
        {
            get
            {
                return _btnNewLoad;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnNewLoad_Click;
                var tmp = _btnNewLoad;
                if (tmp != null)
                    tmp.Click -= value1;
                _btnNewLoad = value;
                tmp = _btnNewLoad;
                if (tmp != null)
                    tmp.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.Button btnUpdateLoad
        {
            get
            {
                return _btnUpdateLoad;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnUpdateLoad_Click;
                var tmp = _btnUpdateLoad;
                if (tmp != null)
                    tmp.Click -= value1;
                _btnUpdateLoad = value;
                tmp = _btnUpdateLoad;
                if (tmp != null)
                    tmp.Click += value1;
            }
        }

        internal virtual NumericTextbox txtOvernight { get; set; }

        internal virtual System.Windows.Forms.Label Label42 { get; set; }

        internal virtual System.Windows.Forms.Label Label41 { get; set; }

        internal virtual System.Windows.Forms.Label Label40 { get; set; }

        internal virtual HintedComboBox ddlLoadSpecialist
        {
            get
            {
                return _ddlLoadSpecialist;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => ddlLoadSpecialist_SelectedIndexChanged();
                EventHandler value2 = ddlLoadSpecialist_SelectedIndexChanged;
                var tmp = _ddlLoadSpecialist;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged -= value1;
                    tmp.SelectedIndexChanged -= value2;
                }

                _ddlLoadSpecialist = value;
                tmp = _ddlLoadSpecialist;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged += value1;
                    tmp.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label lblActiveDrivers { get; set; }

        internal virtual System.Windows.Forms.Label lblActiveVehicles { get; set; }

        internal virtual System.Windows.Forms.TextBox txtActiveDrivers { get; set; }

        internal virtual System.Windows.Forms.TextBox txtActiveVehicles_Trucks { get; set; }

        internal virtual System.Windows.Forms.Label Label35 { get; set; }

        internal virtual Validator valLoad { get; set; }

        internal virtual HintedComboBox ddlSafetyRating { get; set; }

        internal virtual System.Windows.Forms.Label Label36 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtMcNumber { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDot { get; set; }

        internal virtual System.Windows.Forms.TextBox txtClientType { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkHazmat { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkTanker { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkPassenger { get; set; }

        internal virtual HintedComboBox ddlContractManager
        {
            get
            {
                return _ddlContractManager;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => ddlContractManager_SelectedIndexChanged();
                EventHandler value2 = ddlContractManager_SelectedIndexChanged;
                var tmp = _ddlContractManager;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged -= value1;
                    tmp.SelectedIndexChanged -= value2;
                }

                _ddlContractManager = value;
                tmp = _ddlContractManager;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged += value1;
                    tmp.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual PermissionButton btnDelete
        {
            get
            {
                return _btnDelete;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = btnDelete_Click;
                var tmp = _btnDelete;
                if (tmp != null)
                    tmp.Click -= value1;
                _btnDelete = value;
                tmp = _btnDelete;
                if (tmp != null)
                    tmp.Click += value1;
            }
        }

        internal virtual System.Windows.Forms.Label Label2 { get; set; }

        internal virtual System.Windows.Forms.Label Label3 { get; set; }

        internal virtual HintedComboBox ddlClient
        {
            get
            {
                return _ddlClient;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => ddlClient_SelectedIndexChanged();
                EventHandler value2 = ddlClient_SelectedIndexChanged;
                var tmp = _ddlClient;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged -= value1;
                    tmp.SelectedIndexChanged -= value2;
                }

                _ddlClient = value;
                tmp = _ddlClient;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged += value1;
                    tmp.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEdited { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEntered { get; set; }

        internal virtual System.Windows.Forms.Label Label33 { get; set; }

        internal virtual NumericTextbox txtAnnualMileage { get; set; }

        internal virtual NumericTextbox txtGrossRevenue { get; set; }

        internal virtual System.Windows.Forms.Label Label32 { get; set; }

        internal virtual System.Windows.Forms.Label Label31 { get; set; }

        internal virtual System.Windows.Forms.DateTimePicker dtAnnualMileage { get; set; }

        internal virtual System.Windows.Forms.DateTimePicker dtGrossRevenue { get; set; }

        internal virtual System.Windows.Forms.Label Label30 { get; set; }

        internal virtual System.Windows.Forms.Label Label29 { get; set; }

        internal virtual System.Windows.Forms.Label Label23 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtNotes { get; set; }

        internal virtual HintedComboBox ddlStatus
        {
            get
            {
                return _ddlStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = (sender, e) => ddlStatus_SelectedIndexChanged();
                EventHandler value2 = ddlStatus_SelectedIndexChanged;
                var tmp = _ddlStatus;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged -= value1;
                    tmp.SelectedIndexChanged -= value2;
                }

                _ddlStatus = value;
                tmp = _ddlStatus;
                if (tmp != null)
                {
                    tmp.SelectedIndexChanged += value1;
                    tmp.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label22 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtId { get; set; }

        internal virtual System.Windows.Forms.TextBox txtContact2Zip { get; set; }

        internal virtual HintedComboBox ddlContact2State { get; set; }

        internal virtual System.Windows.Forms.TextBox txtContact2City { get; set; }

        internal virtual System.Windows.Forms.TextBox txtContact2Address { get; set; }

        internal virtual System.Windows.Forms.TextBox txtContact2Email { get; set; }

        internal virtual OptionallyMaskedTextBox txtContact2Phone3
        {
            get
            {
                return _txtContact2Phone3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = txtContact2Phone3_Load;
                var tmp = _txtContact2Phone3;
                if (tmp != null)
                    tmp.Load -= value1;
                _txtContact2Phone3 = value;
                tmp = _txtContact2Phone3;
                if (tmp != null)
                    tmp.Load += value1;
            }
        }

        internal virtual OptionallyMaskedTextBox txtContact2Phone2 { get; set; }

        internal virtual OptionallyMaskedTextBox txtContact2Phone1 { get; set; }

        internal virtual System.Windows.Forms.Label Label13 { get; set; }

        internal virtual System.Windows.Forms.Label Label12 { get; set; }
    }
}
