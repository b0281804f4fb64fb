/*
 * Lists drivers enrolled in the follow-up testing program in a grid, filled row by row from a SQL
 * Server query. The grid is rebuilt by _RefreshGridView on form load, on Refresh and whenever
 * Active Only changes, and that box decides whether completed follow-ups are shown.
 * Double-clicking a row opens the follow-up entry form for that record and driver as a child of
 * the MDI window.
 */
using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Logic;

namespace GUI
{
    public partial class FollowUpTestNavigator : Form
    {
        public FollowUpTestNavigator()
        {
            // The Load handler fills the grid the first time the form is shown, after
            // InitializeComponent has created the grid and check box.
            Load += FollowUpTestNavigator_Load;
            InitializeComponent();
        }

        /// <summary>
        /// Rebuilds the grid from scratch on each call: it clears rows, resets the column layout,
        /// queries the database and adds one row per result. Errors are caught and shown in a
        /// message box, so callers never see an exception.
        /// </summary>
        public void _RefreshGridView()
        {
            SqlCommand cmd = new SqlCommand();
            using (SqlConnection conn = new SqlConnection(Database.ConnectionString))
            {
                try
                {
                    Cursor.Current = Cursors.WaitCursor;
                    cmd.Connection = conn;
                    conn.Open();

                    dgFollowUp.Rows.Clear();
                    // Setting ColumnCount to 10 also removes the Complete check box column added
                    // by the previous call, so re-adding it below keeps the grid at eleven columns
                    // instead of growing one per refresh.
                    dgFollowUp.ColumnCount = 10;
                    dgFollowUp.AllowUserToDeleteRows = false;
                    dgFollowUp.AllowUserToOrderColumns = false;
                    dgFollowUp.AllowUserToAddRows = false;

                    dgFollowUp.Columns[0].HeaderText = "ID";
                    dgFollowUp.Columns[0].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[0].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    // Column 0 holds the follow-up record ID; it is hidden but read back on
                    // double-click to choose the record to open.
                    dgFollowUp.Columns[0].Visible = false;

                    dgFollowUp.Columns[1].HeaderText = "Contract ID";
                    dgFollowUp.Columns[1].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[1].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                    dgFollowUp.Columns[1].ReadOnly = true;

                    dgFollowUp.Columns[2].HeaderText = "Client";
                    dgFollowUp.Columns[2].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[2].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                    dgFollowUp.Columns[2].ReadOnly = true;

                    dgFollowUp.Columns[3].HeaderText = "Driver ID";
                    dgFollowUp.Columns[3].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[3].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgFollowUp.Columns[3].ReadOnly = true;

                    dgFollowUp.Columns[4].HeaderText = "Driver Name";
                    dgFollowUp.Columns[4].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[4].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                    dgFollowUp.Columns[4].ReadOnly = true;

                    dgFollowUp.Columns[5].HeaderText = "Positive Test Date";
                    dgFollowUp.Columns[5].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[5].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgFollowUp.Columns[5].ReadOnly = true;

                    dgFollowUp.Columns[6].HeaderText = "SAP";
                    dgFollowUp.Columns[6].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[6].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgFollowUp.Columns[6].ReadOnly = true;

                    dgFollowUp.Columns[7].HeaderText = "Return-To-Duty Test Date";
                    dgFollowUp.Columns[7].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[7].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgFollowUp.Columns[7].ReadOnly = true;

                    dgFollowUp.Columns[8].HeaderText = "Follow Up Drug Tests Required Annually";
                    dgFollowUp.Columns[8].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[8].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgFollowUp.Columns[8].ReadOnly = true;

                    dgFollowUp.Columns[9].HeaderText = "Follow Up Alcohol Tests Required Annually";
                    dgFollowUp.Columns[9].SortMode = DataGridViewColumnSortMode.Automatic;
                    dgFollowUp.Columns[9].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                    dgFollowUp.Columns[9].ReadOnly = true;

                    // Added after the ten text columns, this becomes column index 10, which the
                    // read loop fills from FollowUpComplete.
                    DataGridViewCheckBoxColumn completeColumn = new DataGridViewCheckBoxColumn();
                    dgFollowUp.Columns.Add(completeColumn);
                    completeColumn.HeaderText = "Complete";
                    completeColumn.ReadOnly = true;

                    dgFollowUp.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells;
                    dgFollowUp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells;
                    dgFollowUp.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;

                    // The query starts from Driver and left joins the follow-up table, so an
                    // enrolled driver with no follow-up record still gets a row, with null ID,
                    // dates and counts.
                    string sql = "SELECT FUT.ID,C.Name AS ClientName,SC.ID AS ContractID,D.ID AS DriverID,D.LastName,D.FirstName,D.MiddleName,D.DLState,D.DLNumber,E.LastName + ', ' + E.FirstName AS Specialist, " +
                                 "FUT.PositiveTestDate,FUT.SAP,FUT.FollowUpDrug,FUT.FollowUpAlcohol,FUT.FOllowUpCompDate,FUT.FollowUpComplete,FUT.EnteredBy,FUT.EnteredDate,FUT.EditedBy,FUT.EditedDate,FUT.ReturnToDutyTestDate " +
                                 "FROM Driver D LEFT JOIN DriverFollowUpTest FUT ON D.ID=FUT.DriverID LEFT JOIN ServiceContract SC ON D.ContractID=SC.ID LEFT JOIN Customer C ON SC.CustomerID=C.ID LEFT JOIN ContractLoad CL ON SC.ID=CL.ContractID LEFT JOIN Employee E ON CL.ContractSpecialistID=E.ID " +
                                 "WHERE ISNULL(D.FollowUpTestingProgram,0)=1";
                    // ISNULL treats a missing follow-up record as not complete, so drivers without
                    // a record stay listed when Active Only is checked.
                    if (chkActiveOnly.Checked) sql += " AND ISNULL(FUT.FollowUpComplete,0)=0";
                    // Sorts by client, then contract, then driver name, with driver ID as the
                    // final tie-break.
                    sql += " ORDER BY C.Name,SC.ID,D.LastName,D.FirstName,D.ID";

                    cmd.CommandText = sql;

                    // Cells are filled by column alias, not by position; the grid order (contract
                    // before client, for example) differs from the SELECT order.
                    SqlDataReader rdr = cmd.ExecuteReader();
                    while (rdr.Read())
                    {
                        int index = dgFollowUp.Rows.Add();
                        dgFollowUp.Rows[index].Cells[0].Value = rdr["ID"];
                        dgFollowUp.Rows[index].Cells[1].Value = rdr["ContractID"];
                        dgFollowUp.Rows[index].Cells[2].Value = rdr["ClientName"];
                        dgFollowUp.Rows[index].Cells[3].Value = rdr["DriverID"];
                        // Concatenating reader objects with a string turns a null name into an
                        // empty string, so a driver with no name shows just ", ".
                        dgFollowUp.Rows[index].Cells[4].Value = rdr["LastName"] + ", " + rdr["FirstName"];
                        // Null dates become an empty cell; others are shown as month/day/year, for
                        // example a date of 7 March 2021 appears as 03/07/2021.
                        if (rdr["PositiveTestDate"] != DBNull.Value)
                            dgFollowUp.Rows[index].Cells[5].Value = Strings.Format(rdr["PositiveTestDate"], "MM/dd/yyyy");
                        else
                            dgFollowUp.Rows[index].Cells[5].Value = "";
                        dgFollowUp.Rows[index].Cells[6].Value = rdr["SAP"];
                        if (rdr["ReturnToDutyTestDate"] != DBNull.Value)
                            dgFollowUp.Rows[index].Cells[7].Value = Strings.Format(rdr["ReturnToDutyTestDate"], "MM/dd/yyyy");
                        else
                            dgFollowUp.Rows[index].Cells[7].Value = "";
                        dgFollowUp.Rows[index].Cells[8].Value = rdr["FollowUpDrug"];
                        dgFollowUp.Rows[index].Cells[9].Value = rdr["FollowUpAlcohol"];
                        // Index 10 is the Complete check box column created above.
                        dgFollowUp.Rows[index].Cells[10].Value = rdr["FollowUpComplete"];
                    }

                    // Columns are resized once after all rows are added, so widths fit the longest
                    // value loaded.
                    dgFollowUp.AutoResizeColumns();
                    rdr.Close();
                    Cursor.Current = Cursors.Default;
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.ToString());
                }
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            // Disposing the form closes it and frees the designer's components through the Dispose
            // override.
            this.Dispose();
        }

        private void btnRefresh_Click(object sender, EventArgs e)
        {
            _RefreshGridView();
        }

        private void FollowUpTestNavigator_Load(object sender, EventArgs e)
        {
            _RefreshGridView();
        }

        private void chkActiveOnly_CheckedChanged(object sender, EventArgs e)
        {
            _RefreshGridView();
        }

        private void dgFollowUp_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {
        }

        private void dgFollowUp_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            // Double-clicking a column header gives a row index of -1, so it is ignored.
            if (e.RowIndex < 0) return;
            try
            {
                DataGridViewRow row = dgFollowUp.Rows[e.RowIndex];
                // A row for a driver with no follow-up record carries DBNull in column 0, which
                // Convert.ToInt32 would reject; it is mapped to 0 and passed on as the record ID.
                int recId = Convert.ToInt32(row.Cells[0].Value == DBNull.Value ? 0 : row.Cells[0].Value);
                int driverId = Convert.ToInt32(row.Cells[3].Value);

                // MdiParent is set before Show so the entry form opens inside the MDI window;
                // LoadItem runs after Show and receives the record ID (0 when none) and the driver
                // ID.
                My.MyProject.Forms.DriverFollowUpTestingEntry.MdiParent = My.MyProject.Forms.MDI;
                My.MyProject.Forms.DriverFollowUpTestingEntry.Show();
                My.MyProject.Forms.DriverFollowUpTestingEntry.LoadItem(recId, driverId);
            }
            catch (Exception ex)
            {
                // Any failure reading the row or opening the entry form is passed to
                // HandleException with a short message instead of escaping the event handler.
                this.HandleException("Error opening Follow Up.", ex);
            }
        }
    }
}
