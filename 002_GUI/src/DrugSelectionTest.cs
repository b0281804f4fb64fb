/*
 * Lets a user load a randomizer profile from the database, adjust its dates, test types, rates and
 * counts, and then build a candidate pool and a selection through one Logic.DrugSelection
 * instance, showing both in grids. Loading the form fills the profile and test-type lists. Load
 * Profile creates the selection object and copies its values into the inputs. The pool Refresh
 * writes the inputs back and calls BuildPool, and the selection Refresh calls BuildSelection on
 * the same object. FetchDriverInfos adds contract and driver names to the ids shown in both grids.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    public partial class DrugSelectionTest : Form
    {
        public DrugSelectionTest()
        {
            Load += (sender, e) => DrugSelectionTest_Load();
            InitializeComponent();
        }

        /// <summary>
        /// One row of driver details from FetchDriverInfos; ContractId is 0 and ContractName is
        /// empty when the driver's contract or customer join finds no row.
        /// </summary>
        public struct DriverInfo
        {
            public int ContractId { set; get; }
            public string ContractName { set; get; }
            public string DriverName { set; get; }
        }

        /// <summary>
        /// Shared by the three button handlers; it stays null until Load Profile runs, so both
        /// Refresh buttons need a profile loaded first.
        /// </summary>
        private Logic.DrugSelection _selection;
        public Logic.DrugSelection selection
        {
            get
            {
                return _selection;
            }

            set
            {
                _selection = value;
            }
        }

        private void DrugSelectionTest_Load()
        {
            // One connection serves all three queries in turn; each reader is disposed before the
            // next ExecuteReader, because a connection allows only one open reader at a time.
            using (var con = new SqlConnection(Logic.Database.ConnectionString))
            {
                con.Open();
                var cmd = new SqlCommand("", con);
                cmd.CommandText = "SELECT ID,Name FROM DrugRandomizerProfile ORDER BY Name";
                using (var rdr = cmd.ExecuteReader())
                {
                    // Each item pairs the Name column as display text with the ID column, which
                    // SelectedId later returns.
                    while (rdr.Read())
                        ddlProfile.Items.Add(new ListItem(Conversions.ToString(rdr[1]), Conversions.ToInteger(rdr[0])));
                }

                // IsDrugTest splits the same table between the drug list (1) and the alcohol list
                // (0).
                cmd.CommandText = "SELECT ID,Name FROM DrugAlcoholTestType WHERE IsDrugTest=1 ORDER BY Name";
                using (var rdr = cmd.ExecuteReader())
                {
                    while (rdr.Read())
                        ddlDrugType.Items.Add(new ListItem(Conversions.ToString(rdr[1]), Conversions.ToInteger(rdr[0])));
                }

                cmd.CommandText = "SELECT ID,Name FROM DrugAlcoholTestType WHERE IsDrugTest=0 ORDER BY Name";
                using (var rdr = cmd.ExecuteReader())
                {
                    while (rdr.Read())
                        ddlAlcoholType.Items.Add(new ListItem(Conversions.ToString(rdr[1]), Conversions.ToInteger(rdr[0])));
                }
            }
        }

        private void btnLoadProfile_Click()
        {
            // A new object per load, so any pool or selection built from an earlier profile is
            // dropped.
            selection = new Logic.DrugSelection();
            selection.LoadProfile(ddlProfile.SelectedId());
            dtTestDate.Value = selection.TestDate;
            dtDueDate.Value = selection.DueDate;
            ddlDrugType.SelectId(selection.DrugTestTypeId, true);
            txtDrugRate.Value = selection.TargetDrugRate;
            txtDrugCount.Value = selection.TargetDrugCount;
            txtDrugAlternatesCount.Value = selection.TargetDrugAlternatesCount;
            ddlAlcoholType.SelectId(selection.AlcoholTestTypeId, true);
            txtAlcoholRate.Value = selection.TargetAlcoholRate;
            txtAlcoholCount.Value = selection.TargetAlcoholCount;
            txtAlcoholAlternatesCount.Value = selection.TargetAlcoholAlternatesCount;
        }

        private void btnRefreshPool_Click()
        {
            // Rebuilds each picker value at midnight of its day, so any time of day the picker
            // holds is not passed on.
            selection.TestDate = new DateTime(dtTestDate.Value.Year, dtTestDate.Value.Month, dtTestDate.Value.Day);
            selection.DueDate = new DateTime(dtDueDate.Value.Year, dtDueDate.Value.Month, dtDueDate.Value.Day);
            selection.DrugTestTypeId = ddlDrugType.SelectedId();
            selection.TargetDrugRate = txtDrugRate.Value;
            // Counts are rounded and then converted with checked, so a value beyond the int range
            // throws OverflowException; rates are passed on unrounded.
            selection.TargetDrugCount = checked((int)Math.Round(txtDrugCount.Value));
            selection.TargetDrugAlternatesCount = checked((int)Math.Round(txtDrugAlternatesCount.Value));
            selection.AlcoholTestTypeId = ddlAlcoholType.SelectedId();
            selection.TargetAlcoholRate = txtAlcoholRate.Value;
            selection.TargetAlcoholCount = checked((int)Math.Round(txtAlcoholCount.Value));
            selection.TargetAlcoholAlternatesCount = checked((int)Math.Round(txtAlcoholAlternatesCount.Value));
            // Runs only after every parameter above is copied, so the pool reflects the current
            // inputs.
            selection.BuildPool();
            txtPoolSize.Text = Conversions.ToString(selection.PoolSize);
            txtCurrentPoolSize.Text = Conversions.ToString(selection.CurrentPool.Count);
            // All driver details come from one query, and the loop looks each candidate up by id;
            // a candidate whose driver row is not returned makes the lookup throw
            // KeyNotFoundException.
            var allIds = selection.CurrentPool.Select(candidate => candidate.Id);
            var allDriverInfos = FetchDriverInfos(allIds);
            // Cleared first so that pressing Refresh again replaces the rows instead of appending
            // them.
            gvPool.Rows.Clear();
            foreach (var candidate in selection.CurrentPool)
            {
                var info = allDriverInfos[candidate.Id];
                gvPool.Rows.Add(
                    info.ContractId,
                    info.ContractName,
                    candidate.Id,
                    info.DriverName,
                    candidate.DrugCount,
                    candidate.AlcoholCount,
                    candidate.OtherCount);
            }
        }

        private void btnRefreshSelection_Click()
        {
            selection.BuildSelection();
            txtSelectionDrugCount.Text = Conversions.ToString(selection.SelectedDrugIds.Count);
            txtSelectionDrugAlternates.Text = Conversions.ToString(selection.SelectedAlternateDrugIds.Count);
            txtSelectionAlcoholCount.Text = Conversions.ToString(selection.SelectedAlcoholIds.Count);
            txtSelectionAlcoholAlternates.Text = Conversions.ToString(selection.SelectedAlternateAlcoholIds.Count);
            gvSelection.Rows.Clear();
            // Each of the four id lists gets its own lookup, and its rows are tagged in the
            // TestType column.
            var path = FetchDriverInfos(selection.SelectedDrugIds);
            foreach (var id in selection.SelectedDrugIds)
            {
                var info = path[id];
                gvSelection.Rows.Add(info.ContractId, info.ContractName, id, info.DriverName, "Drug");
            }
            path = FetchDriverInfos(selection.SelectedAlcoholIds);
            foreach (var id in selection.SelectedAlcoholIds)
            {
                var info = path[id];
                gvSelection.Rows.Add(info.ContractId, info.ContractName, id, info.DriverName, "Alcohol");
            }
            path = FetchDriverInfos(selection.SelectedAlternateDrugIds);
            foreach (var id in selection.SelectedAlternateDrugIds)
            {
                var info = path[id];
                gvSelection.Rows.Add(info.ContractId, info.ContractName, id, info.DriverName, "Alternate Drug");
            }
            path = FetchDriverInfos(selection.SelectedAlternateAlcoholIds);
            foreach (var id in selection.SelectedAlternateAlcoholIds)
            {
                var info = path[id];
                gvSelection.Rows.Add(info.ContractId, info.ContractName, id, info.DriverName, "Alternate Alcohol");
            }
            // Sorting by column index 2, DriverId, puts a driver chosen for more than one test
            // type on adjacent rows.
            gvSelection.Sort(gvSelection.Columns[2], System.ComponentModel.ListSortDirection.Ascending);
        }

        private Dictionary<int, DriverInfo> FetchDriverInfos(IEnumerable<int> ids)
        {
            // An empty id list returns at once, so no query is built with an empty IN clause,
            // which SQL Server rejects.
            if (ids.Count() == 0)
                return new Dictionary<int, DriverInfo>();

            var info = new Dictionary<int, DriverInfo>();
            using (var con = new SqlConnection(Logic.Database.ConnectionString))
            {
                con.Open();
                // The ids are joined into the IN list, so ids 3 and 7 give IN (3,7); the LEFT
                // JOINs keep drivers with no contract or customer.
                var cmd = new SqlCommand($@"SELECT sc.ID, cust.Name, d.ID, d.LastName + ', ' + d.FirstName
                FROM Driver d LEFT JOIN ServiceContract sc ON sc.ID=d.ContractID
                LEFT JOIN Customer cust ON cust.ID=sc.CustomerID
                WHERE d.ID IN ({string.Join(",", ids)})", con);
                var rdr = cmd.ExecuteReader();
                // Keyed by driver id (column 2), matching how the callers look rows up.
                while (rdr.Read())
                    info.Add(Conversions.ToInteger(rdr[2]), new DriverInfo()
                    {
                        ContractId = rdr.IsDBNull(0) ? default(int) : Conversions.ToInteger(rdr[0]),
                        ContractName = rdr.IsDBNull(1) ? string.Empty : Conversions.ToString(rdr[1]),
                        DriverName = Conversions.ToString(rdr[3])
                    });
            }
            return info;
        }
    }
}
