/*
 * Shows the service items of one service contract in a read-only grid, and lets the user add, edit
 * or delete them through a shared entry form. Initialize must supply the thread pool before any
 * refresh can run. SetValues and RefreshData then queue a refresh that queries the database on a
 * worker thread and sends every grid change back to the UI thread through Invoke. Permission
 * checks decide which buttons work and whether double-clicking a row opens it. If the grid is
 * hidden when rows arrive, the cell resize waits until the next visibility change.
 */
using Logic;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{

    public partial class ServiceContractEntry_VehicleMaintenanceRecords : UserControl
    {
        /// <summary>
        /// The double-click handler is only created here. UpdatePerPermissions attaches it, so
        /// double-click does nothing until permissions have been applied.
        /// </summary>
        public ServiceContractEntry_VehicleMaintenanceRecords()
        {
            VisibleChanged += (s, e) => Me_VisibleChanged();
            Load += ServiceContractEntry_VehicleMaintenanceRecords_Load;

            // This call is required by the designer.
            InitializeComponent();

            // Add any initialization after the InitializeComponent() call.
            _gvServiceItems_CellDoubleClick = new DataGridViewCellEventHandler(gvServiceItems_CellDoubleClick);
        }

        #region Members

        /// <summary>
        /// Holds null until Initialize runs. SetValues and RefreshData enqueue work on it, so
        /// Initialize has to come first.
        /// </summary>
        private ThreadPool _threadPool;
        /// <summary>
        /// A value of 0 means no contract is loaded. It is also passed as the query parameter and
        /// to the entry form.
        /// </summary>
        private int _contractId = 0;
        /// <summary>
        /// Stays false until Initialize, and while false _RefreshGridview returns without touching
        /// the grid.
        /// </summary>
        private bool _isInitialized = false;
        /// <summary>
        /// Set when rows were loaded while the grid was not visible. Me_VisibleChanged then does
        /// the skipped resize and clears the flag.
        /// </summary>
        private bool _gvServiceItems_NeedsResized = false;
        private DataGridViewCellEventHandler _gvServiceItems_CellDoubleClick;

        #endregion

        #region Methods

        public void Initialize(ThreadPool threadPool)
        {
            _threadPool = threadPool;
            _isInitialized = true;
        }

        /// <summary>
        /// Unlike SetValues, this also calls StartAll on the pool after enqueuing the refresh.
        /// </summary>
        public void RefreshData()
        {
            try
            {
                _RefreshGridviewAsync();
                _threadPool.StartAll();
            }
            catch (Exception ex)
            {
                this.HandleException("Error refreshing maintenance service items.", ex);
            }
        }

        public void SetValues(ServiceContract contract)
        {
            _contractId = contract.id;
            // A contract whose id is 0 or negative disables the whole control, yet a refresh is
            // still queued for it.
            Enabled = _contractId > 0;

            _RefreshGridviewAsync();
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            // Add, Edit and row double-click are all gated by the same permission name; Delete has
            // its own.
            btnAddServiceItem.HasPermission = permFunc.Invoke("Vehicle Service Item Entry/Edit");
            btnDeleteServiceItem.HasPermission = permFunc.Invoke("Delete Vehicle Service Item");
            btnEditServiceItem.HasPermission = permFunc.Invoke("Vehicle Service Item Entry/Edit");

            // The handler is held in a field so the same delegate instance is added and removed; a
            // fresh delegate would never be removed. It is removed first, so repeated calls add it once.
            this.gvServiceItems.CellDoubleClick -= this._gvServiceItems_CellDoubleClick;
            if (permFunc.Invoke("Vehicle Service Item Entry/Edit"))
                this.gvServiceItems.CellDoubleClick += this._gvServiceItems_CellDoubleClick;
            else
                this.gvServiceItems.CellDoubleClick -= this._gvServiceItems_CellDoubleClick;
        }

        #endregion
        private void Me_VisibleChanged()
        {
            if (_gvServiceItems_NeedsResized)
            {
                // The resize that was skipped while hidden is done once, on the first visibility
                // change after the load.
                gvServiceItems.AutoResizeCells(true);
                _gvServiceItems_NeedsResized = false;
            }
        }

        private void btnAdd_Click()
        {
            try
            {
                // OnChange is replaced before each opening, so the shared form refreshes this grid
                // and no earlier target. _RefreshGridview runs directly on the calling thread, not
                // through the pool.
                My.MyProject.Forms.ServiceItemEntry.OnChange = (ServiceItemEntry.OnChangeDelegate)delegate
                {
                    _RefreshGridview();
                };

                My.MyProject.Forms.ServiceItemEntry.LoadNewForContract(_contractId);
                My.MyProject.Forms.ServiceItemEntry.ShowModal(ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening maintenance service item.", ex);
            }
        }

        private void btnDelete_Click()
        {
            try
            {
                // Throws when nothing is selected, and the catch below reports it.
                // SelectionChanged and the empty-load case normally keep the button disabled then.
                var selectedRow = gvServiceItems.SelectedCells[0].OwningRow;

                using (var prompt = FormRegistry.Create("YesNoPrompt"))
                {
                    prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this service item?", null);
                    // Returning inside the using block still disposes the prompt.
                    if (!prompt.choice)
                        return;
                }

                // Cell 0 is the ID column, filled from vsi.id in _RefreshGridview.
                VehicleServiceItem.Delete(Conversions.ToInteger(selectedRow.Cells[0].Value));
                _RefreshGridview();
            }
            catch (Exception ex)
            {
                this.HandleException("Error deleting maintenance schedule.", ex);
            }
        }

        private void btnEdit_Click()
        {
            try
            {
                var selectedRow = gvServiceItems.SelectedCells[0].OwningRow;

                My.MyProject.Forms.ServiceItemEntry.OnChange = (ServiceItemEntry.OnChangeDelegate)delegate
                {
                    _RefreshGridview();
                };

                My.MyProject.Forms.ServiceItemEntry.LoadById(Conversions.ToInteger(selectedRow.Cells[0].Value), _contractId);
                My.MyProject.Forms.ServiceItemEntry.ShowModal(ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening maintenance service item.", ex);
            }
        }

        private void gvServiceItems_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // RowIndex is -1 for a double-click on the column header, which has no item to open.
            if (e.RowIndex < 0)
                return;

            try
            {
                var selectedRow = gvServiceItems.Rows[e.RowIndex];

                My.MyProject.Forms.ServiceItemEntry.OnChange = (ServiceItemEntry.OnChangeDelegate)delegate
                {
                    _RefreshGridview();
                };

                My.MyProject.Forms.ServiceItemEntry.LoadById(Conversions.ToInteger(selectedRow.Cells[0].Value), _contractId);
                My.MyProject.Forms.ServiceItemEntry.ShowModal(ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening maintenance service item.", ex);
            }
        }

        private void gvServiceItems_SelectionChanged()
        {
            // Edit and Delete both read SelectedCells[0], so they are enabled only while at least
            // one cell is selected.
            bool selected = gvServiceItems.SelectedCells.Count > 0;
            btnEditServiceItem.Enabled = selected;
            btnDeleteServiceItem.Enabled = selected;
        }

        private void gvServiceItems_SortCompare(object sender, DataGridViewSortCompareEventArgs e)
        {
            // Sort dates as a date compare instead of a string compare
            // If it's a date, convert it to full prescision "YYYYMMDDHHmmss" string. Gets around culture issues
            if (e.CellValue1 is DateTime || e.CellValue2 is DateTime)
            {
                // A non-date value such as DBNull becomes an empty string, which sorts before
                // every 14-digit date string.
                string a;
                if (e.CellValue1 is DateTime)
                    a = Conversions.ToDate(e.CellValue1).ToString("yyyyMMddHHmmss");
                else
                    a = e.CellValue1.ToString();

                string b;
                if (e.CellValue2 is DateTime)
                    b = Conversions.ToDate(e.CellValue2).ToString("yyyyMMddHHmmss");
                else
                    b = e.CellValue2.ToString();

                // Both dates use the fixed yyyyMMddHHmmss layout, so ordering the strings orders
                // the instants. For example, a 20200101... value sorts after a 20191231... value,
                // unlike two culture-formatted short dates compared as text.
                e.SortResult = a.CompareTo(b);
                e.Handled = true;
            }
        }
        private void _RefreshGridviewAsync()
        {
            // Only queues the work. Whether and when it runs depends on the pool being started.
            _threadPool.Enqueue(delegate
            {
                _RefreshGridview();
            });
        }
        private void _RefreshGridview()
        {
            if (!_isInitialized)
                return;

            // Old rows are cleared on the UI thread before the query runs, so stale items are not
            // shown during the load.
            Invoke(new Action(() =>
                {
                    gvServiceItems.Rows.Clear();
                }));

            // Rows are built into this list and added to the grid in one AddRange, instead of one
            // call per record.
            var rows = new List<DataGridViewRow>();
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // Left joins as 'ALL'-unit maintenance items wont have the unit
                var cmd = new SqlCommand(
                    @"
SELECT vsi.id, ISNULL(CONVERT(VARCHAR(MAX), v.Unit), '(All)') vehicleId,
                    vsi.serviceDate, vsi.nextServiceDate,   vsi.cost, vsi.miles,
                    vsi.enteredDate, vsi.enteredBy, vsi.editedDate, vsi.editedBy
					,CAST(vsi.description AS VARCHAR(50)) AS Description
					,ISNULL(STRING_AGG(MaintenanceSchedules.Label,','),'') AS Label
                FROM VehicleServiceItems vsi LEFT JOIN Vehicle v ON v.id=vsi.vehicleId
				LEFT JOIN VehicleServiceItemTasks ON vsi.ID=VehicleServiceItemTasks.ServiceItemID
				LEFT JOIN MaintenanceSchedules ON VehicleServiceItemTasks.ServiceTaskID=MaintenanceSchedules.ID
                WHERE v.ContractId=@contractId or vsi.contractId=@contractId
				GROUP BY 
				vsi.id, ISNULL(CONVERT(VARCHAR(MAX), v.Unit), '(All)'),
                    vsi.serviceDate, vsi.nextServiceDate,   vsi.cost, vsi.miles,
                    vsi.enteredDate, vsi.enteredBy, vsi.editedDate, vsi.editedBy
					,CAST(vsi.description AS VARCHAR(50)) 
                ORDER BY vsi.serviceDate DESC
", conn);
                // The same parameter matches items tied to the contract's vehicles and all-unit
                // items tied to the contract directly.
                cmd.Parameters.AddWithValue("contractId", _contractId);

                // Each Invoke blocks until the row is built, so the captured reader is still on
                // the current record when the lambda reads it. The cell order must match the
                // designer's column order: ID, unit, service date, next date, tasks, description,
                // cost, odometer, entered, edited.
                using (var reader = cmd.ExecuteReader())
                    while (reader.Read())
                        this.Invoke(new Action(() =>
                        {
                            var row = new DataGridViewRow();
                            row.CreateCells(gvServiceItems,
                        reader["id"], reader["vehicleId"], reader["serviceDate"], reader["nextServiceDate"],
                        reader["label"], reader["description"], reader["cost"],
                        reader["miles"], reader["EnteredBy"] + " - " + reader["EnteredDate"],
                        reader["EditedBy"] + " - " + reader["EditedDate"]);
                            rows.Add(row);
                        }));
            }


            Invoke(new Action(() =>
            {
                // With no rows, SelectionChanged may not fire, so Edit and Delete are disabled
                // here explicitly.
                if (rows.Count == 0)
                {
                    btnEditServiceItem.Enabled = false;
                    btnDeleteServiceItem.Enabled = false;
                }

                // The query already orders rows by service date descending, and this sets the
                // grid's sort column to match.
                gvServiceItems.Sort(colServiceDate, ListSortDirection.Descending);
                gvServiceItems.Rows.AddRange(rows.ToArray());
                // AutoResizeCells on a hidden grid is deferred through
                // _gvServiceItems_NeedsResized and done in Me_VisibleChanged.
                if (gvServiceItems.Visible)
                    gvServiceItems.AutoResizeCells(true);
                else
                    _gvServiceItems_NeedsResized = true;
            }));
        }

        private void ServiceContractEntry_VehicleMaintenanceRecords_Load(object sender, EventArgs e)
        {

        }
    }
}
