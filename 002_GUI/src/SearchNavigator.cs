/*
 * Runs a multi-category text search over the contract database and shows the combined hits in a
 * six-column grid; double-clicking a row opens the matching editor form. Typing in the query box
 * keeps the validator and the Search button in step. Search captures the text and the current
 * user, enqueues one SQL job per checked box on a shared Logic.ThreadPool, installs a completion
 * callback and then starts the pool. Each job appends six-value rows to one list through a
 * mutex-guarded lambda, and the completion callback rebuilds the grid from that list on the UI
 * thread. The first grid column holds a category label that _OpenResult switches on, so the labels
 * written in _Search and the cases there must match exactly.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Threading;
using System.Windows.Forms;
using GUI.My;
using Logic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    public partial class SearchNavigator
    {
        /// <summary>
        /// Shared by every search. _Search enqueues jobs on it and replaces its onNotBusy callback,
        /// the constructor sets onError, and Me_FormClosing aborts it if it is still busy. It is
        /// built with this form as its argument.
        /// </summary>
        private Logic.ThreadPool _threadPool;

        /// <summary>
        /// Load and FormClosing are wired here by hand. The button, text box and grid handlers are
        /// wired by the designer property setters when InitializeComponent assigns each control,
        /// and each setter unhooks the old control before hooking the new one.
        /// </summary>
        public SearchNavigator()
        {
            FormClosing += Me_FormClosing;
            Load += Me_Load;

            _threadPool = new Logic.ThreadPool(this);
            // Must run before UpdatePerPermissions, which reads, moves and hides the check boxes.
            // Those designer properties stay null until this call creates the controls.
            InitializeComponent();
            // GeneratePermissionFunc supplies a name-to-bool test, which UpdatePerPermissions
            // calls with two contract permission names.
            UpdatePerPermissions(User.current.GeneratePermissionFunc());
            // Errors are posted with BeginInvoke, so HandleException runs on the UI thread and the
            // reporting thread does not wait for the dialog. Every error is shown with the same
            // "Error searching." caption and the exception.
            _threadPool.onError = delegate (Exception ex)
            {
                BeginInvoke(new Action(() => this.HandleException("Error searching.", ex)));
            };
        }

        /// <summary>
        /// Only acts while a search is still running; an idle pool is left alone.
        /// </summary>
        private void Me_FormClosing(object sender, EventArgs e)
        {
            if (_threadPool.IsBusy())
            {
                // Both callbacks are cleared before Abort, so whatever Abort triggers, neither the
                // grid refill nor the error dialog is invoked on the form that is closing.
                _threadPool.onNotBusy = null;
                _threadPool.onError = null;
                _threadPool.Abort();
            }
        }

        /// <summary>
        /// Runs the same check as txtQuery_TextChanged. A form opened with an empty box therefore
        /// starts with a "required" error on the box and Search disabled.
        /// </summary>
        private void Me_Load(object sender, EventArgs e)
        {
            validator.SetError(txtQuery, (!string.IsNullOrEmpty(txtQuery.Text) ? null : "required"));
            btnSearch.Enabled = !validator.HasErrors();
        }

        /// <summary>
        /// When the box held text, clearing it raises TextChanged, which flags the box as required
        /// and disables Search. The boxes are then re-ticked and the old results removed, so the
        /// form returns to its searchable default state.
        /// </summary>
        private void btnReset_Click(object sender, EventArgs e)
        {
            txtQuery.Text = "";
            _Select(true);
            gvResults.Rows.Clear();
        }

        private void btnSearch_Click(object sender, EventArgs e)
        {
            // Search is already disabled while the query is empty, but the check is repeated here
            // so that this handler never starts a search with a validation error pending.
            if (validator.HasErrors())
                return;
            _Search();
        }

        private void btnSelectAll_Click(object sender, EventArgs e)
        {
            _Select(true);
        }

        private void btnSelectNone_Click(object sender, EventArgs e)
        {
            _Select(false);
        }

        private void gvResults_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // RowIndex is -1 for a double-click on the column header, which has no row to open.
            if (e.RowIndex < 0)
                return;

            var row = gvResults.Rows[e.RowIndex];
            // Cells are read by column name, so these names must stay in step with the designer
            // column names. The location text is the category label that _Search wrote in the
            // first column.
            var location = Conversions.ToString(row.Cells["colLocation"].Value);
            // ID holds the contract or prospect ID, or the time entry ID for Employee Time rows.
            // Item ID holds the row ID of the matched record. Rows with no item carry an empty
            // string in Item ID.
            var id = Conversion.ToInteger(row.Cells["colId"].Value);
            var itemId = Conversion.ToInteger(row.Cells["colItemId"].Value);
            _OpenResult(location, id, itemId);
        }

        /// <summary>
        /// Re-validates on every change. Any non-empty text clears the error and enables Search; an
        /// empty box sets "required" and disables it. Whitespace-only text counts as non-empty,
        /// because IsNullOrEmpty is used.
        /// </summary>
        private void txtQuery_TextChanged(object sender, EventArgs e)
        {
            validator.SetError(txtQuery, (!string.IsNullOrEmpty(txtQuery.Text) ? null : "required"));
            btnSearch.Enabled = !validator.HasErrors();
        }

        /// <summary>
        /// permfunc is called for both names because | does not short-circuit. A user holding
        /// either permission keeps the form, and the company settings then decide whether the
        /// prospect, vendor and employee-time boxes stay visible.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permfunc)
        {
            // Users who have neither contract permission get the form closed as soon as it is shown.
            if (!(permfunc("Service Contract Entry/Edit") | permfunc("Service Contract View")))
                { if (IsHandleCreated) Close(); else Shown += (s, e) => Close(); }
            else if (!CompanySettings.LoadCached().isOBDAVIO)
            {
                // Positive Test moves from its designer position (487, 54) to Employee Time's
                // position (487, 100), the slot left free when Employee Time is hidden next.
                chkPositiveTest.Left = chkEmployeeTime.Left;
                chkPositiveTest.Top = chkEmployeeTime.Top;
                // Hidden boxes stay unchecked: the designer never checks them and _Select skips
                // invisible boxes. Their queries are therefore never enqueued.
                chkEmployeeTime.Visible = false;
                chkVendor.Visible = false;
                chkProspectData.Visible = false;
                chkProspectContact.Visible = false;
            }
        }

        /// <summary>
        /// Loads the contract into the project's default ServiceContractEntry_OBDAVIO instance and
        /// shows it. It returns that same instance, so the item editors opened afterwards can be
        /// shown modally with it as their owner.
        /// </summary>
        private Form _OpenContract(int contractId)
        {
            MyProject.Forms.ServiceContractEntry_OBDAVIO.LoadById(contractId);
            MyProject.Forms.ServiceContractEntry_OBDAVIO.ShowDefault();
            return MyProject.Forms.ServiceContractEntry_OBDAVIO;
        }

        /// <summary>
        /// Maps a grid row back to an editor. location is the first column's label, id is the third
        /// column and itemId is the fifth, as read in gvResults_CellDoubleClick.
        /// </summary>
        private void _OpenResult(string location, int id, int itemId)
        {
            // A null location is treated as an empty string, which matches no case, so nothing
            // opens. Any label not listed here is ignored in the same way.
            switch (location ?? "")
            {
                // Contract rows carry only the contract ID, so only the contract form is opened.
                case "Contract":
                    {
                        _OpenContract(id);
                        break;
                    }

                // Item rows open their contract first and then show the item editor modally, owned
                // by the contract form. For example, a Vehicle row with ID 12 and Item ID 40 opens
                // contract 12 and then vehicle 40 over it.
                case "Client Staff":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.ClientStaffEntry.LoadById(itemId);
                        MyProject.Forms.ClientStaffEntry.ShowModal(contractForm);
                        break;
                    }

                case "Vehicle":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.VehicleEntry.LoadById(itemId, false);
                        MyProject.Forms.VehicleEntry.ShowModal(contractForm);
                        break;
                    }

                case "Driver":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.DriverEntry.LoadById(itemId);
                        MyProject.Forms.DriverEntry.ShowModal(contractForm);
                        break;
                    }

                case "Accident":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.AccidentEntry.LoadById(itemId);
                        MyProject.Forms.AccidentEntry.ShowModal(contractForm);
                        break;
                    }

                case "Roadside Inspection":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.RoadsideInspectionEntry.LoadById(itemId);
                        MyProject.Forms.RoadsideInspectionEntry.ShowModal(contractForm);
                        break;
                    }

                case "Drug & Alcohol":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.DrugAndAlcoholTestEntry_OBDAVIO.ShowModal(contractForm);
                        MyProject.Forms.DrugAndAlcoholTestEntry_OBDAVIO.LoadById(itemId);
                        break;
                    }

                case "Registration Doc":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.RegistrationDocumentEntry.LoadById(itemId);
                        MyProject.Forms.RegistrationDocumentEntry.ShowModal(contractForm);
                        break;
                    }

                case "Safety Score":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.SafetyScoreEntry.LoadById(itemId);
                        MyProject.Forms.SafetyScoreEntry.ShowModal(contractForm);
                        break;
                    }

                // "Customer Contact" is the label _Search writes for rows from the Client Contacts
                // box, not the box's own caption.
                case "Customer Contact":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.ClientContactEntry.LoadById(itemId);
                        MyProject.Forms.ClientContactEntry.ShowModal(contractForm);
                        break;
                    }

                case "Notes":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.ContractNotesEntry.LoadById(itemId);
                        MyProject.Forms.ContractNotesEntry.ShowModal(contractForm);
                        break;
                    }

                case "Issues":
                    {
                        var contractForm = _OpenContract(id);
                        MyProject.Forms.IssueEntry.LoadById(itemId);
                        MyProject.Forms.IssueEntry.ShowModal(contractForm);
                        break;
                    }

                // Vendor rows have no contract, so the vendor form is shown as a plain form. It
                // receives the vendor ID as a string, because LoadVendor is called with the
                // converted text.
                case "D&A Vendor":
                    {
                        ((Form)MyProject.Forms.VendorEntry).ShowDefault();
                        MyProject.Forms.VendorEntry.LoadVendor(Conversions.ToString(itemId));
                        break;
                    }

                // For prospect rows, the ID column holds Prospect.ID, which the query aliases as
                // ContractID.
                case "Prospect":
                    {
                        MyProject.Forms.ProspectEntry.LoadById(id);
                        MyProject.Forms.ProspectEntry.ShowDefault();
                        break;
                    }

                // The prospect is opened first, so the contact editor can be shown modally over
                // the prospect form.
                case "Prospect Contact":
                    {
                        MyProject.Forms.ProspectEntry.LoadById(id);
                        MyProject.Forms.ProspectEntry.ShowDefault();
                        MyProject.Forms.ProspectContactEntry.LoadById(itemId);
                        MyProject.Forms.ProspectContactEntry.ShowModal(MyProject.Forms.ProspectEntry);
                        break;
                    }

                // Employee Time rows carry the time entry ID in both ID and Item ID; only itemId
                // is passed to the editor here.
                case "Employee Time":
                    {
                        MyProject.Forms.EmployeeTimeEntry.ShowModal(MyProject.Forms.ProspectEntry);
                        MyProject.Forms.EmployeeTimeEntry.LoadById(itemId);
                        break;
                    }
            }
        }

        /// <summary>
        /// Sets every category box to status. The first twelve boxes are always set. The remaining
        /// five are set only when visible, so boxes hidden by UpdatePerPermissions never get
        /// checked and their queries never run.
        /// </summary>
        private void _Select(bool status)
        {
            chkContract.Checked = status;
            chkVehicles.Checked = status;
            chkDrivers.Checked = status;
            chkAccidents.Checked = status;
            chkRoadsideInspections.Checked = status;
            chkDrugAlcohol.Checked = status;
            chkRegistrationDocs.Checked = status;
            chkSafetyScores.Checked = status;
            chkClientContacts.Checked = status;
            chkNotes.Checked = status;
            chkIssues.Checked = status;
            chkClientStaff.Checked = status;
            if (chkEmployeeTime.Visible)
                chkEmployeeTime.Checked = status;
            if (chkPositiveTest.Visible)
                chkPositiveTest.Checked = status;
            if (chkVendor.Visible)
                chkVendor.Checked = status;
            if (chkProspectData.Visible)
                chkProspectData.Checked = status;
            if (chkProspectContact.Visible)
                chkProspectContact.Checked = status;
        }

        /// <summary>
        /// Builds one job per checked category. Each job opens its own connection, runs a
        /// parameterised query and reports rows through add. The pool then runs the jobs and
        /// refills the grid once it is no longer busy. Unchecked boxes enqueue nothing.
        /// </summary>
        private void _Search()
        {
            // The query text, user ID and admin flag are read once here and captured by every job.
            // Editing the text box while a search runs therefore does not change the queries
            // already queued.
            var query = txtQuery.Text;
            var userId = User.current.id;
            // The false argument selects a binary comparison, so only the exact text "Admin"
            // counts as admin. Every other userType gets the per-contract ownership filter in the
            // contract-linked queries.
            var isAdmin = Operators.CompareString(User.current.userType, "Admin", false) == 0;
            // A fresh list is created for each search and captured by all jobs and by the
            // onNotBusy callback below. Each entry is a six-element row matching the grid columns
            // Location, Customer, ID, Item Desc., Item ID and Date, in that order.
            var searchResults = new List<object[]>();
            // Guards searchResults, because List<T> does not support concurrent writers and the
            // jobs may run at the same time on pool threads.
            var mutex = new Mutex();
            // Every job reports rows only through this lambda. The try/finally releases the mutex
            // even if Add throws, so other jobs are not left waiting. WaitOne and ReleaseMutex
            // happen within one call on one thread, which a Mutex requires.
            Action<object, object, object, object, object, object> add = (c1, c2, c3, c4, c5, c6) =>
            {
                mutex.WaitOne();
                try
                {
                    searchResults.Add(new[] { c1, c2, c3, c4, c5, c6 });
                }
                finally
                {
                    mutex.ReleaseMutex();
                }
            };

            if (chkContract.Checked)
                _threadPool.Enqueue(delegate
                {
                    // Each term is matched as a substring, because the parameter is wrapped as
                    // '%'+@search+'%'. A search for 12 matches contract 112 as well as any phone
                    // number containing 12. A % or _ in the search text acts as a LIKE wildcard.
                    var sql = @"
                    SELECT sc.ID ContractID, cust.Name CustomerName, sc.Status, sc.ContractDate 
                    FROM ServiceContract sc LEFT JOIN Customer cust ON sc.CustomerID=cust.ID
                    WHERE (sc.ID Like '%'+@search+'%' 
                        OR cust.Name LIKE '%'+@search+'%' OR cust.Phone1 LIKE '%'+@search+'%' OR cust.Phone2 LIKE '%'+@search+'%' OR cust.Fax LIKE '%'+@search+'%' OR cust.Address1 LIKE '%'+@search+'%' OR cust.City LIKE '%'+@search+'%'
                        OR sc.PrimaryContact LIKE '%'+@search+'%' OR sc.PrimaryContactPhone1 LIKE '%'+@search+'%' OR sc.PrimaryContactPhone2 LIKE '%'+@search+'%' OR sc.PrimaryContactFax LIKE '%'+@search+'%' OR sc.PrimaryContactAddress LIKE '%'+@search+'%' OR sc.PrimaryContactCity LIKE '%'+@search+'%'
                        OR sc.SecondaryContact LIKE '%'+@search+'%' OR sc.SecondaryContactPhone1 LIKE '%'+@search+'%' OR sc.SecondaryContactPhone2 LIKE '%'+@search+'%' OR sc.SecondaryContactFax LIKE '%'+@search+'%' OR sc.SecondaryContactAddress LIKE '%'+@search+'%' OR sc.SecondaryContactCity LIKE '%'+@search+'%'
                        OR sc.DbaName LIKE '%'+@search+'%')";
                    // Non-admins see only contracts on which they are listed as a specialist or
                    // where they are the contract manager. The clause is appended after the
                    // closing parenthesis of the search terms, so it is ANDed with the whole OR
                    // group.
                    if (!isAdmin)
                        sql += " AND (sc.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR sc.ContractManagerID = @userId)";
                    // The ORDER BY fixes only the order of rows within this query. Rows from
                    // different jobs are appended to searchResults in whatever order the jobs call
                    // add.
                    sql += " ORDER BY cust.Name,sc.ID";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    // The values are bound as parameters, so quotes or other SQL characters in the
                    // search text never become part of the statement.
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    // Contract rows leave Item Desc and Item ID empty, and _OpenResult opens them
                    // as a plain contract hit.
                    while (dataReader.Read())
                        add("Contract", dataReader["CustomerName"], dataReader["ContractID"], "", "", dataReader["ContractDate"]);
                });

            if (chkClientStaff.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = @"SELECT C.ID,C.Name, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status, c.EnteredDate
FROM ClientStaff C LEFT JOIN ServiceContract ON C.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
WHERE (C.Name LIKE '%' + @search + '%' OR c.Email LIKE '%' + @search + '%' OR c.Phone1 LIKE '%' + @search + '%' OR c.Phone2 LIKE '%' + @search + '%' OR c.Phone3 LIKE '%' + @search + '%')";
                    // ServiceContract is LEFT JOINed, so staff rows without a contract still come
                    // back for admins. For non-admins this filter drops those rows, because NULL
                    // IN (...) and NULL = @userId are never true. The same holds for every
                    // contract-linked category below.
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,C.Name";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Client Staff", dataReader["CustomerName"], dataReader["ContractID"], dataReader["Name"], dataReader["ID"], dataReader["EnteredDate"]);
                });

            if (chkVehicles.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT V.ID,V.Unit, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status, V.EnteredDate ";
                    sql += " FROM Vehicle V LEFT JOIN ServiceContract ON V.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (V.Unit LIKE '%' + @search + '%' OR V.Make LIKE '%' + @search + '%' OR V.Model LIKE '%' + @search + '%' OR V.VIN LIKE '%' + @search + '%' OR V.TagNumber LIKE '%' + @search + '%' OR V.Location LIKE '%' + @search + '%' OR V.Notes LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,V.Unit";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Vehicle", dataReader["CustomerName"], dataReader["ContractID"], dataReader["Unit"], dataReader["ID"], dataReader["EnteredDate"]);
                });

            if (chkDrivers.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT D.ID,D.LastName,D.FirstName, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status,D.EnteredDate ";
                    sql += " FROM Driver D LEFT JOIN ServiceContract ON D.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (D.FirstName LIKE '%' + @search + '%' OR D.LastName LIKE '%' + @search + '%' OR D.SSN LIKE '%' + @search + '%' OR D.DLNumber LIKE '%' + @search + '%' OR D.Location LIKE '%' + @search + '%' OR D.Notes LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,D.LastName,D.FirstName";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    // Item Desc becomes "LastName, FirstName". With LastName "A" and FirstName
                    // "B", the cell reads "A, B".
                    while (dataReader.Read())
                        add("Driver", dataReader["CustomerName"], dataReader["ContractID"], Operators.ConcatenateObject(Operators.ConcatenateObject(dataReader["LastName"], ", "), dataReader["FirstName"]),
                            dataReader["ID"], dataReader["EnteredDate"]);
                });

            if (chkAccidents.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT A.ID,A.AccidentDate,A.DriverName, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status ";
                    sql += " FROM Accident A LEFT JOIN ServiceContract ON A.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (A.Description LIKE '%' + @search + '%' OR A.DriverName LIKE '%' + @search + '%' OR A.VehicleDesc LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,A.AccidentDate";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Accident", dataReader["CustomerName"], dataReader["ContractID"], dataReader["DriverName"], dataReader["ID"], dataReader["AccidentDate"]);
                });

            if (chkRoadsideInspections.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT R.ID,R.InspectionDate,R.DriverName, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status ";
                    sql += " FROM RoadsideInspection R LEFT JOIN ServiceContract ON R.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (R.DriverName LIKE '%' + @search + '%' OR R.Vehicle1Desc LIKE '%' + @search + '%' OR R.Vehicle2Desc LIKE '%' + @search + '%' OR R.Vehicle3Desc LIKE '%' + @search + '%' OR R.InspectionDesc LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,R.InspectionDate";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Roadside Inspection", dataReader["CustomerName"], dataReader["ContractID"], dataReader["DriverName"], dataReader["ID"], dataReader["InspectionDate"]);
                });

            if (chkDrugAlcohol.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT D.ID,D.TestDate,D.DriverName, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status ";
                    sql += " FROM DrugAlcoholTest D LEFT JOIN ServiceContract ON D.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (D.DriverName LIKE '%' + @search + '%' OR D.Notes LIKE '%' + @search + '%' OR D.SSN LIKE '%' + @search + '%' OR D.SpecimenID LIKE '%' + @search + '%')";
                    // The Positive Test box narrows only this Drug & Alcohol query and has no
                    // effect when Drug & Alcohol is unchecked. A test qualifies when its status or
                    // any of the six result columns is 'Positive' and DATEDIFF(YEAR, ...) is below
                    // 5. DATEDIFF counts calendar-year boundaries, so a test from four calendar
                    // years back passes and one from five years back does not, whatever the month.
                    if (chkPositiveTest.Checked)
                        sql += " AND ((D.Status='Positive' OR Result1='Positive' OR Result2='Positive' OR Result3='Positive' OR Result4='Positive' OR Result5='Positive' OR Result6='Positive') AND (DATEDIFF(YEAR,TestDate,GETDATE())<5))";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,D.TestDate";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Drug & Alcohol", dataReader["CustomerName"], dataReader["ContractID"], dataReader["DriverName"], dataReader["ID"], dataReader["TestDate"]);
                });

            if (chkRegistrationDocs.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT R.ID,R.Notes, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status,R.ExpDate ";
                    sql += " FROM RegistrationDoc R LEFT JOIN ServiceContract ON R.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (R.Notes LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    // Registration documents match on notes only. Within each contract they are
                    // ordered with the highest ID first, and the Date column shows their expiry
                    // date.
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,R.ID DESC";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Registration Doc", dataReader["CustomerName"], dataReader["ContractID"], dataReader["Notes"], dataReader["ID"], dataReader["ExpDate"]);
                });

            if (chkSafetyScores.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT S.ID,S.ScoreDate, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status ";
                    sql += " FROM SafetyScore S LEFT JOIN ServiceContract ON S.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (S.Notes LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,S.ScoreDate";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    // ScoreDate fills both Item Desc and Date, since the SELECT list has no
                    // descriptive text column.
                    while (dataReader.Read())
                        add("Safety Score", dataReader["CustomerName"], dataReader["ContractID"], dataReader["ScoreDate"], dataReader["ID"], dataReader["ScoreDate"]);
                });

            if (chkClientContacts.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT C.ID,C.StartTime,E.LastName,E.FirstName, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status ";
                    sql += " FROM CustomerContact C LEFT JOIN Employee E ON C.EmployeeID=E.ID LEFT JOIN ServiceContract ON C.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (C.ShortDescription LIKE '%' + @search + '%' OR C.Description LIKE '%' + @search + '%' OR C.Location LIKE '%' + @search + '%'";
                    // A contact also matches when any of its CustomerContactTask rows matches on
                    // ItemDesc or Notes. IN only tests membership, so a contact with several
                    // matching tasks still appears once.
                    sql += " OR C.ID IN (SELECT ContactID FROM CustomerContactTask WHERE ItemDesc LIKE '%' + @search + '%' OR Notes LIKE '%' + @search + '%'))";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,C.StartTime";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Customer Contact", dataReader["CustomerName"], dataReader["ContractID"], Operators.ConcatenateObject(Operators.ConcatenateObject(dataReader["LastName"], ", "), dataReader["FirstName"]),
                            dataReader["ID"], dataReader["StartTime"]);
                });

            if (chkNotes.Checked)
                _threadPool.Enqueue(delegate
                {
                    var sql = "SELECT N.ID,N.NoteDate,N.Note, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status ";
                    sql += " FROM ContractNote N LEFT JOIN ServiceContract ON N.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (N.Note LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,N.NoteDate";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Notes", dataReader["CustomerName"], dataReader["ContractID"], dataReader["Note"], dataReader["ID"], dataReader["NoteDate"]);
                });

            if (chkIssues.Checked)
                _threadPool.Enqueue(delegate
                {
                    // The issue's own status is aliased IssueStatus, because
                    // ServiceContract.Status is also selected. Item Desc is built below as
                    // "Category - ItemDesc - IssueStatus".
                    var sql = "SELECT I.ID,I.Category,I.ItemDesc,I.Status AS IssueStatus, ServiceContract.ID AS ContractID,Customer.Name AS CustomerName,ServiceContract.Status,I.IssueDate ";
                    sql += " FROM Issues I LEFT JOIN ServiceContract ON I.ContractID=ServiceContract.ID LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID";
                    sql += " WHERE (I.Category LIKE '%' + @search + '%' OR I.ItemDesc LIKE '%' + @search + '%' OR I.Description LIKE '%' + @search + '%')";
                    if (!isAdmin)
                        sql += " AND (ServiceContract.ID IN (SELECT DISTINCT ServiceContractID FROM ServiceContractSpecialist WHERE EmployeeID = @userId) OR ServiceContract.ContractManagerID = @userId)";
                    sql += " ORDER BY Customer.Name,ServiceContract.ID,I.ItemDesc";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Issues", dataReader["CustomerName"], dataReader["ContractID"],
                            Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(dataReader["Category"], " - "), dataReader["ItemDesc"]), " - "), dataReader["IssueStatus"]),
                            dataReader["ID"], dataReader["IssueDate"]);
                });

            if (chkEmployeeTime.Checked)
                _threadPool.Enqueue(delegate
                {
                    // Employee time is not tied to a contract, so no ownership filter is appended
                    // for non-admins, and the employee name goes in the Customer column. CAST to
                    // VARCHAR without a length yields at most 30 characters in SQL Server, so each
                    // half of Descr is cut to 30 characters.
                    var sql = "SELECT E.LastName + ', ' + E.FirstName AS EmployeeName,T.ID,CAST(EmployeeTimeType.Name AS VARCHAR) + ' - ' + CAST(T.Description AS VARCHAR) AS Descr,T.TranDate";
                    sql += " FROM EmployeeTime T LEFT JOIN Employee E ON T.EmployeeID=E.ID LEFT JOIN EmployeeTimeType ON T.TypeID=EmployeeTimeType.ID";
                    sql += " WHERE (EmployeeTimeType.Name LIKE '%' + @search + '%' OR T.Description LIKE '%' + @search + '%' OR E.LastName LIKE '%' + @search + '%' OR E.FirstName LIKE '%' + @search + '%')";
                    sql += " ORDER BY E.LastName,E.FirstName,T.TranDate,T.ID";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Employee Time", dataReader["EmployeeName"], dataReader["ID"], dataReader["Descr"], dataReader["ID"], dataReader["TranDate"]);
                });

            if (chkVendor.Checked)
                _threadPool.Enqueue(delegate
                {
                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    // The LEFT JOIN to VendorClient returns a vendor once per client row. GROUP BY
                    // V.Name,V.ID collapses these into one row per vendor while still letting
                    // VC.Notes match the search.
                    var cmd = new SqlCommand(@"SELECT V.Name VendorName, V.ID VendorId
                        FROM Vendor V LEFT JOIN VendorClient VC ON VC.VendorID=V.ID
                        WHERE (V.Name LIKE '%'+@search+'%'
                            OR V.Address1 LIKE '%'+@search+'%' OR V.Address2 LIKE '%'+@search+'%' OR V.City LIKE '%'+@search+'%' OR V.Zip LIKE '%'+@search+'%'
	                        OR V.ContactPhone1 LIKE '%'+@search+'%' OR V.ContactPhone2 LIKE '%'+@search+'%' OR V.Fax LIKE '%'+@search+'%'
	                        OR V.ContactEmail LIKE '%'+@search+'%' OR V.ContactAddress LIKE '%'+@search+'%' OR V.ContactCity LIKE '%'+@search+'%' OR V.ContactZip LIKE '%'+@search+'%'
	                        OR V.Notes LIKE '%'+@search+'%' OR VC.Notes LIKE '%'+@search+'%'
	                        OR V.obviVioId LIKE '%'+@search+'%')
                        GROUP BY V.Name,V.ID
                        ORDER BY VendorName,VendorId", conn);
                    cmd.Parameters.AddWithValue("search", query);
                    var dataReader = cmd.ExecuteReader();
                    // Vendor rows put empty strings in Customer and ID and null in Date. The
                    // vendor ID goes to Item ID, which _OpenResult passes to LoadVendor.
                    while (dataReader.Read())
                        add("D&A Vendor", "", "", dataReader["VendorName"], dataReader["VendorId"], null);
                });

            if (chkProspectData.Checked)
                _threadPool.Enqueue(delegate
                {
                    // Prospect columns are aliased to the contract column names, so they land in
                    // the same grid columns. ActionDate fills Date, Item ID stays empty, and no
                    // ownership filter is applied.
                    var sql = "SELECT Prospect.ID AS ContractID,Prospect.Name AS CustomerName,Prospect.Status, Prospect.ActionDate FROM Prospect";
                    sql += " WHERE (Prospect.ID LIKE '%' + @search + '%' OR Prospect.Name LIKE '%' + @search + '%' OR Prospect.PrimaryContact LIKE '%' + @search + '%' OR Prospect.SecondaryContact LIKE '%' + @search + '%')";
                    sql += " ORDER BY Prospect.Name,Prospect.ID";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Prospect", dataReader["CustomerName"], dataReader["ContractID"], "", "", dataReader["ActionDate"]);
                });

            if (chkProspectContact.Checked)
                _threadPool.Enqueue(delegate
                {
                    // Contacts join back to Prospect, so ID holds the prospect and Item ID holds
                    // the contact. This matches the "Prospect Contact" case, which opens both
                    // forms.
                    var sql = "SELECT C.ID,C.StartTime,E.LastName,E.FirstName, Prospect.ID AS ContractID,Prospect.Name AS CustomerName,Prospect.Status ";
                    sql += " FROM ProspectContact C LEFT JOIN Employee E ON C.EmployeeID=E.ID LEFT JOIN Prospect ON C.ProspectID=Prospect.ID";
                    sql += " WHERE (C.ShortDescription LIKE '%' + @search + '%' OR C.Description LIKE '%' + @search + '%' OR C.Location LIKE '%' + @search + '%')";
                    sql += " ORDER BY Prospect.Name,Prospect.ID,C.StartTime";

                    using var conn = new SqlConnection(Database.ConnectionString);
                    conn.Open();

                    var cmd = new SqlCommand(sql, conn);
                    cmd.Parameters.AddWithValue("search", query);
                    cmd.Parameters.AddWithValue("userId", userId);

                    var dataReader = cmd.ExecuteReader();
                    while (dataReader.Read())
                        add("Prospect Contact", dataReader["CustomerName"], dataReader["ContractID"], Operators.ConcatenateObject(Operators.ConcatenateObject(dataReader["LastName"], ", "), dataReader["FirstName"]), dataReader["ID"], dataReader["StartTime"]);
                });

            // Replaces any completion callback left from an earlier search. It is installed before
            // StartAll, so it is in place before that call starts the queued jobs. It copies the
            // whole result list into the grid in one pass.
            _threadPool.onNotBusy = delegate
            {
                // The pool's default not-busy handling runs before the grid is refilled.
                _threadPool.onNotBusy_Default();
                var _with10 = this;
                // When completion is reported from another thread, the refill is marshalled with
                // Invoke, which blocks that thread until the UI thread has finished. Otherwise the
                // same steps run directly, so both branches must be kept identical.
                if (_with10.InvokeRequired)
                {
                    EventHandler action = delegate (object _a1, EventArgs _b1)
                    {
                        gvResults.SuspendDrawing();
                        gvResults.SuspendLayout();
                        // Old rows are cleared only at this point, so the previous results stay
                        // visible while the queries run. Drawing and layout are suspended around
                        // the bulk add and resumed in reverse order at the end.
                        gvResults.Rows.Clear();
                        foreach (var item in searchResults)
                            gvResults.Rows.Add(item);
                        // The grid is re-sorted on the column the user last sorted. A column with
                        // SortOrder None is sorted ascending and an ascending one is sorted
                        // descending. A descending one is not re-sorted, so its rows keep the
                        // order in which they were added.
                        var sortedColumn = gvResults.SortedColumn;
                        if (sortedColumn is not null)
                        {
                            switch (gvResults.SortOrder)
                            {
                                case System.Windows.Forms.SortOrder.None:
                                    {
                                        gvResults.Sort(sortedColumn, ListSortDirection.Ascending);
                                        break;
                                    }

                                case System.Windows.Forms.SortOrder.Ascending:
                                    {
                                        gvResults.Sort(sortedColumn, ListSortDirection.Descending);
                                        break;
                                    }
                            }
                        }
                        // Cells are resized after the sort, once all rows are present, so the
                        // sizes reflect the new content.
                        gvResults.AutoResizeCells(false);
                        gvResults.ResumeLayout();
                        gvResults.ResumeDrawing();
                    };
                    _with10.Invoke(action);
                }
                else
                {
                    // Same refill as the delegate above, used when completion is reported on the
                    // UI thread.
                    gvResults.SuspendDrawing();
                    gvResults.SuspendLayout();
                    gvResults.Rows.Clear();
                    foreach (var item in searchResults)
                        gvResults.Rows.Add(item);
                    var sortedColumn = gvResults.SortedColumn;
                    if (sortedColumn is not null)
                    {
                        switch (gvResults.SortOrder)
                        {
                            case System.Windows.Forms.SortOrder.None:
                                {
                                    gvResults.Sort(sortedColumn, ListSortDirection.Ascending);
                                    break;
                                }

                            case System.Windows.Forms.SortOrder.Ascending:
                                {
                                    gvResults.Sort(sortedColumn, ListSortDirection.Descending);
                                    break;
                                }
                        }
                    }
                    gvResults.AutoResizeCells(false);
                    gvResults.ResumeLayout();
                    gvResults.ResumeDrawing();
                }
            };
            // Starts the queued jobs. The grid changes only when onNotBusy runs after the pool is
            // no longer busy.
            _threadPool.StartAll();
        }
    }
}
