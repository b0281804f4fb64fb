/*
 * Edits the billing part of a service contract. SetValues copies a ServiceContract into the
 * fields, and GetUserEdits writes the edits back into that same object. Initialize must come
 * first: it stores the ThreadPool and queues the loading of the lookup lists, and _RefreshGridview
 * later queues the invoice query on that pool, sending every UI change back through Invoke. Three
 * DataEventing wrappers subscribe this control to static Creation, Deletion and Update events,
 * which keep the combo lists current until the parent form closes. Whether a bill period is chosen
 * is reported to the host through onValidation.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Logic;
using System.Data.SqlClient;

namespace GUI
{
    public partial class ServiceContractEntry_Billing_Old
    {
        /// <summary>
        /// Each _events assignment below runs its property setter, which attaches this control's
        /// handlers to that type's static events; the designer controls are then built by
        /// InitializeComponent.
        /// </summary>
        public ServiceContractEntry_Billing_Old()
        {
            Load += Me_Load;
            base.VisibleChanged += Me_VisibleChanged;

            _gvInvoices_NeedsResized = false;
            _eventsCER = new ContractEndReason.DataEventing();
            _eventsSC = new ServiceContract.DataEventing();
            _eventsPS = new ProspectSource.DataEventing();

            //This call is required by the designer.
            InitializeComponent();
        }

        /// <summary>
        /// The host receives true when the validator holds no errors; both callers check for null,
        /// so leaving it unset is allowed.
        /// </summary>
        public delegate void OnValidationDelegate(bool isValid);
        public OnValidationDelegate onValidation { get; set; }

        /// <summary>
        /// Set by Initialize and used by _RefreshGridview and btnDelete_Click, so Initialize must
        /// run before SetValues or before any invoice action.
        /// </summary>
        private ThreadPool _threadPool;
        /// <summary>
        /// The object passed to SetValues; GetUserEdits writes into it in place, and
        /// _RefreshGridview reads its id to select invoices.
        /// </summary>
        private ServiceContract _contract;

        /// <summary>
        /// Set when invoices arrive while the grid is hidden; Me_VisibleChanged then does the
        /// postponed AutoResizeCells and clears it.
        /// </summary>
        private bool _gvInvoices_NeedsResized;

        /// <summary>
        /// Mirrors a newly created end reason into ddlReason; the Deletion and Update handlers
        /// below remove or rename the entry by id.
        /// </summary>
        private void _eventsCER_Creation(int id, string name)
        {
            ddlReason.AddItem(id, name);
        }

        private void _eventsCER_Deletion(int id)
        {
            ddlReason.RemoveId(id);
        }
        
        private void _eventsCER_Update(int id, string name)
        {
            ddlReason.UpdateItem(id, name);
        }

        /// <summary>
        /// The events are static, so the wrapper instance only decides whether to subscribe: a
        /// non-null old value is unsubscribed before the new one subscribes, which keeps a
        /// reassignment from doubling the handlers, and assigning null only unsubscribes.
        /// </summary>
        private ContractEndReason.DataEventing _eventsCER
        {
            get { return __eventsCER; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (__eventsCER != null)
                {
                    ContractEndReason.DataEventing.Creation -= _eventsCER_Creation;
                    ContractEndReason.DataEventing.Deletion -= _eventsCER_Deletion;
                    ContractEndReason.DataEventing.Update -= _eventsCER_Update;
                }

                __eventsCER = value;
                if (__eventsCER != null)
                {
                    ContractEndReason.DataEventing.Creation += _eventsCER_Creation;
                    ContractEndReason.DataEventing.Deletion += _eventsCER_Deletion;
                    ContractEndReason.DataEventing.Update += _eventsCER_Update;
                }
            }
        }

        private ContractEndReason.DataEventing __eventsCER;

        /// <summary>
        /// Only active contracts join ddlBillToOtherContact, matching the
        /// ServiceContract.ListActive load in Initialize; an update that reports isActive false
        /// leaves the existing entry as it was.
        /// </summary>
        private void _eventsSC_Creation(int id, string name, bool isActive)
        {
            if (isActive) ddlBillToOtherContact.AddItem(id, name);
        }

        private void _eventsSC_Deletion(int id)
        {
            ddlBillToOtherContact.RemoveId(id);
        }

        private void _eventsSC_Update(int id, string name, bool isActive)
        {
            if (isActive) ddlBillToOtherContact.UpdateItem(id, name);
        }

        /// <summary>
        /// Same subscribe and unsubscribe pattern as _eventsCER, for the ServiceContract static
        /// events.
        /// </summary>
        private ServiceContract.DataEventing _eventsSC
        {
            get { return __eventsSC; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (__eventsSC != null)
                {
                    ServiceContract.DataEventing.Creation -= _eventsSC_Creation;
                    ServiceContract.DataEventing.Deletion -= _eventsSC_Deletion;
                    ServiceContract.DataEventing.Update -= _eventsSC_Update;
                }

                __eventsSC = value;
                if (__eventsSC != null)
                {
                    ServiceContract.DataEventing.Creation += _eventsSC_Creation;
                    ServiceContract.DataEventing.Deletion += _eventsSC_Deletion;
                    ServiceContract.DataEventing.Update += _eventsSC_Update;
                }
            }
        }

        private ServiceContract.DataEventing __eventsSC;

        /// <summary>
        /// Keeps ddlSource in step with created, deleted and renamed prospect sources by id.
        /// </summary>
        private void _eventsPS_Creation(int id, string name)
        {
            ddlSource.AddItem(id, name);
        }

        private void _eventsPS_Deletion(int id)
        {
            ddlSource.RemoveId(id);
        }

        private void _eventsPS_Update(int id, string name)
        {
            ddlSource.UpdateItem(id, name);
        }

        /// <summary>
        /// Same subscribe and unsubscribe pattern as _eventsCER, for the ProspectSource static
        /// events.
        /// </summary>
        private ProspectSource.DataEventing _eventsPS
        {
            get { return __eventsPS; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (__eventsPS != null)
                {
                    ProspectSource.DataEventing.Creation -= _eventsPS_Creation;
                    ProspectSource.DataEventing.Deletion -= _eventsPS_Deletion;
                    ProspectSource.DataEventing.Update -= _eventsPS_Update;
                }

                __eventsPS = value;
                if (__eventsPS != null)
                {
                    ProspectSource.DataEventing.Creation += _eventsPS_Creation;
                    ProspectSource.DataEventing.Deletion += _eventsPS_Deletion;
                    ProspectSource.DataEventing.Update += _eventsPS_Update;
                }
            }
        }

        private ProspectSource.DataEventing __eventsPS;

        /// <summary>
        /// Detaches all nine static handlers; otherwise the static events would keep a reference to
        /// this control and keep calling into it after its form has closed.
        /// </summary>
        private void Parent_FormClosing(object sender, EventArgs e)
        {
            ContractEndReason.DataEventing.Creation -= _eventsCER_Creation;
            ContractEndReason.DataEventing.Deletion -= _eventsCER_Deletion;
            ContractEndReason.DataEventing.Update -= _eventsCER_Update;

            ServiceContract.DataEventing.Creation -= _eventsSC_Creation;
            ServiceContract.DataEventing.Deletion -= _eventsSC_Deletion;
            ServiceContract.DataEventing.Update -= _eventsSC_Update;

            ProspectSource.DataEventing.Creation -= _eventsPS_Creation;
            ProspectSource.DataEventing.Deletion -= _eventsPS_Deletion;
            ProspectSource.DataEventing.Update -= _eventsPS_Update;
        }

        /// <summary>
        /// In the designer the control may have no parent form, so it returns before touching
        /// ParentForm; at run time closing the form triggers Parent_FormClosing.
        /// </summary>
        private void Me_Load(object sender, EventArgs e)
        {
            //if inside IDE, do nothing
            if ((DesignMode | LicenseManager.UsageMode == LicenseUsageMode.Designtime))
                return;

            //attach FormClosing event handler
            ParentForm.FormClosing += Parent_FormClosing;
        }

        /// <summary>
        /// Performs the resize that _RefreshGridview postponed because the grid was hidden when its
        /// rows arrived.
        /// </summary>
        private void Me_VisibleChanged(object sender, EventArgs e)
        {
            if (_gvInvoices_NeedsResized)
            {
                gvInvoices.AutoResizeCells(true);
                _gvInvoices_NeedsResized = false;
            }
        }

        /// <summary>
        /// Uses the row of the first selected cell and reads its colInvoice value as the invoice
        /// id; with no selection the index throws and HandleException reports it.
        /// </summary>
        private void btnDelete_Click(object sender, EventArgs e)
        {
            try
            {
                var selectedRow = gvInvoices.SelectedCells[0].OwningRow;
                var id = Conversions.ToInteger(selectedRow.Cells["colInvoice"].Value);

                // The prompt is disposed by the using block; answering no returns before anything
                // is deleted.
                using (var prompt = FormRegistry.Create("YesNoPrompt"))
                {
                    prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this invoice?", null);
                    if (!prompt.choice) return;
                }

                Invoice.Delete(id);
                // _RefreshGridview only queues the reload, and StartAll then runs it.
                _RefreshGridview();

                _threadPool.StartAll();
            }
            catch (Exception ex)
            {
                this.HandleException("Error deleting invoice.", ex);
            }
        }

        /// <summary>
        /// Builds a PDF preview of the invoice report for the selected invoice id; like delete, it
        /// relies on a selected cell and falls into HandleException without one.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            try
            {
                var selectedRow = gvInvoices.SelectedCells[0].OwningRow;
                var id = Conversions.ToInteger(selectedRow.Cells["colInvoice"].Value);

                var RPQ = new ReportProcessQueue();
                RPQ.SetReport_Name("InvoiceReport");
                RPQ.SetReport_Setup(JR.CAMSReportingSetup);
                RPQ.SetReport_CurrentUser(User.current.username);
                RPQ.SetReport_DataID(id);
                RPQ.SetReport_Preview(true);
                RPQ.SetReport_ReturnObjectType(ReportProcessQueue.ReturnObjectTypes.PDF);
                RPQ.ProcessReport();
                // MdiParent has to be set before Show so that the report opens inside the main MDI
                // window.
                RPQ.MdiParent = GUI.My.MyProject.Forms.MDI; //required to put the form within the MDI
                RPQ.Show();
            }
            catch (Exception ex)
            {
                this.HandleException("Error printing invoice.", ex);
            }
        }

        /// <summary>
        /// Id 0 is the blank first item added in Initialize, so choosing it marks the field
        /// "required"; the host is then told whether any error remains.
        /// </summary>
        private void ddlBillPeriod_SelectedIndexChanged(object sender, EventArgs e)
        {
            var strError = ddlBillPeriod.SelectedId() == 0 ? "required" : null;
            validator.SetError(ddlBillPeriod, strError);
            if (onValidation != null) onValidation(!validator.HasErrors());
        }

        /// <summary>
        /// Enabled follows whether any cell is selected, while UpdatePerPermissions separately sets
        /// HasPermission on the same buttons.
        /// </summary>
        private void gvInvoices_SelectionChanged(object sender, EventArgs e)
        {
            bool canDelete = gvInvoices.SelectedCells.Count > 0;
            btnPrint.Enabled = canDelete;
            btnDelete.Enabled = canDelete;
        }

        /// <summary>
        /// Requires a prior SetValues, since _contract is otherwise null; dates pass through
        /// Unclip, the reverse of the Clip used in _FillData, and each combo gives its SelectedId,
        /// which is 0 for the blank item.
        /// </summary>
        public void GetUserEdits()
        {
            _contract.billTo = txtBillTo.Text;
            _contract.address1 = txtAddress1.Text;
            _contract.address2 = txtAddress2.Text;
            _contract.city = txtCity.Text;
            _contract.state = ddlState.Text;
            _contract.zip = txtZip.Text;
            _contract.phone1 = txtPhone1.Text;
            _contract.phone2 = txtPhone2.Text;
            _contract.fax = txtFax.Text;
            _contract.email = txtEmail.Text;
            _contract.contact = txtContact.Text;
            _contract.contractDate = dtContractDate.Value.Unclip();
            _contract.billPeriodID = ddlBillPeriod.SelectedId();
            _contract.billAmount = txtBillAmount.Value;
            _contract.billToContractID = ddlBillToOtherContact.SelectedId();
            _contract.qbClass = txtQBClass.Text;
            _contract.percentDiscountEarlyPay = txtEarlyPayDiscount.Value;
            _contract.ProjectedMileage = txtProjectedMiles.Value;
            _contract.contractEndDate = dtContractEnd.Value.Unclip();
            _contract.contractEndReason = txtOldReason.Text;
            _contract.contractEndReasonID = ddlReason.SelectedId();
            _contract.sourceID = ddlSource.SelectedId();
            _contract.referredBy = txtReference.Text;
            _contract.soldByID = ddlSoldBy.SelectedId();
            _contract.contractLoad = txtLoad.Value;
            _contract.contractOverNight = txtOvernight.Value;
        }

        /// <summary>
        /// Only queues the loads; nothing runs until the caller starts the pool. Each list gets a
        /// blank first item so that id 0 means "none selected". The end reason, sold-by and source
        /// lists are filled only when the company setting isOBDAVIO is on.
        /// </summary>
        public void Initialize(ThreadPool threadPool)
        {
            _threadPool = threadPool;
            // The end-reason, sold-by and source lookups are fetched off the UI thread, and Invoke
            // then adds them to their combos on the UI thread.
            if (CompanySettings.LoadCached().isOBDAVIO) _threadPool.Enqueue(() =>
            {
                var lst = Employee.ListOBDAVIOEmployees().Select(mgr => new ListItem(mgr.Value, mgr.Key)).ToArray();
                var reasons = ContractEndReason.List().Select(reason => new ListItem(reason.Value, reason.Key)).ToArray();
                var sources = ProspectSource.List().Select(source => new ListItem(source.Value, source.Key)).ToArray();

                Invoke((MethodInvoker)(() =>
                {
                    ddlReason.Items.AddRange(new ListItem[] { new ListItem() }
                        .Concat(reasons).ToArray());

                    ddlSoldBy.Items.AddRange(new ListItem[] { new ListItem() }
                        .Concat(lst).ToArray());

                    ddlSource.Items.AddRange(new ListItem[] { new ListItem() }
                        .Concat(sources).ToArray());
                }));
            });

            // Queued whatever the company setting; states are plain strings, so their blank first
            // entry is "" rather than an empty ListItem.
            _threadPool.Enqueue(() =>
            {
                var periods = ServiceContractBillPeriod.List().Select(period => new ListItem(period.Value, period.Key)).ToArray();
                var contracts = ServiceContract.ListActive().Select(contract => new ListItem(contract.Value, contract.Key)).ToArray();
                var states = State.List().Select(state => state).ToArray();

                Invoke((MethodInvoker)(() =>
                {
                    ddlBillPeriod.Items.AddRange(new ListItem[] { new ListItem() }.Concat(periods).ToArray());
                    ddlBillToOtherContact.Items.AddRange(new ListItem[] { new ListItem() }.Concat(contracts).ToArray());
                    ddlState.Items.AddRange(new string[] { "" }.Concat(states).ToArray());
                }));
            });

        }

        /// <summary>
        /// Id 0 means a new contract and -1 a placeholder. For example, id 0 keeps the form
        /// editable but disables the invoice group, print and delete, while id -1 also disables the
        /// validator and the whole control.
        /// </summary>
        public void SetValues(ServiceContract contract)
        {
            _contract = contract;

            bool isNew = _contract.id == 0;
            bool isDummy = _contract.id == -1;

            //contract tab
            btnDelete.Enabled = !(isNew || isDummy);

            //contract > invoice subtab
            btnPrint.Enabled = !(isNew || isDummy);
            grpInvoices.Enabled = !(isNew || isDummy);

            //other
            validator.Enabled = !isDummy;
            this.Enabled = !isDummy;

            //fill in the data
            _FillData();
            // Runs after _FillData so that the bill period check sees the loaded id.
            _Validate();
        }

        /// <summary>
        /// Client fields are enabled for an Admin user or when the lockdown permission is false.
        /// For example, a non-Admin user holding "Contract Client Info Tab Lockdown" gets them
        /// disabled. Fields not listed, such as txtContact and txtQBClass, are left unchanged.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            //client info tab lock down
            bool enableFields = User.current.userType == "Admin" || (permFunc.Invoke("Contract Client Info Tab Lockdown") == false);
            txtBillTo.Enabled = enableFields;
            txtAddress1.Enabled = enableFields;
            txtAddress2.Enabled = enableFields;
            txtCity.Enabled = enableFields;
            ddlState.Enabled = enableFields;
            txtZip.Enabled = enableFields;
            txtPhone1.Enabled = enableFields;
            txtPhone2.Enabled = enableFields;
            txtFax.Enabled = enableFields;
            txtEmail.Enabled = enableFields;
            ddlBillPeriod.Enabled = enableFields;
            ddlBillToOtherContact.Enabled = enableFields;
            dtContractDate.Enabled = enableFields;
            txtBillAmount.Enabled = enableFields;

            //contract > invoice subtab
            btnDelete.HasPermission = permFunc("Delete Invoice");
            btnPrint.HasPermission = permFunc("Report - Invoice");
            // When isOBDAVIO is off, the Load/Over Night panel replaces the source panel in the
            // same spot. The early pay and end reason combo are hidden too, and the free-text
            // reason moves into the combo's place.
            if (!CompanySettings.LoadCached().isOBDAVIO)
            {
                pnlTech.Visible = false;
                pnlSydetix.Visible = true;

                lblEarlyPayDiscount.Visible = false;
                txtEarlyPayDiscount.Visible = false;

                lblOldReason.Visible = false;
                ddlReason.Visible = false;
                txtOldReason.Left = ddlReason.Left;
                txtOldReason.Top = ddlReason.Top;
            }
        }

        /// <summary>
        /// Copies each contract property into its control; the dates go through Clip, and
        /// GetUserEdits reverses that with Unclip.
        /// </summary>
        private void _FillData()
        {
            var c = _contract;

            //client info 
            txtBillTo.Text = c.billTo;
            txtAddress1.Text = c.address1;
            txtAddress2.Text = c.address2;
            txtCity.Text = c.city;
            ddlState.Text = c.state;
            txtZip.Text = c.zip;
            txtPhone1.Text = c.phone1;
            txtPhone2.Text = c.phone2;
            txtFax.Text = c.fax;
            txtEmail.Text = c.email;
            txtContact.Text = c.contact;
            dtContractDate.Value = c.contractDate.Clip();
            ddlBillPeriod.SelectId(c.billPeriodID, true);
            txtBillAmount.Value = c.billAmount;
            ddlBillToOtherContact.SelectId(c.billToContractID, true);
            txtQBClass.Text = c.qbClass;
            txtEarlyPayDiscount.Value = c.percentDiscountEarlyPay;
            txtProjectedMiles.Value = c.ProjectedMileage;
            dtContractEnd.Value = c.contractEndDate.Clip();
            txtOldReason.Text = c.contractEndReason;
            ddlReason.SelectId(c.contractEndReasonID, true);

            ddlSource.SelectId(c.sourceID, true);
            txtReference.Text = c.referredBy;
            ddlSoldBy.SelectId(c.soldByID, true);

            txtLoad.Value = c.contractLoad;
            txtOvernight.Value = c.contractOverNight;

            //invoices
            _RefreshGridview();
        }

        /// <summary>
        /// Clears the grid at once so rows from the previous contract vanish, then queues the
        /// query; rows are built off-screen and added in one batch at the end.
        /// </summary>
        private void _RefreshGridview()
        {
            gvInvoices.Rows.Clear();

            _threadPool.Enqueue(() =>
            {
                var selectedRows = new List<DataGridViewRow>();

                using (var connection = new SqlConnection(Database.ConnectionString))
                {
                    connection.Open();
                    // Gets the newest invoices first, with ID breaking ties; the contract id is
                    // passed as a parameter rather than joined into the SQL text.
                    var query = new SqlCommand("SELECT * FROM Invoice WHERE ContractId=@contractId ORDER BY InvoiceDate DESC, ID", connection);
                    query.Parameters.AddWithValue("@contractId", _contract.id);
                    var reader = query.ExecuteReader();
                    while (reader.Read())
                    {
                        // The order has to match the grid's seven columns; Entered and Edited each
                        // join a name and a date as "by - date".
                        var values = new object[] {
                                    reader["ID"],
                                    reader["InvoiceDate"],
                                    reader["Total"],
                                    reader["Paid"],
                                    reader["QBID"],
                                    reader["EnteredBy"] + " - " + reader["EnteredDate"],
                                    reader["EditedBy"] + " - " + reader["EditedDate"]
                        };

                        // Each row's cells are created on the UI thread because CreateCells reads
                        // the grid's columns; the row is gathered in the list, not shown yet.
                        Invoke((MethodInvoker)(() =>
                        {
                            var selectedRow = new DataGridViewRow();
                            selectedRow.CreateCells(gvInvoices, values);
                            selectedRows.Add(selectedRow);
                        }));
                    }
                }

                // Clears again before AddRange, so rows added between the first clear and this
                // point do not stay in the grid; an empty result turns print and delete off.
                Invoke((MethodInvoker)(() =>
                {
                    gvInvoices.Rows.Clear();
                    gvInvoices.Rows.AddRange(selectedRows.ToArray());

                    if (gvInvoices.Rows.Count == 0)
                    {
                        btnPrint.Enabled = false;
                        btnDelete.Enabled = false;
                    }

                    // A hidden grid cannot be sized now, so the flag hands the resize to
                    // Me_VisibleChanged.
                    if (gvInvoices.Visible) gvInvoices.AutoResizeCells(true);
                    else _gvInvoices_NeedsResized = true;
                }));
            });
        }

        /// <summary>
        /// Clear drops every earlier error, so the bill period rule, the same one
        /// ddlBillPeriod_SelectedIndexChanged uses, decides what the host is told.
        /// </summary>
        private void _Validate()
        {
            //validation for 'Client Info' tab
            {
                //clear errors from previous changes 
                validator.Clear();

                //validate
                validator.SetError(ddlBillPeriod, ddlBillPeriod.SelectedId() == 0 ? "required" : null);

                //dispatch event to parent
                if (onValidation != null) onValidation(!validator.HasErrors());
            }
        }
    }
}
