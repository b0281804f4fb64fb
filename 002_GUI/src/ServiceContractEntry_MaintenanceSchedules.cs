/*
 * Lists the maintenance schedules of one service contract in a grid, and opens the shared
 * MaintenanceScheduleEntry form to add or edit them. Initialize must supply the thread pool before
 * any reload. SetValues stores the contract id and queues a reload, and RefreshData queues a
 * reload and starts the pool. The reload runs on a pool thread, queries MaintenanceSchedules and
 * marshals each grid change back to the UI thread through Invoke. The entry form calls RefreshData
 * through OnChange after edits, and permission checks decide which buttons and double-click
 * editing are available.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using Logic;
using TaskDelegate = Logic.ThreadPool.TaskDelegate;

namespace GUI
{
    public partial class ServiceContractEntry_MaintenanceSchedules
    {
        public ServiceContractEntry_MaintenanceSchedules()
        {
            VisibleChanged += Me_VisibleChanged; 
            _contractId = 0;
            _isInitialized = false;
            _gvMaintenance_NeedsResized = true;

            // InitializeComponent sets chkActiveOnly.Checked while its handler is already
            // attached, so _isInitialized must be false before this call.
            InitializeComponent();

            // The handler is kept in a field so that UpdatePerPermissions removes and adds the
            // same delegate instance.
            _gvMaintenance_CellDoubleClick = new DataGridViewCellEventHandler(gvMaintenance_CellDoubleClick);
        }

        /// <summary>
        /// _threadPool is assigned only here, so this must run before RefreshData, SetValues or the
        /// checkbox handler can reach _RefreshGridviewAsync.
        /// </summary>
        public void Initialize(ThreadPool threadPool)
        {
            _threadPool = threadPool;

            _isInitialized = true;
        }

        public void RefreshData()
        {
            try
            {
                _RefreshGridviewAsync();

                _threadPool.StartAll();
            }
            catch (Exception ex)
            {
                this.HandleException("Error refreshing maintenance schedule list.", ex);
            }
        }

        public void SetValues(ServiceContract contract)
        {
            _contractId = contract.id;
            // An id of zero or less disables the whole control, so no schedules can be added to a
            // contract without an id.
            this.Enabled = _contractId > 0;
            _RefreshGridviewAsync();
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            btnAdd.HasPermission = permFunc("Maintenance Schedule Entry/Edit");
            btnDelete.HasPermission = permFunc("Delete Maintenance Schedule");
            btnEdit.HasPermission = permFunc("Maintenance Schedule Entry/Edit");

            // Removing the handler first keeps it attached at most once, however often permissions
            // are reapplied.
            gvMaintenance.CellDoubleClick -= _gvMaintenance_CellDoubleClick;
            if (permFunc("Maintenance Schedule Entry/Edit"))
                gvMaintenance.CellDoubleClick += _gvMaintenance_CellDoubleClick;
            else
                gvMaintenance.CellDoubleClick -= _gvMaintenance_CellDoubleClick;
        }

        private int _contractId;
        private bool _isInitialized;
        private ThreadPool _threadPool;
        private bool _gvMaintenance_NeedsResized;
        private DataGridViewCellEventHandler _gvMaintenance_CellDoubleClick;

        private void Me_VisibleChanged(object sender, EventArgs e)
        {
            // Resizing waits until the control is shown, because _RefreshGridview sets this flag
            // when the grid was hidden while it loaded.
            if (_gvMaintenance_NeedsResized)
            { 
                gvMaintenance.AutoResizeCells(true);
                _gvMaintenance_NeedsResized = false;
            }
        }

        private void btnAdd_Click()
        {
            try
            {
                // MaintenanceScheduleEntry is a single shared form, so OnChange is reassigned
                // before every open to point its change callback at this control.
                My.MyProject.Forms.MaintenanceScheduleEntry.OnChange = () => { RefreshData(); };
                My.MyProject.Forms.MaintenanceScheduleEntry.LoadNew(_contractId);

                My.MyProject.Forms.MaintenanceScheduleEntry.ShowModal(this.ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening maintenance schedule.", ex);
            }
        }

        private void btnDelete_Click()
        {
            try
            {
                // Edit and Delete are enabled only while cells are selected, and the first
                // selected cell's row supplies the id in column 0.
                var row = gvMaintenance.SelectedCells[0].OwningRow;

                using (var prompt = FormRegistry.Create("YesNoPrompt"))
                {
                    prompt.ShowDialog("Confirm Deletion", "Are you sure you want to delete this maintenance schedule and all associated records?", null);
                    if (!prompt.choice)
                        return;
                }

                MaintenanceSchedule.Delete(Convert.ToInt32(row.Cells[0].Value));
                RefreshData();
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
                var row = gvMaintenance.SelectedCells[0].OwningRow;

                My.MyProject.Forms.MaintenanceScheduleEntry.OnChange = () => { RefreshData(); };
                My.MyProject.Forms.MaintenanceScheduleEntry.LoadById(Convert.ToInt32(row.Cells[0].Value));

                My.MyProject.Forms.MaintenanceScheduleEntry.ShowModal(this.ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening maintenance schedule.", ex);
            }
        }

        private void chkActiveOnly_CheckedChanged()
        {
            // The checkbox changes state during InitializeComponent, before a thread pool exists,
            // so that event is ignored.
            if (!_isInitialized)
                return;

            RefreshData();
        }

        private void gvMaintenance_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0)
                return;

            try
            {
                var row = gvMaintenance.Rows[e.RowIndex];

                My.MyProject.Forms.MaintenanceScheduleEntry.OnChange = () => { RefreshData(); };
                My.MyProject.Forms.MaintenanceScheduleEntry.LoadById(Convert.ToInt32(row.Cells[0].Value));

                My.MyProject.Forms.MaintenanceScheduleEntry.ShowModal(this.ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening maintenance schedule.", ex);
            }
        }

        private void gvMaintenance_SelectionChanged()
        {
            var hasSelection = gvMaintenance.SelectedCells.Count > 0;

            btnEdit.Enabled = hasSelection;
            btnDelete.Enabled = hasSelection;
        }

        private void gvMaintenance_SortCompare(object sender, DataGridViewSortCompareEventArgs e)
        {
            // When either value is a DateTime, both values are compared as strings. A DateTime is
            // written as year, month, day, hour, minute and second digits, so string order matches
            // time order. If neither value is a DateTime, Handled stays false and the grid's
            // default comparison is used.
            if ((e.CellValue1 is DateTime) | (e.CellValue2 is DateTime)) {
                string v1;

                if (e.CellValue1 is DateTime) {
                    v1 = Convert.ToDateTime(e.CellValue1).ToString("yyyyMMddHHmmss");
                } else {
                    v1 = e.CellValue1.ToString();
                }

                string v2;

                if (e.CellValue2 is DateTime) {
                    v2 = Convert.ToDateTime(e.CellValue2).ToString("yyyyMMddHHmmss");
                } else {
                    v2 = e.CellValue2.ToString();
                }

                e.SortResult = v1.CompareTo(v2);
                e.Handled = true;
            }
        }

        private void _RefreshGridviewAsync()
        {
            // The checkbox is read here on the UI thread, and only the captured bool reaches the
            // pool thread.
            var showActiveOnly = chkActiveOnly.Checked;

            void task()
            {
                _RefreshGridview(showActiveOnly);
            }

            _threadPool.Enqueue(task);

        }

        /// <summary>
        /// Runs on a pool thread, so every grid access goes through Invoke. The rows are gathered
        /// in a list and added in one AddRange call.
        /// </summary>
        private void _RefreshGridview(bool activeOnly)
        {
            Invoke(new del(() => {
                gvMaintenance.Rows.Clear();
            }));

            var rows = new List<DataGridViewRow>();

            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // When @activeOnly is 0 the OR always holds and inactive schedules are listed too.
                // The day and mileage numbers gain units, so a daySchedule of 30 shows as "30
                // days".
                var cmd = new SqlCommand(@"SELECT id, isActive, label, 
                    CONVERT(VARCHAR, daySchedule) + ' days' daySchedule, 
                    CONVERT(VARCHAR, mileageSchedule) + ' miles' mileageSchedule,
                    enteredBy, enteredDate, editedBy, editedDate
                FROM MaintenanceSchedules 
                WHERE contractId=@contractId AND (isActive=1 OR @activeOnly=0)
                ORDER BY label", conn);
                cmd.Parameters.AddWithValue("contractId", _contractId);
                cmd.Parameters.AddWithValue("activeOnly", activeOnly);

                var reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // The reader advances on the worker thread, while each row is built on the UI
                    // thread against the grid's columns.
                    Invoke(new del(() => {
                        var row = new DataGridViewRow();
                        // The entered and edited columns join the user and the date with " - ".
                        row.CreateCells(gvMaintenance, reader["id"], reader["isActive"],
                            reader["label"], reader["daySchedule"], reader["mileageSchedule"],
                            reader["enteredBy"] + " - " + reader["enteredDate"],
                            reader["editedBy"] + " - " + reader["editedDate"]);

                        rows.Add(row);
                    }));
                }
            }

            Invoke(new del(() => {
                // With no rows, no SelectionChanged may occur to turn these buttons off, so they
                // are disabled here.
                if (rows.Count == 0) 
                {
                    btnEdit.Enabled = false;
                    btnDelete.Enabled = false;
                }

                gvMaintenance.Sort(colLabel, ListSortDirection.Ascending);
                
                gvMaintenance.Rows.AddRange(rows.ToArray());

                // A hidden grid cannot be measured usefully, so the resize is left to
                // Me_VisibleChanged.
                if (gvMaintenance.Visible)
                    gvMaintenance.AutoResizeCells(true);
                else
                    _gvMaintenance_NeedsResized = true;
            }));
        }
    }
}
