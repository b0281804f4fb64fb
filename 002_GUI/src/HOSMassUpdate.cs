/*
 * Overwrites driver log-book records in bulk. The user picks contracts, a date range and a set of
 * status flags, and each active driver in those contracts then gets one row per day carrying those
 * flags. The constructor fills both checklists, sets default dates, wires the thread-pool
 * callbacks and applies permissions, and the check handlers keep the validator and the two action
 * buttons in step. Processing queues one background task that selects drivers, deletes their rows
 * in the range and inserts new rows inside a single transaction. A second action deletes rows
 * dated after a terminated driver's termination date, and service-contract events keep the
 * contract list current until the form closes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Logic;
using Logic.Extensions;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Data.SqlClient;
using System.Xml.Linq;

namespace GUI
{
    public partial class HOSMassUpdate
    {
        /// <summary>
        /// Runs the processing task off the UI thread and reports errors, completion and per-day
        /// progress through the callbacks set in the constructor.
        /// </summary>
        private Logic.ThreadPool _threadPool;
        /// <summary>
        /// The same delegate instance is kept so lstErrors_ItemCheck can detach and reattach
        /// exactly this handler.
        /// </summary>
        private ItemCheckEventHandler _lstErrors_ItemCheck;

        public HOSMassUpdate()
        {
            FormClosing += Me_FormClosing;
            Load += Me_Load;
            // Assigning through the property subscribes the form to the static service-contract
            // events before any control exists.
            _eventsSC = new Logic.ServiceContract.DataEventing();
            _threadPool = new Logic.ThreadPool(this);

            // The designer code assigns controls through the properties, which wire the click and
            // check handlers, so the lists can only be filled after this.
            InitializeComponent();

            // Shared by both closures below, so a failed run suppresses exactly one success
            // message.
            bool updateFailed = false;
            _threadPool.onError = (err) =>
            {
                // After an error, the success message must not appear, so the failure is noted
                // before the error is reported.
                updateFailed = true;
                BeginInvoke(new Action(() => this.HandleException("Error updating.", err)));
            };
            // Runs the pool's default idle handling first, then either clears the failure flag so
            // the next run starts clean, or shows the success dialog.
            _threadPool.onNotBusy = () =>
            {
                _threadPool.onNotBusy_Default();
                if (updateFailed)
                {
                    updateFailed = false;
                    return;
                }
                // The dialog is posted to the form's message loop rather than shown from inside
                // the callback.
                BeginInvoke(new Action(() =>
                {
                    My.MyProject.Forms.MessageSuccess.ShowDialog("Update Complete", "Update Completed.");
                }));
            };

            // Get contracts for checklist
            lstContracts.Items.AddRange(Logic.ServiceContract.ListAll().Select(contract => new ListItem(contract.Value, contract.Key)).ToArray());

            // Get errors for checklist
            lstErrors.Items.AddRange(new[] { new ListItem("All Good", 0) }.Concat(Logic.HOSError.List().Select(hosErr => new ListItem(hosErr.Value, hosErr.Key))).ToArray());
            // ... check the All Good by default
            lstErrors.SetItemChecked(0, true);

            // dates by default
            dtStart.Value = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);
            // Gives the last day of the start month, e.g. 1 March plus one month is 1 April, minus
            // one day is 31 March.
            dtEnd.Value = dtStart.Value.AddMonths(1).AddDays(-1d);

            // Runs during construction, so a user without permission never sees the form.
            UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc());

            // Attached only after All Good is checked by default, so that initial SetItemChecked
            // does not run the exclusivity logic.
            _lstErrors_ItemCheck = lstErrors_ItemCheck;
            lstErrors.ItemCheck += _lstErrors_ItemCheck;
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            // Close cannot run before the window handle exists, so in that case it is deferred
            // until the form is first shown.
            if (!permFunc("Log Book Tracker - Mass Update"))
                { if (IsHandleCreated) Close(); else Shown += (s, e) => Close(); }
            else
            {
                btnDeleteTerminated.HasPermission = permFunc("Log Book Tracker - Mass Delete Terminated");
            }
        }

        /// <summary>
        /// Keeps the contract checklist in line with contract changes made elsewhere, keyed by id.
        /// </summary>
        private void _eventsSC_Creation(int id, string name, bool isActive)
        {
            lstContracts.AddItem(id, name);
        }

        private void _eventsSC_Deletion(int id)
        {
            lstContracts.RemoveId(id);
        }

        private void _eventsSC_Update(int id, string name, bool isActive)
        {
            lstContracts.UpdateItem(id, name);
        }

        #region Events
        /// <summary>
        /// Removing these handlers stops the static events from keeping a reference to the closed
        /// form.
        /// </summary>
        private void Me_FormClosing(object sender, EventArgs e)
        {
            Logic.ServiceContract.DataEventing.Creation -= _eventsSC_Creation;
            Logic.ServiceContract.DataEventing.Deletion -= _eventsSC_Deletion;
            Logic.ServiceContract.DataEventing.Update -= _eventsSC_Update;

            // If an update is still running when the form closes, the pool is detached under a
            // label instead of staying tied to this form.
            if (_threadPool.IsBusy())
                _threadPool.Detach("HOS Mass Update");
        }

        private void Me_Load(object sender, EventArgs e)
        {
            // Together with both action buttons being disabled in the designer, this keeps
            // processing off until a contract is checked.
            validator.SetError(lstContracts, "required");
        }

        private void btnDeleteTerminated_Click(object sender, EventArgs e)
        {
            if (validator.HasErrors())
                return;

            var prompt = FormRegistry.Create("YesNoPrompt");
            // The wording switches between "contract" and "contract**s**" based on how many list
            // entries are selected.
            prompt.ShowDialog("Confirm Mass Deletion", "This will delete all log transactions dated after a driver was terminated for the selected " + (lstContracts.SelectedIndices.Count > 1 ? "contracts" : "contract") + ". This cannot be undone. Are you sure you want to continue?");

            if (!prompt.choice)
                return;

            try
            {
                // Runs synchronously on the UI thread, so any database error reaches the catch
                // below.
                _DeleteTerminated();
            }
            catch (Exception ex)
            {
                this.HandleException("Error deleting in mass.", ex);
            }
        }
        
        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnProcess_Click(object sender, EventArgs e)
        {
            if (validator.HasErrors())
                return;
            
            var prompt = FormRegistry.Create("YesNoPrompt");
            prompt.ShowDialog("Confirm Processing", "This will overwrite records for the selected Driver Contracts and Date Range. This cannot be undone. Are you sure you want to continue?");

            if (!prompt.choice)
                return;

            prompt = null;
            try
            {
                // Only queues and starts the background task; errors raised inside it reach the
                // pool's onError instead of this catch.
                _Process();
            }
            catch (Exception ex)
            {
                this.HandleException("Error updating.", ex);
            }
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            // On an empty list loopTo is -1 and the loop does not run.
            for (int i = 0, loopTo = lstContracts.Items.Count - 1; i <= loopTo; i++)
                lstContracts.SetItemChecked(i, true);
        }

        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            for (int i = 0, loopTo = lstContracts.Items.Count - 1; i <= loopTo; i++)
                lstContracts.SetItemChecked(i, false);
        }

        /// <summary>
        /// Both buttons follow the validator's overall state, so an error left on lstErrors keeps
        /// them disabled even when contracts are checked.
        /// </summary>
        private void lstContracts_ItemCheck(object sender, ItemCheckEventArgs e)
        {
            // ItemCheck happens before value can be checked, so we need to delay.
            BeginInvoke(new Action(() =>
            {
                var err = lstContracts.CheckedIndices.Count > 0 ? null : "required";
                validator.SetError(lstContracts, err);
                btnProcess.Enabled = !validator.HasErrors();
                btnDeleteTerminated.Enabled = !validator.HasErrors();
            }));
        }

        /// <summary>
        /// All Good is exclusive with the error items. For example, with All Good checked, checking
        /// error 3 unchecks All Good, and touching All Good hands its id 0 to SelectIds.
        /// </summary>
        private void lstErrors_ItemCheck(object sender, ItemCheckEventArgs e)
        {
            // ItemCheck happens before value can be checked, so we need to delay.

            lstErrors.ItemCheck -= _lstErrors_ItemCheck;
            if (e.Index == 0)
                lstErrors.SelectIds(0);
            else
            {
                
                lstErrors.SetItemChecked(0, false);
            }
            
            // The handler is detached around the programmatic check changes above so they do not
            // re-enter it.
            BeginInvoke(new Action(() =>
            {
                var err = lstErrors.CheckedIndices.Count > 0 ? null : "required";
                validator.SetError(lstErrors, err);
                btnProcess.Enabled = !validator.HasErrors();
                btnDeleteTerminated.Enabled = !validator.HasErrors();
            }));

            lstErrors.ItemCheck += _lstErrors_ItemCheck;
        }
        #endregion

        private void _DeleteTerminated()
        {
            var massDelTerm = new XCData(@"
            DELETE FROM DriverLogBook
            WHERE ID IN (
                SELECT Logbook.ID
                FROM DriverLogBook Logbook
                LEFT JOIN Driver ON Logbook.DriverID = Driver.ID
                WHERE Logbook.LogDate > Driver.TermDate
                    AND Driver.Terminated = 1
                    AND Driver.ContractID IN (@contractIds))
            ").Value;
            using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // Contract ids are joined into the IN list as text, e.g. ids 4 and 7 give IN
                // (4,7).
                massDelTerm = massDelTerm.Replace("@contractIds", string.Join(",", lstContracts.SelectedIds()));
                var cmd = new SqlCommand(massDelTerm, conn);
                cmd.ExecuteNonQuery();
            }
        }

        private void _Process()
        {
            // Control values are read here on the UI thread, because the queued task closes over
            // these locals and runs later.
            var dtStart = this.dtStart.Value;
            var dtEnd = this.dtEnd.Value;
            bool good = lstErrors.GetItemChecked(0);
            var errChecks = _GetErrorChecks();
            var enteredBy = Logic.User.current.username;
            var selectDriversQuery = new XCData(@"
            SELECT ID FROM Driver
            WHERE ContractID IN (@contractIds)
                AND Suspended=0 AND Terminated=0
            ").Value;
            var contractIds = lstContracts.SelectedIds();
            // LogDate is cast to a date for the upper bound, so rows timed later on the end day
            // are still removed.
            var deleteQuery = new XCData(@"
            DELETE FROM DriverLogBook
            WHERE DriverId IN (@driverIds)
                AND LogDate >= @dateStart
                AND CAST(LogDate AS DATE) <= @dateEnd
            ").Value;
            var insertQuery = new XCData(@"
            INSERT INTO DriverLogBook (
                DriverID, LogDate, 
                Good, Error1, Error2, Error3, Error4, Error5,
                Error6, Error7, Error8, Error9, Error10,
                EnteredDate, EnteredBy)
            VALUES (
                @driverId, @logDate,
                @good, @error1, @error2, @error3, @error4, @error5,
                @error6, @error7, @error8, @error9, @error10,
                GETDATE(), @enteredBy)
            ").Value;

            _threadPool.Enqueue(new Logic.ThreadPool.TaskDelegate(() =>
            {
                using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
                {
                    conn.Open();
                    SqlTransaction tran = conn.BeginTransaction();
                    SqlCommand cmd = new SqlCommand("", conn, tran);
                    var cmdParams = cmd.Parameters;
                    // Every parameter is added once and reused by each statement; driverId and
                    // logDate are placeholders overwritten inside the insert loop.
                    cmdParams.AddWithValue("driverId", 0);
                    cmdParams.AddWithValue("dateStart", dtStart);
                    cmdParams.AddWithValue("dateEnd", dtEnd);
                    cmdParams.AddWithValue("logDate", DateAndTime.Now);
                    cmdParams.AddWithValue("good", good);
                    
                    foreach (var errCheck in errChecks)
                        cmdParams.AddWithValue(errCheck.Key, errCheck.Value);
                    
                    cmdParams.AddWithValue("enteredBy", enteredBy);

                    List<int> driverIds = new List<int>();
                    // The driver lookup shares the command and transaction, so it reads within the
                    // same transaction as the delete and inserts.
                    cmd.CommandText = selectDriversQuery.Replace("@contractIds", string.Join(",", contractIds));
                    var r = cmd.ExecuteReader();
                    while (r.Read())
                        driverIds.Add(Conversions.ToInteger(r[0]));
                    r.Close();
                    // With no drivers the IN list would be empty and invalid SQL, so the delete is
                    // skipped and the loop below only advances progress.
                    if (driverIds.Count > 0)
                    {
                        cmd.CommandText = deleteQuery.Replace("@driverIds", string.Join(",", driverIds));
                        cmd.ExecuteNonQuery();
                    }

                    // One progress step per day, inclusive. For example, 1 to 31 March gives
                    // DateDiff 30 plus 1, which is 31 steps.
                    _threadPool.ProgressIntervals = checked((int)(DateAndTime.DateDiff("d", dtStart, dtEnd) + 1L));
                    cmd.CommandText = insertQuery;
                    var current = dtStart;
                    // Each inserted LogDate keeps the start value's time of day, because current
                    // only ever moves by whole days.
                    while (DateTime.Compare(current, dtEnd) <= 0)
                    {
                        cmd.Parameters["logDate"].Value = current;
                        foreach (var id in driverIds)
                        {
                            cmd.Parameters["driverId"].Value = id;
                            cmd.ExecuteNonQuery();
                        }
                        _threadPool.IndicateStep();
                        current = current.AddDays(1d);
                    }
                    // Nothing is committed until every insert succeeds; disposing the connection
                    // without this Commit rolls back the delete and inserts together.
                    tran.Commit();
                }
            }));

            _threadPool.StartAll();
        }

        /// <summary>
        /// Maps list index i to parameter "error" + i for i from 1 to 10, since All Good sits at
        /// index 0. The list needs at least eleven items, or GetItemChecked throws.
        /// </summary>
        private Dictionary<string, bool> _GetErrorChecks()
        {
            var res = new Dictionary<string, bool>();
            int i = 1;
            do
            {
                res.Add("error" + Conversions.ToString(i), lstErrors.GetItemChecked(i));
                i = checked(i + 1);
            }
            while (i <= 10);
            return res;
        }
    }
}
