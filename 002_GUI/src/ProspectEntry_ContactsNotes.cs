/*
 * Shows the contacts logged for one prospect in a read-only grid, with buttons to add, edit,
 * delete, or open documents for the selected contact. The host must call Initialize with a thread
 * pool before SetValues, because SetValues reloads the grid and each reload queues its database
 * query on that pool. The query runs on a pool thread and adds each row to the grid through
 * Invoke. After an add, edit or delete, the grid is reloaded and StartAll is called on the pool.
 * SetValues reloads the grid but does not call StartAll itself.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using GUI.My;

namespace GUI
{
    public partial class ProspectEntry_ContactsNotes
    {

        /// <summary>
        /// Set by SetValues. Its id is used as the query parameter and passed to LoadNew, so
        /// SetValues must run before any reload or Add click.
        /// </summary>
        private Logic.Prospect _prospect;
        /// <summary>
        /// Set by Initialize. _RefreshGridview enqueues on it, so a reload before Initialize throws
        /// a NullReferenceException.
        /// </summary>
        private Logic.ThreadPool _threadPool;
        /// <summary>
        /// Set when a load finishes while the grid is hidden, and cleared by Me_VisibleChanged once
        /// the deferred resize has run.
        /// </summary>
        private bool _gvContacts_NeedsResized;

        // Shared event handler references
        private DataGridViewCellEventHandler _gvContacts_CellDoubleClick;

        /// <summary>
        /// The double-click handler is kept in a field so UpdatePerPermissions always adds and
        /// removes that same delegate instance.
        /// </summary>
        public ProspectEntry_ContactsNotes()
        {
            this.VisibleChanged += Me_VisibleChanged;
            _gvContacts_NeedsResized = false;
            InitializeComponent();
            _gvContacts_CellDoubleClick = gvContacts_CellDoubleClick;
        }


        /// <summary>
        /// VisibleChanged fires when the control is shown and when it is hidden. The flag makes
        /// sure each pending resize runs only once.
        /// </summary>
        private void Me_VisibleChanged(object sender, EventArgs e)
        {
            // Only need to resize cells the first time we make this visible
            // Otherwise, it does some funny stuff.
            if (_gvContacts_NeedsResized)
            {
                gvContacts.AutoResizeCells(true);
                _gvContacts_NeedsResized = false;
            }
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            try
            {
                // The callback is set before the form is loaded and shown, so whenever the entry
                // form invokes it, the grid reloads and the queued load starts.
                My.MyProject.Forms.ProspectContactEntry.onChange = () =>
                    {
                        _RefreshGridview();
                        _threadPool.StartAll();
                    };
                My.MyProject.Forms.ProspectContactEntry.LoadNew(_prospect.id);
                My.MyProject.Forms.ProspectContactEntry.ShowModal(this.ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening prospect contact.", ex);
            }
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            try
            {
                // This uses the first selected cell's row. It throws when nothing is selected, and
                // that is reported through HandleException. SelectionChanged normally disables the
                // button in that case.
                var row = gvContacts.SelectedCells[0].OwningRow;
                int rowId = Conversions.ToInteger(row.Cells["colId"].Value);

                Logic.ProspectContact.Delete(rowId);

                // The reload only clears the grid and queues the query. StartAll is what actually
                // runs the queued query.
                _RefreshGridview();
                _threadPool.StartAll();
            }
            catch (Exception ex)
            {
                this.HandleException("Error deleting prospect contact.", ex);
            }
        }

        private void btnDocs_Click(object sender, EventArgs e)
        {
            try
            {
                var row = gvContacts.SelectedCells[0].OwningRow;
                int rowId = Conversions.ToInteger(row.Cells["colId"].Value);

                // The document manager is shown first, then asked to load the documents for this
                // contact's ID under the "Prospect Contact" category.
                My.MyProject.Forms.DocumentManager.ShowNormal();
                My.MyProject.Forms.DocumentManager.LoadFor("Prospect Contact", rowId);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening docs.", ex);
            }
        }

        private void btnEdit_Click(object sender, EventArgs e)
        {
            try
            {
                var row = gvContacts.SelectedCells[0].OwningRow;
                int rowId = Conversions.ToInteger(row.Cells["colId"].Value);

                My.MyProject.Forms.ProspectContactEntry.onChange = () =>
                    {
                        _RefreshGridview();
                        _threadPool.StartAll();
                    };
                My.MyProject.Forms.ProspectContactEntry.LoadById(rowId);
                My.MyProject.Forms.ProspectContactEntry.ShowModal(this.ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening prospect contact.", ex);
            }
        }

        private void gvContacts_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // From the header, will be -1, so we don't want to do anything.
            if (e.RowIndex < 0)
                return;

            try
            {
                // The row comes from the clicked row index rather than from the current selection.
                var row = gvContacts.Rows[e.RowIndex];
                var rowId = Conversions.ToInteger(row.Cells["colId"].Value);

                My.MyProject.Forms.ProspectContactEntry.onChange = () =>
                    {
                        _RefreshGridview();
                        _threadPool.StartAll();
                    };
                My.MyProject.Forms.ProspectContactEntry.LoadById(rowId);
                My.MyProject.Forms.ProspectContactEntry.ShowModal(this.ParentForm);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening prospect contact.", ex);
            }
        }

        /// <summary>
        /// Edit, Delete and Docs are enabled only while at least one cell is selected.
        /// </summary>
        private void gvContacts_SelectionChanged(object sender, EventArgs e)
        {
            var hasSelected = gvContacts.SelectedCells.Count > 0;
            btnEdit.Enabled = hasSelected;
            btnDelete.Enabled = hasSelected;
            btnDocs.Enabled = hasSelected;
        }

        public void Initialize(Logic.ThreadPool threadPool)
        {
            _threadPool = threadPool;
        }

        public void SetValues(Logic.Prospect prospect)
        {
            _prospect = prospect;

            // A prospect id of 0 marks an unsaved prospect. The whole control is disabled until it
            // has an id, but the grid is still reloaded.
            var isNew = _prospect.id == 0;
            Enabled = !isNew;
            _RefreshGridview();
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            // Add and Edit share one permission, and the same permission also gates double-click
            // editing below.
            btnAdd.HasPermission = permFunc("Prospect Contact Entry/Edit");
            btnDelete.HasPermission = permFunc("Delete Prospect Contact");
            btnEdit.HasPermission = permFunc("Prospect Contact Entry/Edit");

            // Remove the old event handler incase permissions were changed
            gvContacts.CellDoubleClick -= _gvContacts_CellDoubleClick;
            // Because the handler was removed first, attaching it here leaves at most one
            // subscription, no matter how many times permissions are reapplied.
            if (permFunc("Prospect Contact Entry/Edit"))
                gvContacts.CellDoubleClick += _gvContacts_CellDoubleClick;
            else
                gvContacts.CellDoubleClick -= _gvContacts_CellDoubleClick;
        }

        public void _RefreshGridview()
        {
            var query = @"
            SELECT C.*,
                T.Name AS ContactType,
                E.LastName + ', ' + E.FirstName AS EmployeeName
            FROM ProspectContact C
            LEFT JOIN CustomerContactType T ON C.ContactTypeID = T.ID
            LEFT JOIN Employee E ON C.EmployeeID = E.ID
            WHERE C.ProspectID=@prospectId
            ORDER BY C.StartTime DESC, T.Name, C.ID
            ";

            // The grid is cleared on the UI thread before the load is queued, so old rows
            // disappear at once and new rows arrive later from the pool thread.
            gvContacts.Rows.Clear();

            // Add stuff to a queue and populate in the background thread pool.

            _threadPool.Enqueue(() =>
            {
                // This lambda runs on a pool thread. Every access to the grid or the buttons
                // inside it goes through Invoke.
                using (var conn = new SqlConnection(Logic.Database.ConnectionString))
                {
                    conn.Open();
                    var cmd = new SqlCommand(query, conn);

                    cmd.Parameters.AddWithValue("prospectId", _prospect.id);
                    var reader = cmd.ExecuteReader();

                    while (reader.Read())
                    {
                        // Invoke blocks until the row is added, so the reader is still on the
                        // current record when its fields are read. Entered and Edited each combine
                        // the user value, " - ", and the date into one cell.
                        gvContacts.Invoke(new MethodInvoker(() => gvContacts.Rows.Add(reader["ID"], reader["EmployeeName"], reader["StartTime"], reader["EndTime"], reader["ContactType"], reader["TravelTime"], reader["ShortDescription"], reader["Location"], 
                            reader["Status"], reader["EnteredBy"] + " - " + reader["EnteredDate"], reader["EditedBy"] + " - " + reader["EditedDate"])));
                    }
                }

                // When done loading, finish by adjusting rows and disabling buttons if needed
                gvContacts.Invoke(new MethodInvoker(() =>
                        {
                            // With zero rows no selection can exist, so Edit, Delete and Docs are
                            // disabled here, even if SelectionChanged has not fired.
                            if (gvContacts.Rows.Count == 0)
                            {
                                btnEdit.Enabled = false;
                                btnDelete.Enabled = false;
                                btnDocs.Enabled = false;
                            }

                            // Resize cells, but only if the control is visible.
                            // Otherwise, the cells all get too wide
                            if (gvContacts.Visible)
                                gvContacts.AutoResizeCells(true);
                            else
                                _gvContacts_NeedsResized = true;
                        }));
            });
        }
    }
}
