/*
 * Lets the user pick, create, edit, save and delete a customer, with its data spread over four tab
 * controls and a customer drop-down. Loading runs on a shared ThreadPool. The drop-down and tab
 * setup are queued in Load, and a selection builds the Customer on a worker thread, after which
 * _FillData pushes it into every tab on the UI thread. Static Customer.DataEventing events keep
 * the drop-down in step with creations, deletions and renames, and they are unsubscribed on
 * closing. SaveMonitor tracks unsaved edits, so closing with edits asks for confirmation.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Linq;
using Microsoft.VisualBasic;
using Logic;
using System.Reflection;

namespace GUI
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class ClientEntry_OBDAVIO : Form
    {
        /// <summary>
        /// Created last in the constructor, once the tabs exist. It is reset after each fill and
        /// signalled after each save, and Edited drives the close prompt.
        /// </summary>
        private SaveMonitor _monitor;
        /// <summary>
        /// Holds the "required" error set on the Contract Info tab; HasErrors decides both whether
        /// Save is enabled and whether _Validate passes.
        /// </summary>
        private Validator validator;

        #region Designer

        private IContainer components = null;
        private Button btnExit;
        private PermissionButton btnSave;
        private Button btnNew;
        private PermissionButton btnDelete;
        private PermissionButton btnDocs;
        private TabControl tabs;
        private TabPage tabContractInfo;
        private ClientEntry_ContractInfo_OBDAVIO tabContractInfo_Contents;
        private TabPage tabPricing;
        private ClientEntry_Pricing tabPricing_Contents;
        private TabPage tabPricingByState;
        private ClientEntry_PricingByState tabPricingByState_Contents;
        private TabPage tabNotifications;
        private ClientEntry_Notifications tabNotifications_Contents;
        private Label Label1;
        private HintedComboBox ddlClients;

        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null) components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// ddlClients.SelectedIndexChanged is deliberately not wired here; _FillData attaches it
        /// after each programmatic selection.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(ClientEntry_OBDAVIO));
            validator = new Validator();
            btnExit = new Button();
            btnSave = new PermissionButton();
            btnNew = new Button();
            btnDelete = new PermissionButton();
            tabNotifications_Contents = new ClientEntry_Notifications();
            tabNotifications = new TabPage();
            btnDocs = new PermissionButton();
            tabPricingByState_Contents = new ClientEntry_PricingByState();
            tabPricing_Contents = new ClientEntry_Pricing();
            tabPricing = new TabPage();
            tabContractInfo_Contents = new ClientEntry_ContractInfo_OBDAVIO();
            tabContractInfo = new TabPage();
            tabs = new TabControl();
            tabPricingByState = new TabPage();
            Label1 = new Label();
            ddlClients = new HintedComboBox();
            ((ISupportInitialize)validator).BeginInit();
            tabNotifications.SuspendLayout();
            tabPricing.SuspendLayout();
            tabContractInfo.SuspendLayout();
            tabs.SuspendLayout();
            tabPricingByState.SuspendLayout();
            SuspendLayout();
            //
            // validator
            //
            validator.ContainerControl = this;
            //
            // btnExit
            //
            btnExit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnExit.Location = new Point(918, 543);
            btnExit.Name = "btnExit";
            btnExit.Size = new Size(75, 23);
            btnExit.TabIndex = 15;
            btnExit.Text = "Exit";
            btnExit.UseVisualStyleBackColor = true;
            btnExit.Click += btnExit_Click;
            //
            // btnSave
            //
            btnSave.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnSave.HasPermission = true;
            btnSave.Location = new Point(837, 543);
            btnSave.Name = "btnSave";
            btnSave.Size = new Size(75, 23);
            btnSave.TabIndex = 14;
            btnSave.Text = "Save";
            btnSave.UseVisualStyleBackColor = true;
            btnSave.Click += btnSave_Click;
            //
            // btnNew
            //
            btnNew.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnNew.Location = new Point(756, 543);
            btnNew.Name = "btnNew";
            btnNew.Size = new Size(75, 23);
            btnNew.TabIndex = 13;
            btnNew.Text = "New";
            btnNew.UseVisualStyleBackColor = true;
            btnNew.Click += btnNew_Click;
            //
            // btnDelete
            //
            btnDelete.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnDelete.HasPermission = true;
            btnDelete.Location = new Point(675, 543);
            btnDelete.Name = "btnDelete";
            btnDelete.Size = new Size(75, 23);
            btnDelete.TabIndex = 12;
            btnDelete.Text = "Delete";
            btnDelete.UseVisualStyleBackColor = true;
            btnDelete.Click += btnDelete_Click;
            //
            // tabNotifications_Contents
            //
            tabNotifications_Contents.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            tabNotifications_Contents.Location = new Point(3, 3);
            tabNotifications_Contents.Name = "tabNotifications_Contents";
            tabNotifications_Contents.Size = new Size(967, 466);
            tabNotifications_Contents.TabIndex = 0;
            //
            // tabNotifications
            //
            tabNotifications.Controls.Add(tabNotifications_Contents);
            tabNotifications.Location = new Point(4, 22);
            tabNotifications.Name = "tabNotifications";
            tabNotifications.Padding = new Padding(3);
            tabNotifications.Size = new Size(973, 472);
            tabNotifications.TabIndex = 3;
            tabNotifications.Text = "Notifications";
            tabNotifications.UseVisualStyleBackColor = true;
            //
            // btnDocs
            //
            btnDocs.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            btnDocs.HasPermission = true;
            btnDocs.Location = new Point(594, 543);
            btnDocs.Name = "btnDocs";
            btnDocs.Size = new Size(75, 23);
            btnDocs.TabIndex = 11;
            btnDocs.Text = "Docs";
            btnDocs.UseVisualStyleBackColor = true;
            btnDocs.Click += btnDocs_Click;
            //
            // tabPricingByState_Contents
            //
            tabPricingByState_Contents.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            tabPricingByState_Contents.Location = new Point(3, 3);
            tabPricingByState_Contents.Name = "tabPricingByState_Contents";
            tabPricingByState_Contents.Size = new Size(967, 466);
            tabPricingByState_Contents.TabIndex = 0;
            //
            // tabPricing_Contents
            //
            tabPricing_Contents.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            tabPricing_Contents.Location = new Point(3, 3);
            tabPricing_Contents.Name = "tabPricing_Contents";
            tabPricing_Contents.Size = new Size(967, 466);
            tabPricing_Contents.TabIndex = 8;
            //
            // tabPricing
            //
            tabPricing.Controls.Add(tabPricing_Contents);
            tabPricing.Location = new Point(4, 22);
            tabPricing.Name = "tabPricing";
            tabPricing.Padding = new Padding(3);
            tabPricing.Size = new Size(973, 472);
            tabPricing.TabIndex = 1;
            tabPricing.Text = "Pricing";
            tabPricing.UseVisualStyleBackColor = true;
            //
            // tabContractInfo_Contents
            //
            tabContractInfo_Contents.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            tabContractInfo_Contents.Location = new Point(3, 3);
            tabContractInfo_Contents.Name = "tabContractInfo_Contents";
            tabContractInfo_Contents.onValidation = null;
            tabContractInfo_Contents.Size = new Size(967, 466);
            tabContractInfo_Contents.TabIndex = 0;
            //
            // tabContractInfo
            //
            tabContractInfo.Controls.Add(tabContractInfo_Contents);
            tabContractInfo.Location = new Point(4, 22);
            tabContractInfo.Name = "tabContractInfo";
            tabContractInfo.Padding = new Padding(3);
            tabContractInfo.Size = new Size(973, 472);
            tabContractInfo.TabIndex = 0;
            tabContractInfo.Text = "Contract Info";
            tabContractInfo.UseVisualStyleBackColor = true;
            //
            // tabs
            //
            tabs.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            tabs.Controls.Add(tabContractInfo);
            tabs.Controls.Add(tabPricing);
            tabs.Controls.Add(tabPricingByState);
            tabs.Controls.Add(tabNotifications);
            tabs.Location = new Point(12, 39);
            tabs.Name = "tabs";
            tabs.SelectedIndex = 0;
            tabs.Size = new Size(981, 498);
            tabs.TabIndex = 10;
            //
            // tabPricingByState
            //
            tabPricingByState.Controls.Add(tabPricingByState_Contents);
            tabPricingByState.Location = new Point(4, 22);
            tabPricingByState.Name = "tabPricingByState";
            tabPricingByState.Padding = new Padding(3);
            tabPricingByState.Size = new Size(973, 472);
            tabPricingByState.TabIndex = 2;
            tabPricingByState.Text = "Pricing By State";
            tabPricingByState.UseVisualStyleBackColor = true;
            //
            // Label1
            //
            Label1.AutoSize = true;
            Label1.Location = new Point(12, 15);
            Label1.Name = "Label1";
            Label1.Size = new Size(87, 13);
            Label1.TabIndex = 9;
            Label1.Text = "Select Customer:";
            //
            // ddlClients
            //
            ddlClients.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
            ddlClients.AutoCompleteSource = AutoCompleteSource.ListItems;
            ddlClients.FormattingEnabled = true;
            ddlClients.Location = new Point(105, 12);
            ddlClients.Name = "ddlClients";
            ddlClients.Size = new Size(248, 21);
            ddlClients.Strict = true;
            ddlClients.TabIndex = 8;
            //
            // ClientEntry_OBDAVIO
            //
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1005, 578);
            Controls.Add(btnExit);
            Controls.Add(btnSave);
            Controls.Add(btnNew);
            Controls.Add(btnDelete);
            Controls.Add(btnDocs);
            Controls.Add(tabs);
            Controls.Add(Label1);
            Controls.Add(ddlClients);
            Icon = (Icon)resources.GetObject("$this.Icon");
            MinimumSize = new Size(1021, 617);
            Name = "ClientEntry_OBDAVIO";
            Text = "Client Entry/Edit";
            ((ISupportInitialize)validator).EndInit();
            tabNotifications.ResumeLayout(false);
            tabPricing.ResumeLayout(false);
            tabContractInfo.ResumeLayout(false);
            tabs.ResumeLayout(false);
            tabPricingByState.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }

        #endregion

        #region Data

        /// <summary>
        /// The customer being shown; an id of 0 marks one not yet saved, which btnSave_Click uses
        /// to decide whether to reload after saving.
        /// </summary>
        private Customer _client;
        private Customer.DataEventing _eventsC;
        /// <summary>
        /// Shared by the form and all four tabs; every background load and fill is queued on it.
        /// </summary>
        private ThreadPool _threadPool;

        #endregion

        #region Functionality

        public ClientEntry_OBDAVIO()
        {
            FormClosing += Me_FormClosing;
            Load += Me_Load;

            // data events
            _eventsC = new Customer.DataEventing();
            // These are static events, so the form stays referenced until Me_FormClosing removes
            // them.
            Customer.DataEventing.Creation += _eventsC_Creation;
            Customer.DataEventing.Deletion += _eventsC_Deletion;
            Customer.DataEventing.Update += _eventsC_Update;

            _threadPool = new ThreadPool(this);

            InitializeComponent();
            // The handler is kept as a single delegate instance so that _FillData's -= and +=
            // detach and reattach the same handler.
            _ddlClient_SelectedIndexChanged = ddlClient_SelectedIndexChanged;

            // permissions
            UpdatePerPermissions(User.current.GeneratePermissionFunc());

            // Invalid contract info puts "required" on the Contract Info tab page and disables
            // Save; a valid result clears the error and re-enables Save if no other error remains.
            tabContractInfo_Contents.onValidation += isValid => {
                var errorMsg = isValid ? null : "required";
                validator.SetError(tabContractInfo, errorMsg);
                btnSave.Enabled = !validator.HasErrors();
            };

            // Save monitor
            _monitor = new SaveMonitor(this, tabs);
        }

        #endregion

        #region Controls events

        private void _eventsC_Creation(int id, string name)
        {
            ddlClients.AddItem(id, name);
        }

        // removes the deleted client from the drop-down
        private void _eventsC_Deletion(int id)
        {
            ddlClients.RemoveId(id);
        }

        // updates the client's name in the drop-down
        private void _eventsC_Update(int id, string name)
        {
            ddlClients.UpdateItem(id, name);
        }

        private void Me_FormClosing(object sender, FormClosingEventArgs e)
        {
            // When the user declines, closing is cancelled before the events are unhooked, so the
            // form keeps tracking changes.
            if (_monitor.Edited)
            {
                My.MyProject.Forms.YesNoPrompt.ShowDialog(
                    "Changes Made", "You have edited the client.  Do you want to close without saving?");

                if (!My.MyProject.Forms.YesNoPrompt.choice)
                {
                    e.Cancel = true;
                    return;
                }
            }

            // remove event handlers
            Customer.DataEventing.Creation -= _eventsC_Creation;
            Customer.DataEventing.Deletion -= _eventsC_Deletion;
            Customer.DataEventing.Update -= _eventsC_Update;

            // close
            _threadPool.onError = null;
            _threadPool.onNotBusy = null;
            _threadPool.Abort();
        }

        private void Me_Load(object sender, EventArgs e)
        {
            // exit if in design mode
            if (DesignMode || LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;

            // exit if error out

            _threadPool.onError = ex =>
            {
                // The error arrives on a worker thread, so the report and Close are posted to the
                // UI thread; Abort then drops any remaining queued work.
                BeginInvoke(new ThreadPool.TaskDelegate(() =>
                {
                    this.HandleException("Error opening client.", ex);
                    Close();
                }));
                _threadPool.Abort();
            };

            // load values
            tabContractInfo_Contents.Initialize(_threadPool);
            tabPricing_Contents.Initialize(_threadPool);
            // Pricing By State receives the Pricing tab as well as the pool.
            tabPricingByState_Contents.Initialize(_threadPool, tabPricing_Contents);
            tabNotifications_Contents.Initialize(_threadPool);

            // client drop-down
        _threadPool.Enqueue(() =>
            {
                // A blank item is placed ahead of the customers in the drop-down list.
                var drp = new[] { new ListItem() };
                var clients = Customer.ListAll().Select(client => new ListItem(client.Value, client.Key)).ToArray();
                var items = drp.Concat(clients).ToArray();
                // Invoke is required because this runs on a worker thread and Items belongs to the
                // UI thread.
                this.Invoke(new MethodInvoker(() => ddlClients.Items.AddRange(items)));
            });

            _threadPool.StartAll();
        }

        // Deletes the current client
        private void btnDelete_Click(object sender, EventArgs e)
        {
            // The drop-down is not changed here; a successful Delete reaches _eventsC_Deletion
            // through the static event. An InvalidOperationException is shown as a plain message,
            // and anything else goes to HandleException.
            My.MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Deletion", "Are you sure you want to permanently delete this client?");
            if (My.MyProject.Forms.YesNoPrompt.choice)
            {
                try
                {
                    _client.Delete();
                }
                catch (InvalidOperationException exc)
                {
                    My.MyProject.Forms.MessageError.ShowDialog("Cannot Delete Client", exc.Message);
                }
                catch (Exception exc)
                {
                    this.HandleException("Error deleting client.", exc);
                }
            }
        }

        // Opens the document manager
        private void btnDocs_Click(object sender, EventArgs e)
        {
            var ObjDocs = new DocumentManager();

            // Open document manager
            ObjDocs.LoadFor("Customer", _client.id);
            // Docs is disabled by LoadNew, so this runs only for a loaded client with a real id.
            ObjDocs.ShowModal(this); ObjDocs = null;
        }

        // Closes the client entry form
        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        // loads a new client
        private void btnNew_Click(object sender, EventArgs e)
        {
            LoadNew();
        }

        // Saves the current client
        private void btnSave_Click(object sender, EventArgs e)
        {
            // Only the validator's errors block saving; _GetUserEdits does not run until they
            // clear.
            if (!_Validate()) return;
            try
            {
                _GetUserEdits();
                // save data
                var isNew = _client.id == 0;
                _client.Save(User.current.username);

                // signal save
                _monitor.SignalSave(btnSave);

                // open screen if new
                if (isNew) LoadById(_client.id);
            }
            catch (Exception exc)
            {
                this.HandleException("Error saving client.", exc);
            }
        }

        // displays client information
        private readonly EventHandler _ddlClient_SelectedIndexChanged;
        private void ddlClient_SelectedIndexChanged(object sender, EventArgs e)
        {
            var clientId = ddlClients.SelectedId();

            // An id of 0 starts a blank entry instead of loading.
            if (clientId == 0) LoadNew();
            else LoadById(clientId);
        }

        #endregion

        #region Operator

        public void LoadById(int clientId)
        {
            btnNew.Enabled = true;
            btnDelete.Enabled = true;
            btnDocs.Enabled = true;

            _FillDataWhenReady(clientId);
        }

        public void LoadNew()
        {
            btnNew.Enabled = false;
            btnDelete.Enabled = false;
            btnDocs.Enabled = false;

            _client = new Customer();
            _FillData();
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            // exit if no permissions
            if (!permFunc("Client Entry/Edit") & !permFunc("Client View")) { if (IsHandleCreated) Close(); else Shown += (s, e) => Close(); }
            else
            {
                // set button permissions
                btnDelete.HasPermission = permFunc("Delete Client");
                btnDocs.HasPermission = permFunc("Document Manager");
                btnSave.HasPermission = permFunc("Client Entry/Edit");

                // notification permissions
                tabNotifications_Contents.UpdatePerPermissions(permFunc);

                // only OBDAVIO settings should see the Pricing By State tab
                if (!CompanySettings.LoadCached().isOBDAVIO) tabs.TabPages.Remove(tabPricingByState);
            }
        }

        #endregion

        #region Helpers

        /// <summary>
        /// SelectedIndexChanged is detached first so that SelectId below cannot fire a new load.
        /// The queued task waits for other pool threads, such as the tab setup and drop-down fill
        /// from Load, before touching the tabs.
        /// </summary>
        private void _FillData()
        {
            // set new values
            ddlClients.SelectedIndexChanged -= _ddlClient_SelectedIndexChanged;

            _threadPool.Enqueue(() => {
                _threadPool.WaitOnOtherThreads();
                Invoke(new MethodInvoker(() => {
                    tabContractInfo_Contents.SetValues(_client);
                    tabPricing_Contents.SetValues(_client);
                    tabPricingByState_Contents.SetValues(_client);
                    tabNotifications_Contents.SetValues(_client);
                    // The pool is restarted after SetValues so that any tasks queued meanwhile
                    // run. The handler is reattached only after the selection is set, and the
                    // monitor is reset so the loaded values become the unedited baseline.
                    _threadPool.StartAll();
                    ddlClients.SelectId(_client.id, true);
                    ddlClients.SelectedIndexChanged += _ddlClient_SelectedIndexChanged;
                    _monitor.Reset();
                }));
            });
            _threadPool.StartAll();
        }

        private void _FillDataWhenReady(int clientId)
        {
            // The Customer is built on a worker thread once the other work finishes, then
            // _FillData is marshalled back to the UI thread.
            ThreadPool.TaskDelegate fill = () => {
                _threadPool.WaitOnOtherThreads();
                _client = new Customer(clientId);
                Invoke(new MethodInvoker(() => _FillData()));
            };

            // Invoke needs a window handle, so before the form exists the start is deferred to
            // Load through a one-shot handler that removes itself.
            if (IsHandleCreated) _threadPool.Start(fill);
            else
            {
                EventHandler onLoad = null;
                onLoad = (s, e) =>
                {
                    _threadPool.Start(fill);
                    Load -= onLoad;
                };
                Load += onLoad;
            }
        }


        /// <summary>
        /// Copies edits from the Contract Info, Pricing and Notifications tabs into _client before
        /// Save.
        /// </summary>
        private void _GetUserEdits()
        {
            tabContractInfo_Contents.GetUserEdits();
            tabPricing_Contents.GetUserEdits();
            tabNotifications_Contents.GetUserEdits();
        }

        private bool _Validate()
        {
            return !validator.HasErrors();
        }

        #endregion
    }
}
