namespace GUI
{
    using Microsoft.VisualBasic.CompilerServices;
    using Logic;
    using System;
    using System.Collections.Generic;
    using System.Data.SqlClient;
    using System.Diagnostics.CodeAnalysis;
    using System.Linq;
    using System.Windows.Forms;
    using static GUI.My.MyProject;
    
    public partial class ServiceContractEntry_QualifiedDrivers : UserControl
    {
        private ServiceContract _contract;
        private ThreadPool _threadPool;
        private bool _gvDrivers_NeedsResized;
        private bool _enableEvents;

        public ServiceContractEntry_QualifiedDrivers()
        {
            VisibleChanged += new EventHandler((sender, e) => Me_VisibleChanged());
            _gvDrivers_NeedsResized = false;
            _enableEvents = false;
            InitializeComponent();
        }

        // This method gets the user edits to this page. Edits are stored within the permitted editable types (ex. control text boxes, selected value, etc.).
        // The modified values are each stored in a class that is passed into this method.
        // This method is intended to be used with a save method for saving the ServiceContract to the data store.
        public void GetUserEdits(ServiceContractDriverQualifiedDrivers serviceContractDriverQualfiedDrivers)
        {
            serviceContractDriverQualfiedDrivers.assignedAgencyIds = clbAgencies.SelectedIds();
        }

        // This method initializes the page and loads the list of active agencies.
        public void Initialize(ThreadPool threadPool)
        {
            _threadPool = threadPool;
            _threadPool.Enqueue(() =>
            {
                var agencies = ServiceContract.ListActiveAgencies().Select(agency => new ListItem(agency.Value, agency.Key)).ToArray();
                // The agency items are added on the UI thread, because the list was built on the
                // pool thread.
                this.Invoke(new MethodInvoker(() =>
                {
                    clbAgencies.Items.AddRange(agencies);
                    if (_contract != null) clbAgencies.SelectIds(_contract.assignedAgencyIds);
                }));
            });
        }

        // This method sets the unmodifiable values for this page, and then refreshes the form.
        public void SetValues(ServiceContract contract)
        {
            _enableEvents = false;
            this._contract = contract;
            // The filter is read on the UI thread before queuing, because the worker must not
            // touch the control.
            var agencyId = ddlAgencies.SelectedId();
            _threadPool.Enqueue(() =>
            {
                var assignedAgencies = _contract.assignedAgencyIds;
                this.Invoke(new MethodInvoker(() => clbAgencies.SelectIds(assignedAgencies)));
                _RefreshAgencies();
                // The filter is kept only when the new contract maps that agency too, else it is "(all)".
                this.Invoke(new MethodInvoker(() => { ddlAgencies.SelectId(agencyId, false); agencyId = ddlAgencies.SelectedId(); }));
                _RefreshDrivers(agencyId);
                // Events are only turned back on after both lists are reloaded, so the filter
                // combo's changes during the refill do not start a second driver load.
                _enableEvents = true;
            });
        }

        // This method controls user access to edit-methods on this page.
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            clbAgencies.Enabled = permFunc("Assign Employment Agencies to Contracts");
            btnMove.HasPermission = permFunc("Move Driver to Contract");
        }

        private void Me_VisibleChanged()
        {
            if(_gvDrivers_NeedsResized)
            {
                gvDrivers.AutoResizeCells(true);
                _gvDrivers_NeedsResized = false;
            }
        }

        private void btnMove_click()
        {
            // Nothing happens when no driver cell is selected; the driver ID is taken from the
            // first column of the first selected cell's row.
            if((gvDrivers.SelectedCells?.Count ?? 0) == 0)
            {
                return;
            }
            try
            {
                Forms.MoveDriverPrompt.ShowModal(this.ParentForm);
                Forms.MoveDriverPrompt.LoadDriver(Conversions.ToInteger(gvDrivers.SelectedCells[0].OwningRow.Cells[0].Value), _contract.id);
                // After a move, both this list and the contract's driver tab are reloaded, keeping
                // the current filter.
                Forms.MoveDriverPrompt.OnMoveComplete = (MoveDriverPrompt.OnMoveCompleteDelegate)(() =>
                {
                    _RefreshDrivers(ddlAgencies.SelectedId());
                    Forms.ServiceContractEntry_OBDAVIO.tabDrivers_Contents.RefreshData();
                });
            }
            catch(Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception exception = ex;
                this.HandleException("Error opening Move Driver prompt.", exception);
                ProjectData.ClearProjectError();
            }
        }

        private void ddlAgencies_SelectedIndexChanged()
        {
            if(!_enableEvents)
                return;
            // Events stay off until this load finishes, so changing the filter again while it runs
            // is ignored.
            _enableEvents = false;
            var agencyId = ddlAgencies.SelectedId();
            _threadPool.Start(() =>
            {
                _RefreshDrivers(agencyId);
                _enableEvents = true;
            });
        }

        private void _RefreshAgencies()
        {
            // The "(all)" entry, with ID 0, must come first; _RefreshDrivers treats ID 0 as all
            // mapped agencies.
            this.Invoke(new MethodInvoker(() => ddlAgencies.Items.Clear()));
            this.Invoke(new MethodInvoker(() => ddlAgencies.Items.Add(new ListItem("(all)", 0))));
            using(var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // Rows come from ContractAgencyMap, where agencyId holds a ServiceContract ID, so
                // each agency is listed as its customer name plus contract number, for example
                // "Acme - 42". Only active agency contracts are listed.
                var cmd = new SqlCommand("SELECT sc.ID, c.Name+' - '+CONVERT(VARCHAR,sc.ID) name\r\n                FROM ContractAgencyMap map LEFT JOIN ServiceContract sc ON sc.ID=map.agencyId LEFT JOIN Customer c ON c.ID=sc.CustomerID\r\n                WHERE sc.Status='Active' AND map.contractId=@contractId\r\n                ORDER BY name", conn);
                cmd.Parameters.AddWithValue("contractId", _contract.id);
                using(var reader = cmd.ExecuteReader())
                {
                    while(reader.Read())
                    {
                        // Each item is added through its own Invoke, so the combo box fills one
                        // row at a time while the query is read.
                        this.Invoke(new MethodInvoker(() => ddlAgencies.Items.Add(new ListItem(Conversions.ToString(reader[1]), Conversions.ToInteger(reader[0])))));
                    }
                }
            }
        }

        private void _RefreshDrivers(int agencyId)
        {
            var rows = new List<DataGridViewRow>();
            using(var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // With @agencyId = 0 ("(all)") the list covers every driver whose ContractID is
                // any agency mapped to this contract; otherwise only drivers of that one agency.
                // A missing middle name or suffix is taken as empty, so the rest of the name shows.
                var cmd = new SqlCommand("SELECT ID, LastName+', '+FirstName+' '+ISNULL(MiddleName,'')+' '+ISNULL(Suffix,'')\r\n                FROM Driver\r\n                WHERE (@agencyId=0 AND ContractID IN (SELECT agencyId FROM ContractAgencyMap WHERE contractId=@contractId))\r\n                   OR (@agencyId<>0 AND ContractID=@agencyId)\r\n                ORDER BY LastName,FirstName,MiddleName,Suffix,ID", conn);
                cmd.Parameters.AddWithValue("contractId", _contract.id);
                cmd.Parameters.AddWithValue("agencyId", agencyId);
                using(var reader = cmd.ExecuteReader())
                {
                    while(reader.Read())
                    {
                        // The reader is read on the worker thread, but the row is built on the UI
                        // thread because CreateCells needs the grid's columns; Invoke blocks, so
                        // the reader is still on this record when the cells are filled.
                        this.Invoke(new MethodInvoker(() =>
                        {
                            var row = new DataGridViewRow();
                            row.CreateCells(gvDrivers, reader[0],reader[1]);
                            rows.Add(row);
                        }));
                    }
                }
            }
            // The grid is cleared and refilled in one UI call, so the old list stays visible until
            // every row has been read.
            this.Invoke(new MethodInvoker(() =>
            {
                gvDrivers.Rows.Clear();
                gvDrivers.Rows.AddRange(rows.ToArray());
                if(gvDrivers.Visible)
                {
                    gvDrivers.AutoResizeCells(true);
                }
                else
                {
                    // Resizing cells of a hidden grid is deferred; Me_VisibleChanged does it once
                    // the control is shown.
                    _gvDrivers_NeedsResized = true;
                }
            }));
        }

        // this method implements what occurs when the save button's click event is raised.
        // the method commits the qualified driver updates to the data store and signals the save.
        private void btnSave_Click(object sender, EventArgs e)
        {
            var serviceContractDriverQualfiedDrivers = new ServiceContractDriverQualifiedDrivers();
            GetUserEdits(serviceContractDriverQualfiedDrivers);
            using(var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                using(var trans = conn.BeginTransaction())
                {
                    // The contract ID comes from ServiceContractEntry_OBDAVIO, not from _contract.
                    serviceContractDriverQualfiedDrivers._SaveDriverQualfiedDrivers(ServiceContractEntry_OBDAVIO._ContractId, Logic.User.current.username, conn, trans);
                    trans.Commit();
                }
            }

            // The save is signalled only after the transaction commits; an exception while saving
            // skips this.
            var saveMonitor = new SaveMonitor(this.ParentForm, null);
            saveMonitor.SignalSave(btnSave);
        }
    }
}
