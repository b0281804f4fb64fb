/*
 * Lists drivers enrolled in live MVR monitoring for a chosen date range in a check box grid, then
 * turns the checked rows into billing records. RefreshGrid queries the database and fills an
 * eleven column grid whose layout is fixed by index: 0 is the Bill check box, 1 the contract ID, 2
 * the customer, 3 the driver ID, 4 the display name, 5 the hidden SSN, 6 and 7 the licence state
 * and number, 8 and 9 the hire and term dates, and 10 a hidden sort key. btnCreateContacts_Click
 * reads those cells by the same indexes, sorts on column 10, and writes one CustomerContact per
 * contract plus one CustomerContactTask per checked driver. Both handlers open their own
 * connection and close it in a finally block.
 */
using CrystalDecisions.CrystalReports.Engine;
using GUI.My;
using GUI.My.Resources;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace GUI
{
        public partial class BillingNavigator_LiveMVR : Form
        {
            /// <summary>
            /// Builds the form and hooks its Load event.
            /// </summary>
            public BillingNavigator_LiveMVR()
            {
                // The Load handler is attached before InitializeComponent. The designer's property
                // setters then wire the grid and button events as each control is assigned.
                Load += new EventHandler(MapBuilder_Load);
                InitializeComponent();
            }

            #region Form Events

            /// <summary>
            /// Defaults both ends of the termination date range to today, so the first refresh only
            /// includes terminated drivers whose TermDate is today.
            /// </summary>
            private void MapBuilder_Load(object sender, EventArgs e)
            {
                dtStart.Value = DateAndTime.Now.Date;
                dtEnd.Value = DateAndTime.Now.Date;
            }

            /// <summary>
            /// Disposing the form closes its window and releases its controls.
            /// </summary>
            private void btnExit_Click(object sender, EventArgs e)
            {
                Dispose();
            }

            /// <summary>
            /// The Refresh button is wired to this handler in the designer, and it simply reloads
            /// the grid.
            /// </summary>
            private void btnSearch_Click(object sender, EventArgs e)
            {
                RefreshGrid();
            }

            #endregion

            /// <summary>
            /// Rebuilds the grid from the database. Columns are configured before any rows are
            /// added, and each reader row is copied cell by cell into the positions that
            /// btnCreateContacts_Click reads later.
            /// </summary>
            private void RefreshGrid()
            {
                SqlCommand sqlComm = new SqlCommand();
                SqlDataReader rs;
                string query;
                // This connection is the one the query actually runs on, because
                // sqlComm.Connection is reassigned to it before execution.
                SqlConnection oConn = new SqlConnection(Database.ConnectionString);
                try
                {
                    Cursor.Current = Cursors.WaitCursor;
                    sqlComm.Connection = MyProject.Forms.MDI.DBConn;
                    oConn.Open();
                    // Clearing only the rows keeps the existing columns, so the column setup below
                    // runs again on every refresh.
                    dgItems.Rows.Clear();
                    var chk = new DataGridViewCheckBoxColumn();
                    dgItems.Columns.Add(chk);
                    // Setting ColumnCount to 11 fills out ten text columns after the check box on
                    // the first refresh. On later refreshes it removes any column beyond the
                    // eleventh, including the check box column added just above, so the layout
                    // stays at eleven columns.
                    dgItems.ColumnCount = 11;
                    dgItems.AllowUserToDeleteRows = false;
                    dgItems.AllowUserToOrderColumns = false;
                    dgItems.AllowUserToAddRows = false;
                    // Column 0 is the only editable column: it holds the Bill check box that
                    // decides which rows get billed.
                    dgItems.Columns[0].HeaderText = "Bill";
                    dgItems.Columns[0].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[0].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[0].Visible = true;
                    dgItems.Columns[1].HeaderText = "ID";
                    dgItems.Columns[1].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[1].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[1].ReadOnly = true;
                    dgItems.Columns[2].HeaderText = "Customer";
                    dgItems.Columns[2].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[2].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                    dgItems.Columns[2].ReadOnly = true;
                    dgItems.Columns[3].HeaderText = "Driver ID";
                    dgItems.Columns[3].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[3].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                    dgItems.Columns[3].ReadOnly = true;
                    dgItems.Columns[4].HeaderText = "Driver Name";
                    dgItems.Columns[4].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[4].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[4].ReadOnly = true;
                    dgItems.Columns[5].HeaderText = "SSN";
                    dgItems.Columns[5].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[5].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[5].Visible = false;
                    dgItems.Columns[6].HeaderText = "DL State";
                    dgItems.Columns[6].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[6].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[6].ReadOnly = true;
                    dgItems.Columns[7].HeaderText = "DL Number";
                    dgItems.Columns[7].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[7].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[7].ReadOnly = true;
                    dgItems.Columns[8].HeaderText = "Hire Date";
                    dgItems.Columns[8].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[8].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[8].ReadOnly = true;
                    dgItems.Columns[8].DefaultCellStyle.Format = "MM/dd/yyyy";
                    dgItems.Columns[9].HeaderText = "Term Date";
                    dgItems.Columns[9].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[9].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[9].ReadOnly = true;
                    dgItems.Columns[9].DefaultCellStyle.Format = "MM/dd/yyyy";
                    dgItems.Columns[10].HeaderText = "Sort Column";
                    dgItems.Columns[10].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgItems.Columns[10].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgItems.Columns[10].Visible = false;
                    // Auto sizing is switched off while rows are added so the grid does not
                    // re-measure after every row. It is switched back on once loading finishes.
                    dgItems.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None;
                    dgItems.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None;
                    dgItems.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    // Selects drivers on Active contracts whose service map has item 30 checked
                    // and whose LiveMVR flag is set. A PreQual driver is included only when
                    // DPQHired is also set. A terminated driver is included only when TermDate
                    // falls between @SD and @ED. Null licence number and state come back as empty
                    // strings, and rows are ordered by customer, contract and driver name.
                    query = @"SELECT 
Customer.Name AS CustomerName,ServiceContract.ID AS ContractID,Driver.ID AS DriverID,Driver.LastName,Driver.FirstName,driver.MiddleName,Driver.Suffix,Driver.SSN,ISNULL(Driver.DLNumber,'') AS DLNumber,ISNULL(Driver.DLState,'') AS DLState,Driver.HireDate,Driver.Terminated,Driver.TermDate
FROM Driver LEFT JOIN ServiceContract ON Driver.ContractID=ServiceContract.ID
LEFT JOIN Customer ON ServiceContract.CustomerID=Customer.ID
WHERE
ServiceContract.ID IN (SELECT ServiceContractID FROM ContractServiceMap WHERE ServiceItemID=30 AND ISNULL(Checked,0)=1)
AND ServiceContract.Status='Active' AND ISNULL(Driver.LiveMVR,0)=1
AND (ISNULL(Driver.PreQual,0)=0 OR (ISNULL(Driver.PreQual,0)=1 AND ISNULL(Driver.DPQHired,0)=1))
AND (ISNULL(Driver.Terminated,0)=0 OR (ISNULL(Driver.Terminated,0)=1 AND Driver.TermDate BETWEEN @SD AND @ED))
ORDER BY Customer.Name,ServiceContract.ID,Driver.LastName,Driver.FirstName,Driver.MiddleName,Driver.ID";
                    // Only the date part of each picker is passed, so the range runs from midnight
                    // of the start day to midnight of the end day.
                    sqlComm.Parameters.AddWithValue("SD", dtStart.Value.Date);
                    sqlComm.Parameters.AddWithValue("ED", dtEnd.Value.Date);
                    sqlComm.Connection = oConn;
                    sqlComm.CommandText = query;
                    rs = sqlComm.ExecuteReader();
                    while (rs.Read())
                    {
                        // Rows.Add returns the index of the new row, and every cell below is
                        // written through that index.
                        long indexTemp = dgItems.Rows.Add();
                        // A row is pre-checked for billing only when both the licence number and
                        // the licence state are non-empty. If either is missing, the row starts
                        // unchecked but can still be ticked by hand.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectNotEqual(rs["DLNumber"], "", false), Operators.CompareObjectNotEqual(rs["DLState"], "", false))))
                            dgItems.Rows[(int)indexTemp].Cells[0].Value = true;
                        else
                        {
                            dgItems.Rows[(int)indexTemp].Cells[0].Value = false;
                        }
                        dgItems.Rows[(int)indexTemp].Cells[1].Value = rs["ContractID"];
                        dgItems.Rows[(int)indexTemp].Cells[2].Value = rs["CustomerName"];
                        dgItems.Rows[(int)indexTemp].Cells[3].Value = rs["DriverID"];
                        // Builds the display name as "Last, First Middle Suffix", for example
                        // "Smith, John A Jr". Spaces stay in place even when a part is empty.
                        dgItems.Rows[(int)indexTemp].Cells[4].Value = Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(rs["LastName"], ", "), rs["FirstName"]), " "), rs["MiddleName"]), " "), rs["Suffix"]);
                        dgItems.Rows[(int)indexTemp].Cells[5].Value = rs["SSN"];
                        dgItems.Rows[(int)indexTemp].Cells[6].Value = rs["DLState"];
                        dgItems.Rows[(int)indexTemp].Cells[7].Value = rs["DLNumber"];
                        dgItems.Rows[(int)indexTemp].Cells[8].Value = rs["HireDate"];
                        // The termination date is shown only when the Terminated flag is present
                        // and true. Otherwise the cell holds an empty string, which
                        // btnCreateContacts_Click tests to decide whether to append a termination
                        // note.
                        if (!Convert.IsDBNull(rs["Terminated"]) && Conversions.ToBoolean(rs["Terminated"]))
                            dgItems.Rows[(int)indexTemp].Cells[9].Value = rs["TermDate"];
                        else
                        {
                            dgItems.Rows[(int)indexTemp].Cells[9].Value = "";
                        }
                        // The hidden sort key is "Customer - ContractID - Last, First Middle
                        // Suffix". Sorting on it keeps all rows of one contract next to each
                        // other, which the contact grouping in btnCreateContacts_Click depends on.
                        dgItems.Rows[(int)indexTemp].Cells[10].Value = Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(Operators.ConcatenateObject(rs["CustomerName"], " - "), rs["ContractID"]), " - "), rs["LastName"]), ", "), rs["FirstName"]), " "), rs["MiddleName"]), " "), rs["Suffix"]);
                    }
                    // Auto sizing is restored after loading so rows and columns fit the loaded
                    // content in one pass.
                    dgItems.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells;
                    dgItems.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells;
                    dgItems.AutoResizeColumns();
                    rs.Close();
                    Cursor.Current = Cursors.Default;
                }
                catch (Exception ex)
                {
                    // Errors are recorded in the VisualBasic project error state and passed to
                    // HandleException with a refresh-specific message, so the form stays open
                    // after a failure.
                    ProjectData.SetProjectError(ex);
                    var ex2 = ex;
                    this.HandleException("Error LiveMVR Billing Refresh.", ex2);
                    ProjectData.ClearProjectError();
                }
                finally
                {
                    // The connection is closed whether the load succeeded or failed.
                    oConn.Close();
                }
            }

            /// <summary>
            /// Ticks the Bill check box on every row in the grid.
            /// </summary>
            private void btnSelectAll_Click(object sender, EventArgs e)
            {
                int cnt = dgItems.Rows.Count - 1;
                for (int i = 0; i <= cnt; i++)
                    dgItems.Rows[i].Cells[0].Value = true;
            }

            /// <summary>
            /// Clears the Bill check box on every row in the grid.
            /// </summary>
            private void btnSelectNone_Click(object sender, EventArgs e)
            {
                int cnt = dgItems.Rows.Count - 1;
                for (int i = 0; i <= cnt; i++)
                    dgItems.Rows[i].Cells[0].Value = false;
            }

            private void dgItems_CellContentClick(object sender, DataGridViewCellEventArgs e)
            {
            }

            /// <summary>
            /// Exports the grid to CSV through GridExport when Ctrl+C is pressed.
            /// </summary>
            private void dgItems_KeyDown(object sender, KeyEventArgs e)
            {
                // Modifiers must equal Control exactly, so Ctrl+Shift+C or Ctrl+Alt+C does not
                // trigger the export.
                if (e.KeyCode == Keys.C && e.Modifiers == Keys.Control)
                {
                    var tempGrid = (DataGridView)sender;
                    // The grid is passed by reference, so the export routine may replace the local
                    // variable, which is then written back to sender.
                    GridExport.ExportGridToCSV(ref tempGrid);
                    sender = tempGrid;
                }
            }

            /// <summary>
            /// Creates billing records for every checked row, dated with the Contact Date picker. A
            /// confirmation prompt comes first, then the grid is sorted by contract, then one
            /// contact is inserted per contract group and one task per driver.
            /// </summary>
            private void btnCreateContacts_Click(object sender, EventArgs e)
            {
                string query, query1, query2;
                SqlCommand sqlComm = new SqlCommand();
                SqlCommand cmd = new SqlCommand();
                SqlCommand cmd1 = new SqlCommand();
                SqlConnection oConn = new SqlConnection(Database.ConnectionString);
                long prevContractID = 0L, contractID, icontractID = 0L;
                double price = 0d;
                try
                {
                    // Cancelling the prompt returns before anything is sorted, opened or written.
                    MyProject.Forms.YesNoPrompt.ShowDialog("Confirm Generation", string.Format("Are you sure you want to generated selected client contacts with a date of {0} for all the contracts/drivers selected?", dtInvoice.Value.ToString("M/d/yyyy")), null);
                    if (!MyProject.Forms.YesNoPrompt.choice)
                        return;
                    Cursor.Current = Cursors.WaitCursor;
                    // Sorting on the hidden key groups rows by customer and contract. A contract's
                    // drivers are then adjacent, so one contact can be reused until the contract
                    // ID changes.
                    dgItems.Sort(dgItems.Columns[10], System.ComponentModel.ListSortDirection.Ascending);
                    oConn.Open();
                    cmd.Connection = oConn;
                    cmd1.Connection = oConn;
                    // The task price is read once from ContactTaskType 51 and applied to every
                    // task row inserted in this run.
                    query = "SELECT ISNULL(BillableAmount,0) AS BillableAmount FROM ContactTaskType WHERE ID=51";
                    sqlComm.Connection = oConn;
                    sqlComm.CommandText = query;
                    price = Conversions.ToDouble(sqlComm.ExecuteScalar());
                    // Each contact insert returns the new identity through SELECT @@IDENTITY,
                    // which ExecuteScalar picks up as the parent ID for that contract's task rows.
                    query1 = @"INSERT INTO CustomerContact (ContractID, EmployeeID, StartTime, EndTime, TravelTime, ContactTypeID, ShortDescription, Description, Location, Status, EnteredBy, EnteredDate, EditedBy, EditedDate, Source)
                            VALUES(@ContractID, @EmployeeID, @StartTime, @EndTime, @TravelTime, @ContactTypeID, @ShortDescription, @Description, @Location, @Status, @EnteredBy, GETDATE(), @EnteredBy, GETDATE(), @Source);SELECT @@IDENTITY;";
                    cmd.CommandText = query1;
                    // Parameters are created once with placeholder values. Inside the loop only
                    // the per-row values are overwritten before each execute.
                    cmd.Parameters.Add(new SqlParameter("@ContractID", SqlDbType.BigInt)).Value = 0;
                    cmd.Parameters.Add(new SqlParameter("@EmployeeID", SqlDbType.BigInt)).Value = 0;
                    cmd.Parameters.Add(new SqlParameter("@StartTime", SqlDbType.DateTime)).Value = dtInvoice.Value.Date;
                    cmd.Parameters.Add(new SqlParameter("@EndTime", SqlDbType.DateTime)).Value = dtInvoice.Value.Date;
                    cmd.Parameters.Add(new SqlParameter("@TravelTime", SqlDbType.Float)).Value = 0;
                    cmd.Parameters.Add(new SqlParameter("@ContactTypeID", SqlDbType.BigInt)).Value = 8;
                    cmd.Parameters.Add(new SqlParameter("@ShortDescription", SqlDbType.VarChar)).Value = "LiveMVR Monthly Enrollment Billing";
                    cmd.Parameters.Add(new SqlParameter("@Description", SqlDbType.VarChar)).Value = "";
                    cmd.Parameters.Add(new SqlParameter("@Location", SqlDbType.VarChar)).Value = "";
                    cmd.Parameters.Add(new SqlParameter("@Status", SqlDbType.VarChar)).Value = "Closed";
                    cmd.Parameters.Add(new SqlParameter("@EnteredBy", SqlDbType.VarChar)).Value = User.current.username;
                    cmd.Parameters.Add(new SqlParameter("@Source", SqlDbType.VarChar)).Value = "LiveMVR Billing";
                    // Each task row links to its contact, uses task 51 with a quantity of 1, and
                    // is marked Complete.
                    query2 = @"INSERT INTO CustomerContactTask (ContactID, TaskID, Qty, Category, ItemDesc, Notes, Complete, Price, MVRState, ItemID)
                            VALUES(@ContactID, @TaskID, @Qty, @Category, @ItemDesc, @Notes, @Complete, @Price, @MVRState, @ItemID)";
                    cmd1.CommandText = query2;
                    cmd1.Parameters.Add(new SqlParameter("@ContactID", SqlDbType.BigInt)).Value = 0;
                    cmd1.Parameters.Add(new SqlParameter("@TaskID", SqlDbType.BigInt)).Value = 51;
                    cmd1.Parameters.Add(new SqlParameter("@Qty", SqlDbType.Float)).Value = 1;
                    cmd1.Parameters.Add(new SqlParameter("@Category", SqlDbType.VarChar)).Value = "Driver";
                    cmd1.Parameters.Add(new SqlParameter("@ItemDesc", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@Notes", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@Complete", SqlDbType.Bit)).Value = true;
                    cmd1.Parameters.Add(new SqlParameter("@Price", SqlDbType.Float)).Value = price;
                    cmd1.Parameters.Add(new SqlParameter("@MVRState", SqlDbType.VarChar)).Value = "";
                    cmd1.Parameters.Add(new SqlParameter("@ItemID", SqlDbType.BigInt)).Value = 0;
                    // Rows are visited in their sorted order, and only checked rows produce
                    // inserts.
                    int cnt = dgItems.Rows.Count - 1;
                    for (int i = 0; i <= cnt; i++)
                    {
                        // Rows whose Bill cell is not true, whether false or unset, are skipped
                        // and do not update prevContractID.
                        if (Operators.ConditionalCompareObjectEqual(dgItems.Rows[i].Cells[0].Value, true, false))
                        {
                            contractID = Conversions.ToLong(dgItems.Rows[i].Cells[1].Value);
                            // A new contact is inserted for the first checked row, when
                            // icontractID is still 0, and whenever the contract differs from the
                            // last billed row. For example, checked rows on contracts 100, 100 and
                            // 205 produce two contacts: the first carries two tasks and the second
                            // carries one.
                            if ((icontractID == 0L) | contractID != prevContractID)
                            {
                                cmd.Parameters["@ContractID"].Value = contractID;
                                icontractID = Conversions.ToLong(cmd.ExecuteScalar());
                            }
                            // icontractID holds the identity of the contact inserted most
                            // recently, not a contract ID, and becomes the task's ContactID.
                            cmd1.Parameters["@ContactID"].Value = icontractID;
                            // An empty term date cell means the driver was not terminated, so
                            // ItemDesc is just the name. Otherwise it becomes, for example,
                            // "Smith, John - Termination Date: " followed by the date.
                            if (Operators.ConditionalCompareObjectEqual(dgItems.Rows[i].Cells[9].Value, "", false))
                                cmd1.Parameters["@ItemDesc"].Value = dgItems.Rows[i].Cells[4].Value;
                            else
                            {
                                cmd1.Parameters["@ItemDesc"].Value = Operators.ConcatenateObject(Operators.ConcatenateObject(dgItems.Rows[i].Cells[4].Value, " - Termination Date: "), dgItems.Rows[i].Cells[9].Value);
                            }
                            // The licence state goes into MVRState and the driver ID into ItemID.
                            cmd1.Parameters["@MVRState"].Value = dgItems.Rows[i].Cells[6].Value;
                            cmd1.Parameters["@ItemID"].Value = dgItems.Rows[i].Cells[3].Value;
                            cmd1.ExecuteNonQuery();
                            // The contract just billed is remembered so the next checked row on
                            // the same contract reuses the current contact.
                            prevContractID = contractID;
                        }
                    }
                    Cursor.Current = Cursors.Default;
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    var ex2 = ex;
                    this.HandleException("Error LiveMVR Billing Create Contacts", ex2);
                    ProjectData.ClearProjectError();
                }
                finally
                {
                    // Each insert commits on its own, so if an error occurs partway through, rows
                    // written before it remain. The connection is still closed here either way.
                    oConn.Close();
                }
            }
        }
    }
