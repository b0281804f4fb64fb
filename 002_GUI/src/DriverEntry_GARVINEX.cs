/*
 * Shows and edits a driver's drug-testing settings inside a user control. The caller passes a
 * Driver to SetValues, which loads the active profiles for the driver's contract from the
 * database, checks the ones the driver already has, and fills the test history grid. GetUserEdits
 * later writes the checked profile IDs and the follow-up flag back onto that same Driver object,
 * so SetValues must run first. If the grid is hidden when it is filled, column sizing waits until
 * the control becomes visible.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics.CodeAnalysis;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using GUI.My;

namespace GUI
{
    public partial class DriverEntry_GARVINEX : UserControl
    {
        /// <summary>
        /// Driver being edited; SetValues assigns it and GetUserEdits changes it in place.
        /// </summary>
        Driver _driver;
        /// <summary>
        /// Set when the history grid was filled while hidden, so Me_VisibleChanged can size its
        /// cells once it is shown.
        /// </summary>
        bool _needsResized;
        /// <summary>
        /// Set by UpdatePerPermissions from the caller's permission check.
        /// </summary>
        bool _hasDrugPermission;

        public DriverEntry_GARVINEX()
        {
            VisibleChanged += (sender, e) => Me_VisibleChanged();
            _needsResized = false;
            _hasDrugPermission = false;
            InitializeComponent();
        }

        public void GetUserEdits()
        {
            // Builds a new list from the checked items and replaces the driver's list, so any
            // unchecked profile is dropped rather than merged in.
            var profileIds = new List<int>();
            foreach (ListItem li in lstProfiles.CheckedItems)
                profileIds.Add(li.Value);
            _driver.profileIds = profileIds;
            _driver.FollowUpTestingProgram = chkFollowUpTestingPlan.Checked;
        }

        public void SetValues(Driver driver)
        {
            _driver = driver;
            // Profiles must be reloaded before _SetProfiles runs, because _SetProfiles checks
            // items against the list that was just loaded.
            _RefreshProfiles();
            _SetProfiles();
            _RefreshGridview();
            // Setting Checked raises CheckedChanged only when the value actually changes, and that
            // handler enables or disables the follow-up button.
            chkFollowUpTestingPlan.Checked = _driver.FollowUpTestingProgram;
        }

        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            _hasDrugPermission = permFunc("Drug & Alcohol Test Entry/Edit");
        }

        void Me_VisibleChanged()
        {
            if (_needsResized)
            {
                // Sizing cells is deferred to this point because _RefreshGridview skips it while
                // the grid is hidden.
                gvHistory.AutoResizeCells(true);
                _needsResized = false;
            }
        }

        void gvHistory_CellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
        }

        void _RefreshGridview()
        {
            gvHistory.Rows.Clear();
            // A driver id of 0 leaves the grid empty and does not query the database.
            if (_driver.id == 0)
                return;
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                // The LEFT JOIN keeps tests that have no matching type, leaving TestType null; the
                // selected values are added in the same order as the grid's columns.
                var cmd = new SqlCommand(@"SELECT test.ID,test.TestDate,test.Billable,test.Status,test.Completed,test.CCF,test.DPQ,test.Results,test.DueDate,test.InvoiceID,test.Notes,
                    type.Name TestType,test.EnteredBy,test.EnteredDate,test.EditedBy,test.EditedDate
                FROM DrugAlcoholTest test LEFT JOIN DrugAlcoholTestType type ON test.TestTypeID=type.ID
                WHERE test.DriverID=@driverId"
, conn);
                cmd.Parameters.AddWithValue("driverId", _driver.id);
                var dr = cmd.ExecuteReader();
                while (dr.Read())
                    gvHistory.Rows.Add(dr["ID"]
                                     , dr["TestDate"]
                                     , dr["TestType"]
                                     , dr["Billable"]
                                     , dr["Status"]
                                     , dr["Completed"]
                                     , dr["CCF"]
                                     , dr["DPQ"]
                                     , dr["Results"]
                                     , dr["DueDate"]
                                     , dr["InvoiceID"]
                                     , dr["Notes"]
                                     , Operators.ConcatenateObject(Operators.ConcatenateObject(dr["EnteredBy"], " - "), dr["EnteredDate"])
                                     , Operators.ConcatenateObject(Operators.ConcatenateObject(dr["EditedBy"], " - "), dr["EditedDate"]));
            }

            // Size the cells now if the grid is visible; otherwise flag the work for
            // Me_VisibleChanged.
            if (gvHistory.Visible)
                gvHistory.AutoResizeCells(true);
            else
                _needsResized = true;
        }

        void _RefreshProfiles()
        {
            lstProfiles.Items.Clear();
            lstProfiles.BeginUpdate();
            using (var conn = new SqlConnection(Database.ConnectionString))
            {
                conn.Open();
                var cmd = new SqlCommand(@"SELECT p.ID,p.Name
                FROM ContractProfileMap m LEFT JOIN DrugRandomizerProfile p ON p.ID=m.profileId
                WHERE p.Inactive=0 AND m.contractId=@contractId
                ORDER BY p.Name,p.ID"
, conn);
                // The contract ID is bound as BigInt.
                cmd.Parameters.Add("contractId", SqlDbType.BigInt).Value = _driver.contractID;
                var dr = cmd.ExecuteReader();
                // Display text is "Name - ID", so a profile named Alpha with ID 7 shows as "Alpha
                // - 7"; the item's value keeps the integer ID used by _SetProfiles and
                // GetUserEdits.
                while (dr.Read())
                    lstProfiles.Items.Add(new ListItem(Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(dr[1], " - "), dr[0])), Conversions.ToInteger(dr[0])));
            }

            lstProfiles.EndUpdate();
        }

        void _SetProfiles()
        {
            int loopTo = lstProfiles.Items.Count - 1;
            int index;
            // Every item is explicitly checked or unchecked, which clears any checks left from the
            // previous state.
            for (index = 0; index <= loopTo; index++)
                {
                    var li = (ListItem)lstProfiles.Items[index];
                    lstProfiles.SetItemChecked(index, _driver.profileIds.Contains(li.Value));
                }
        }

        void gvHistory_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {
        }

        void chkFollowUpTestingPlan_CheckedChanged(object sender, EventArgs e)
        {
            // The follow-up button is enabled only while the driver is enrolled.
            if (chkFollowUpTestingPlan.Checked)
                btnEditFollowUp.Enabled = true;
            else
                btnEditFollowUp.Enabled = false;
        }

        void btnEditFollowUp_Click(object sender, EventArgs e)
        {
            // Opens the shared follow-up entry form as an MDI child, then loads it with 0 and this
            // driver's id.
            MyProject.Forms.DriverFollowUpTestingEntry.MdiParent = MyProject.Forms.MDI;
            MyProject.Forms.DriverFollowUpTestingEntry.Show();
            MyProject.Forms.DriverFollowUpTestingEntry.LoadItem(0L, _driver.id);
        }
    }
}
