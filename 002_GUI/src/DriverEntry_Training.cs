/*
 * Edits a driver's training records: the grid lists the Training rows for the current driver, and
 * the group box above it edits one item at a time, either the selected row or a blank new one.
 * SetValues stores the driver and reloads the grid from the database; selecting a row copies its
 * cells into the editor, and clearing the selection resets the editor to a new item. Save inserts
 * or updates through SQL and then reloads the grid, and delete removes both the database row and
 * the grid row. The grid's column order is shared by the designer, _RefreshGridview and
 * _LoadTrainingFromRow, which reads cells by index. The isOBDAVIO company setting decides whether
 * the specific topic is stored and shown.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace GUI
{
    public partial class DriverEntry_Training : UserControl
    {
        public DriverEntry_Training() : base()
        {
            Load += Me_Load;
            VisibleChanged += Me_VisibleChanged;

            // Set before InitializeComponent so the flag is false before any grid refresh can run.
            _gvTraining_NeedsResized = false;

            // This call is required by the designer.
            InitializeComponent();

            // Add any initialization after the InitializeComponent() call.
            if (DesignMode || LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;

            // Populate dropdowns with choices
            foreach (var kvp in Logic.TrainingTopic.List())
                ddlTopic.Items.Add(new ListItem(kvp.Value, kvp.Key));
        }

        /// <summary>
        /// Driver whose training is shown; save reads its contract ID, ID and name, so SetValues
        /// must run before the user can save.
        /// </summary>
        private Logic.Driver _driver;

        public void SetValues(Logic.Driver driver)
        {
            _driver = driver;

            // The reload also resets the editor to a new item, or defers that until the grid
            // becomes visible.
            _RefreshGridview();
        }

        public void UpdatePerPermissions(System.Func<string, bool> permFunc)
        {
            bool isOBDAVIO = Logic.CompanySettings.LoadCached().isOBDAVIO;
            // The specific-topic field is hidden unless isOBDAVIO is set, matching the save and
            // load paths that skip SpecificTopic in that case.
            if(!isOBDAVIO)
            {
                colSpecific.Visible = false;
                txtSpecific.Visible = false;
                lblSpecific.Visible = false;
            }

            // Read once and applied to each input, so a user without the edit permission can view
            // rows but not change fields.
            bool hasEditPermission = permFunc("Training Entry/Edit");

            ddlTopic.Enabled = hasEditPermission;
            txtSpecific.Enabled = hasEditPermission;
            txtNotes.Enabled = hasEditPermission;
            dtTraining.Enabled = hasEditPermission;
            dtExpires.Enabled = hasEditPermission;
            chkExpires.Enabled = hasEditPermission;

            grpItemInfo.Enabled = hasEditPermission; // toggles the new button, too

            // HasPermission is set apart from Enabled, so the buttons carry the permission result
            // even when the group box is enabled.
            btnSave.HasPermission = permFunc("Training Entry/Edit");
            btnDocs.HasPermission = permFunc("Document Manager");
        }

        #region Event Handlers

        private void Me_Load(object sender, System.EventArgs e)
        {
            // Created on Load, not in the constructor, because the control only has a ParentForm
            // once it is placed on a form; delete and save call _monitor, so they rely on Load
            // having run.
            _monitor = new SaveMonitor(ParentForm);
        }
        private void Me_VisibleChanged(object sender, System.EventArgs e)
        {
            if (Visible && _gvTraining_NeedsResized)
            {
                // This is needed when loading a driver will trigger a refresh
                // of the gridview, but sometimes the datagridview will not
                // be visible at that time, resulting in the cells not being
                // resized to the column header text. The result is the prior
                // driver's training items will still be displayed, just cropped
                // at the length of the column header text.
                gvTraining.AutoResizeCells(true);
                _gvTraining_NeedsResized = false;

                // Finishes the work _RefreshGridview skipped while hidden, resetting the editor
                // just as its visible branch does.
                _LoadNewTraining();
            }
        }

        private void btnDelete_Click(object sender, System.EventArgs e)
        {
            int trainingId = 0;

            // The ID is kept in a local and txtId shows "0" during the delete; the catch block
            // writes the old ID back, so a failed delete leaves the editor on the same item.
            trainingId = Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(txtId.Text);
            txtId.Text = "0";

            try
            {
                using (var conn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString))
                {
                    conn.Open();
                    using (var trans = conn.BeginTransaction())
                    {
                        var cmd = new System.Data.SqlClient.SqlCommand("DELETE FROM Training WHERE ID=@trainingId", conn, trans);
                        cmd.Parameters.AddWithValue("trainingId", trainingId);
                        cmd.ExecuteNonQuery();

                        // The grid row is removed inside the transaction, after the DELETE has run
                        // and before the commit.
                        var row = gvTraining.SelectedCells[0].OwningRow;
                        gvTraining.Rows.Remove(row);

                        trans.Commit();
                    }
                }
            }
            catch (System.Exception ex)
            {
                txtId.Text = trainingId.ToString();
                this.HandleException("Unable to delete training item.", ex);
            }

            // Runs whether the delete succeeded or was caught above.
            _monitor.SignalSave(btnDelete);
        }

        private void btnDocs_Click(object sender, System.EventArgs e)
        {
            try
            {
                // The document manager is opened for the "Training" type and the item's ID, so
                // docs are only reachable for saved items; _LoadNewTraining disables this button.
                int trainingId = Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(txtId.Text);
                GUI.My.MyProject.Forms.DocumentManager.ShowNormal();
                GUI.My.MyProject.Forms.DocumentManager.LoadFor("Training", trainingId);
            }
            catch (System.Exception ex)
            {
                this.HandleException("Error opening docs", ex);
            }
        }

        private void btnNew_Click(object sender, System.EventArgs e)
        {
            // With nothing selected, ClearSelection would not raise SelectionChanged, so the
            // editor is reset directly.
            if (gvTraining.SelectedCells.Count == 0)
                _LoadNewTraining();
            else
            {
                gvTraining.ClearSelection();
                // + lets the selection and load functions deal with new
                //   + it is important to *not* call the _LoadNewTraining
                //     function since the code will then need to change in
                //     case the selectionchanged event doesn't raise
            }
        }

        private void btnSave_Click(object sender, System.EventArgs e)
        {
            if (validator.HasErrors())
                return;

            bool isOBDAVIO = Logic.CompanySettings.LoadCached().isOBDAVIO;

            int trainingId;

            // An ID of 0 takes the INSERT branch below; any other value updates the row with that
            // ID.
            trainingId = Logic.Conversion.ToInteger(txtId.Text);

            try
            {
                using (var conn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString))
                {
                    conn.Open();
                    var cmd = new System.Data.SqlClient.SqlCommand("", conn);

                    // Query to save
                    var param = cmd.Parameters;
                    // Every parameter is added up front, whichever statement is chosen later.
                    param.AddWithValue("trainingId", trainingId);
                    param.AddWithValue("contractId", _driver.contractID);
                    param.AddWithValue("driverId", _driver.id);
                    param.AddWithValue("driverName", _driver.name);
                    param.AddWithValue("topicId", ddlTopic.SelectedId());
                    param.AddWithValue("trainingDate", Logic.DateExtensions.Unclip(dtTraining.Value));
                    param.AddWithValue("notes", txtNotes.Text);
                    param.AddWithValue("modifiedBy", Logic.User.current.username);
                    param.AddWithValue("specificTopic", txtSpecific.Text);
                    param.AddWithValue("expires", chkExpires.Checked);
                    param.AddWithValue("expireDate", dtExpires.Value);

                    // Save it!
                    if (trainingId == 0)
                    {
                        // SpecificTopic and DriverName are written only when isOBDAVIO is set.
                        // Otherwise the column is left to its database default.
                        if (isOBDAVIO)
                            cmd.CommandText = @"INSERT INTO Training (ContractID, DriverID, DriverName, TopicID, TrainingDate, Notes, EnteredBy, EnteredDate, EditedBy, EditedDate, SpecificTopic, Expires, ExpireDate)
                        VALUES (@contractId, @driverId, @driverName, @topicId, @trainingDate, @notes, @modifiedBy, GETDATE(), @modifiedBy, GETDATE(), @specificTopic, @expires, @expireDate);
                        SELECT @@IDENTITY;";
                        else
                            cmd.CommandText = @"INSERT INTO Training (ContractID, DriverID, TopicID, TrainingDate, Notes, EnteredBy, EnteredDate, EditedBy, EditedDate, Expires, ExpireDate)
                        VALUES (@contractId, @driverId, @topicId, @trainingDate, @notes, @modifiedBy, GETDATE(), @modifiedBy, GETDATE(), @expires, @expireDate);
                        SELECT @@IDENTITY;";
                        // SELECT @@IDENTITY makes ExecuteScalar return the new row's ID.
                        trainingId = Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(cmd.ExecuteScalar());
                    }
                    else
                    {
                        // The ternary keeps the spaces right: with isOBDAVIO the text reads
                        // "ExpireDate=@expireDate, SpecificTopic=@specificTopic WHERE
                        // ID=@trainingId", without it "ExpireDate=@expireDate WHERE
                        // ID=@trainingId".
                        cmd.CommandText = "UPDATE Training SET TopicID=@topicId, TrainingDate=@trainingDate, Notes=@notes, EditedBy=@modifiedBy, EditedDate=GETDATE(), Expires=@expires, ExpireDate=@expireDate" + ((isOBDAVIO) ? ", SpecificTopic=@specificTopic " : " ") + "WHERE ID=@trainingId";
                        cmd.ExecuteNonQuery();
                    }
                }

                // Reloading puts the saved row in the grid and resets the editor to a new item.
                _RefreshGridview();
            }
            catch (System.Exception ex)
            {
                this.HandleException("Unable to save training item.", ex);
            }

            // These two calls run whether or not the save was caught above, and the mass-creation
            // event is raised for the driver's contract.
            _monitor.SignalSave(btnSave);
            Logic.Training.DataEventing.RaiseMassCreationEvent(_driver.contractID);
        }

        private void chkExpires_CheckedChanged()
        {
            // Unchecking only disables the picker; the old expiry date stays in dtExpires.
            dtExpires.Enabled = chkExpires.Checked;
            // Checking proposes an expiry three years on: a training date in year Y gives year Y+3
            // on the same month and day. Past the fixed cutoff date the default counts three years
            // from today instead.
            if (chkExpires.Checked)
                if (System.DateTime.Compare(dtTraining.Value, new System.DateTime(9996, 9, 9)) > 0)
                    dtExpires.Value = Microsoft.VisualBasic.DateAndTime.Today.AddYears(3);
                else
                    dtExpires.Value = dtTraining.Value.AddYears(3);
        }

        private void ddlTopic_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // A selected ID of 0 means no topic, which the validator marks as required;
            // btnSave_Click then stops on validator.HasErrors.
            if (ddlTopic.SelectedId() == 0)
                validator.SetError(ddlTopic, "required");
            else
                validator.SetError(ddlTopic, null);
        }

        private void gvTraining_SelectionChanged(object sender, System.EventArgs e)
        {
            if (gvTraining.SelectedCells.Count == 0)
                _LoadNewTraining();
            else
            {
                // Only the first selected cell matters, so selecting any cell of a row loads that
                // whole row.
                var row = gvTraining.SelectedCells[0].OwningRow;
                _LoadTrainingFromRow(row);
            }
        }

        #endregion

        #region TRAINING FUNCTIONS

        private void _LoadNewTraining()
        {
            // Clearing the selection first keeps the grid and the blank editor in step.
            gvTraining.ClearSelection();

            txtId.Text = "(new)";
            ddlTopic.SelectId(0);
            txtSpecific.Text = "";
            dtTraining.Value = Microsoft.VisualBasic.DateAndTime.Today;
            // Set before dtExpires, so the checkbox handler disables the picker and then NullDate
            // is written.
            chkExpires.Checked = false;
            dtExpires.Value = Logic.DateExtensions.NullDate;
            txtNotes.Text = "";

            // A new item has no database row yet, so delete and docs stay off until a row is
            // loaded.
            btnDelete.Enabled = false;
            btnDocs.Enabled = false;
        }

        private void _LoadTrainingFromRow(DataGridViewRow row)
        {
            // Cell indexes follow the column order: 0 ID, 1 hidden topic ID, 3 specific topic, 4
            // date, 5 expires, 6 notes; index 2 holds only the topic name for display.
            txtId.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(row.Cells[0].Value);
            ddlTopic.SelectId(Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(row.Cells[1].Value));
            txtSpecific.Text = Logic.Conversion.ToString(row.Cells[3].Value);
            // Training date is set before the checkbox, because checking the box computes a
            // default expiry from it.
            dtTraining.Value = Logic.DateExtensions.Clip(Logic.Conversion.ToDate(row.Cells[4].Value));
            // A null expiry cell, which _RefreshGridview writes when Expires is false, leaves the
            // box unchecked.
            chkExpires.Checked = Logic.Conversion.ToNullableDate(row.Cells[5].Value) != null;
            // Runs after the checkbox so the stored expiry date replaces the three-year default
            // the handler just wrote.
            dtExpires.Value = Logic.DateExtensions.Clip(Logic.Conversion.ToDate(row.Cells[5].Value));
            txtNotes.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(row.Cells[6].Value);

            btnDelete.Enabled = true;
            btnDocs.Enabled = true;
        }

        private void _RefreshGridview()
        {
            gvTraining.Rows.Clear();

            // A driver ID of 0 leaves the grid empty and returns before any query or editor reset.
            if (_driver.id == 0)
                return;

            bool isOBDAVIO = Logic.CompanySettings.LoadCached().isOBDAVIO;

            using (var conn = new System.Data.SqlClient.SqlConnection(Logic.Database.ConnectionString))
            {
                conn.Open();
                // LEFT JOIN keeps training rows whose topic is not found, with a null TopicName.
                var cmd = new System.Data.SqlClient.SqlCommand(@"SELECT Training.*, TrainingTopic.Name AS TopicName
                FROM Training LEFT JOIN TrainingTopic ON Training.TopicID=TrainingTopic.ID
                WHERE DriverID=@driverId", conn);
                cmd.Parameters.AddWithValue("driverId", _driver.id);
                var dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    // Each audit cell joins user and date, e.g. a user "ops" and its date text
                    // give "ops - " followed by that text.
                    var enteredStr = dr["EnteredBy"] + " - " + dr["EnteredDate"];
                    var editedStr = dr["EditedBy"] + " - " + dr["EditedDate"];
                    bool expires = Logic.Conversion.ToBoolean(dr["Expires"]);

                    // The array order must match the designer's column order, since
                    // _LoadTrainingFromRow reads cells by index.
                    gvTraining.Rows.Add(new object[] {
                        dr["ID"],
                        dr["TopicID"],
                        dr["TopicName"],
                        ((isOBDAVIO) ? dr["SpecificTopic"] : "" ),
                        dr["TrainingDate"],
                        ((expires) ? dr["ExpireDate"] : null),
                        dr["Notes"],
                        enteredStr,
                        editedStr });
                }
            }

            // Resizing only works while the grid is visible; otherwise the flag hands the resize
            // and editor reset to Me_VisibleChanged.
            if (gvTraining.Visible)
            {
                gvTraining.AutoResizeCells(true);
                _LoadNewTraining();
            }
            else
                _gvTraining_NeedsResized = true;
        }

        #endregion

        private void gvTraining_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {
        }

        /// <summary>
        /// True after a reload happened while the grid was hidden; Me_VisibleChanged clears it once
        /// it has resized the cells.
        /// </summary>
        private bool _gvTraining_NeedsResized;

        /// <summary>
        /// Set in Me_Load and told about each save and delete.
        /// </summary>
        private SaveMonitor _monitor;
    }
}
