/*
 * Edits one customer contact on a contact-info tab and a billing tab. A load method builds a
 * Logic.CustomerContact into _contact, and _FillData pushes it into both tab controls and copies
 * its ids into the static fields. On Save the times are checked, then _Save writes the contact,
 * inserts, updates and deletes task rows on one connection, and may add a scheduled
 * compliance-check contact. After that the form reloads by id and passes the changed task
 * categories to onChange. A load must come before any button click, because the handlers read
 * _contact.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    public partial class ClientContactEntry
    {
        /// <summary>
        /// FormClosing is hooked before the controls exist. In design mode the constructor returns
        /// early, so the validity callback, the permission check and the save monitor are not set
        /// up there.
        /// </summary>
        public ClientContactEntry()
        {
            base.FormClosing += Me_Closing;
            InitializeComponent();
            if (DesignMode | LicenseManager.UsageMode == LicenseUsageMode.Designtime)
                return;
            // The contact tab reports each validity change. The error on its tab page decides the
            // Save button: when isValid is false, "required" is set, HasErrors becomes true and
            // Save is disabled.
            tabContactInfo_Contents.onValidChanged = (isValid) =>
                {
                    if (isValid)
                        validator.SetError(tabContactInfo, null);
                    else
                        validator.SetError(tabContactInfo, "required");
                    btnSave.Enabled = !validator.HasErrors();
                };
            // Without the permission the form closes as soon as it is shown.
            UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc());
            // The monitor is signalled with the Save button after each successful save in
            // btnSave_Click.
            _monitor = new SaveMonitor(this, null);
        }

        /// <summary>
        /// Load a contact from its database id.
        /// </summary>
        public void LoadById(int contactId)
        {
            // Replaces _contact and refreshes both tabs, so any unsaved edits in the tabs are
            // overwritten.
            _contact = new Logic.CustomerContact(contactId);
            _FillData();
        }

        /// <summary>
        /// Prepare a blank contact.
        /// </summary>
        public void LoadNew(int contractId)
        {
            // If the new contact's id is 0, _FillData disables New and Print.
            _contact = new Logic.CustomerContact();
            _contact.contractID = contractId;
            _FillData();
        }

        /// <summary>
        /// Prepare a contact set up from the users quick settings.
        /// </summary>
        public void LoadQuick(int contractId, string contactType, bool loadShort = false)
        {
            _contact = new Logic.CustomerContact();
            _contact.contractID = contractId;
            // End time is now. The start is the same moment for the compliance-check type and five
            // minutes earlier for every other type, so a phone task at 10:00 runs from 9:55 to
            // 10:00. A null contactType is treated as an empty string.
            _contact.endTime = DateAndTime.Now;
            _contact.startTime = (contactType ?? "") == "QuickComplianceCheckTask" ? _contact.endTime : DateAndTime.DateAdd("n", -5d, _contact.endTime);

            using (var connection = new SqlConnection(Logic.Database.ConnectionString))
            {
                connection.Open();
                // contactType is used as a column name in CustomerContactType, with any closing
                // bracket doubled so it stays inside the bracketed identifier. The ID of the first
                // row with that column equal to 1 becomes the contact type.
                var command = new SqlCommand("SELECT TOP 1 ID FROM CustomerContactType WHERE [" + (contactType ?? "").Replace("]", "]]") + "]=1", connection);
                _contact.contactTypeID = Logic.Conversion.ToInteger(command.ExecuteScalar());
            }

            _FillData();
        }

        public void LoadQuickEmail(int contractId)
        {
            LoadQuick(contractId, "QuickEmailTask");
        }

        public void LoadQuickMvr(int contractId)
        {
            LoadQuick(contractId, "QuickMVRTask");
        }

        public void LoadQuickPhone(int contractId)
        {
            LoadQuick(contractId, "QuickPhoneTask");
        }

        public void LoadQuickCCheck(int contractId)
        {
            LoadQuick(contractId, "QuickComplianceCheckTask");
            // Runs after LoadQuick, so the contact tab already holds the new contact.
            tabContactInfo_Contents.LoadShortDescription();
        }

        /// <summary>
        /// permFunc answers whether the user holds a named permission. During the constructor the
        /// window handle does not exist yet, so Close is deferred to the Shown event. Otherwise the
        /// same function is passed to both tabs.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            if (!permFunc("Client Contact Entry/Edit"))
            {
                if (IsHandleCreated) Close(); else Shown += (s, e) => Close();
            }
            else
            {
                tabContactInfo_Contents.UpdatePerPermissions(permFunc);
                tabTaskInfo_Contents.UpdatePerPermissions(permFunc);
            }
        }

        #region Fields

        /// <summary>
        /// Static, so all instances share these fields. Each _FillData overwrites them, so they
        /// hold the contact most recently loaded by any instance.
        /// </summary>
        public static long _ContractId;
        public static long _ContactId;
        private Logic.CustomerContact _contact;

        #endregion // Fields

        #region Event handlers

        /// <summary>
        /// Have the user confirm abandoning changes when user closes the form.
        /// </summary>
        private void Me_Closing(object sender, FormClosingEventArgs e)
        {
            // The non-short-circuit | reads both flags. The prompt is a shared form instance, and
            // its choice is read after the dialog returns; false cancels the close. The Exit
            // button also goes through this check.
            if (tabContactInfo_Contents.hasChanged | tabTaskInfo_Contents.hasChanged)
            {
                GUI.My.MyProject.Forms.YesNoPrompt.ShowDialog("Changes Made", "You have edited the contact.  Do you want to close without saving?");
                if (!GUI.My.MyProject.Forms.YesNoPrompt.choice)
                    e.Cancel = true;
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnNew_Click(object sender, EventArgs e)
        {
            // Keeps the current contract and starts a blank contact for it.
            LoadNew(_contact.contractID);
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            // The report is set up for the current contact's id, processed, and then shown as a
            // child of the MDI form.
            var report = new ReportProcessQueue();
            report.SetReport_Name("ContactDetailReport");
            report.SetReport_Setup(JR.CAMSReportingSetup);
            report.SetReport_CurrentUser(Logic.User.current.username);
            report.SetReport_DataID(_contact.id);
            report.SetReport_Preview(true);
            report.SetReport_ReturnObjectType(StdReturnStructure.ReturnObjectTypeENUM.CrystalReportObject);
            report.ProcessReport();
            report.MdiParent = GUI.My.MyProject.Forms.MDI;
            report.Show();
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            // Returns without a message while any validation error stands.
            if (validator.HasErrors())
                return;
            try
            {
                // The hourly warning and the 24-hour warning do not stop the save; only a start
                // later than the end does. DateDiff counts hour boundaries, so 08:00 to 08:30 on
                // the next day gives 24 and warns.
                if (_IsHourly() && !_IsSomethingBilled())
                    GUI.My.MyProject.Forms.MessageInformation.ShowDialog("Nothing Billable", "This client is billed hourly and you have not entered anything to be billed.");
                if (DateTime.Compare(tabContactInfo_Contents.dtStart.Value, tabContactInfo_Contents.dtEnd.Value) > 0)
                {
                    GUI.My.MyProject.Forms.MessageInformation.ShowDialog("Invalid Start/End Times", "The Start Time cannot be later than the end time.");
                    return;
                }

                if (DateAndTime.DateDiff(DateInterval.Hour, tabContactInfo_Contents.dtStart.Value, tabContactInfo_Contents.dtEnd.Value) >= 24L)
                    GUI.My.MyProject.Forms.MessageInformation.ShowDialog("Billable Time", "You have entered time in excess of 24 hours.");
                // The save is followed by the monitor signal, then a reload from the stored id, so
                // the tabs show what was saved.
                _Save();
                _monitor.SignalSave(btnSave);


                LoadById(_contact.id);
                if (onChange != null)
                {
                    // The handler gets the tab's own set, which is cleared right after it returns,
                    // so a subscriber must copy what it keeps. When onChange is null the set is
                    // not cleared and keeps growing.
                    var l = tabTaskInfo_Contents.taskUpdates;
                    onChange(l);
                    tabTaskInfo_Contents.taskUpdates.Clear();
                }
            }
            catch (Exception ex)
            {
                // Any exception from saving or reloading ends up here. The ProjectData calls keep
                // the Visual Basic error state matched around the handler.
                ProjectData.SetProjectError(ex);
                var m = ex;
                this.HandleException("Error Saving Client Contact", m);
                ProjectData.ClearProjectError();
            }
        }

        #endregion

        #region Methods

        private SaveMonitor _monitor;

        /// <summary>
        /// Fill the form.
        /// </summary>
        private void _FillData()
        {
            tabContactInfo_Contents.SetValues(_contact);
            tabTaskInfo_Contents.SetValues(_contact);
            // An id of 0 marks an unsaved contact, which has nothing to start a new one from and
            // nothing to print.
            var isNew = _contact.id == 0L;
            btnNew.Enabled = !isNew;
            btnPrint.Enabled = !isNew;
            _ContractId = _contact.contractID;
            _ContactId = _contact.id;
        }

        /// <summary>
        /// Determines if the client is billed hourly.
        /// </summary>
        private bool _IsHourly()
        {
            // The comparison is binary and case-sensitive: "YES" counts as hourly but "Yes" does
            // not.
            return Operators.CompareString(tabContactInfo_Contents.txtHourly.Text, "YES", false) == 0;
        }

        /// <summary>
        /// Determines if any billable items have been entered.
        /// </summary>
        private bool _IsSomethingBilled()
        {
            // Any row with a nonzero quantity counts as billed. Unlike _Save, this loop does not
            // skip the grid's new-row placeholder.
            foreach (DataGridViewRow row in tabTaskInfo_Contents.gvTasks.Rows)
            {
                if (Conversions.ToDouble(row.Cells["colQty"].Value) != 0d)
                    return true;
            }

            return false;
        }

        /// <summary>
        /// Saves all the data to the database.
        /// </summary>
        private void _Save()
        {
            ClientContactEntry_ContactInfo information = tabContactInfo_Contents;
            _contact.employeeID = information.ddlEmployee.SelectedId();
            _contact.startTime = information.dtStart.Value;
            _contact.endTime = information.dtEnd.Value;
            // A blank travel-time box yields NaN, which is stored as 0.
            _contact.travelTime = double.IsNaN(information.txtTravelTime.Value) ? 0.0d : information.txtTravelTime.Value;
            _contact.contactTypeID = information.ddlType.SelectedId();
            _contact.shortDescription = information.txtShortDescription.Text;
            _contact.description = information.txtDescription.Text;
            _contact.location = information.txtLocation.Text;
            _contact.status = information.ddlStatus.Text;
            // The contact is saved first, because every task row below is written with
            // _contact.id.
            _contact.Save();
            using (var connection = new SqlConnection(Logic.Database.ConnectionString))
            {
                connection.Open();
                foreach (DataGridViewRow row in tabTaskInfo_Contents.gvTasks.Rows)
                {
                    // Skips the grid's empty entry row.
                    if (row.IsNewRow)
                        continue;
                    // A colId of 0 means the row is not yet stored, so it is inserted, and the
                    // returned identity is written back into colId. A second save then updates
                    // that row instead of inserting it again.
                    var itemId = Logic.Conversion.ToInteger(row.Cells["colId"].Value);
                    var price = Logic.Conversion.ToNullableDouble(row.Cells["colPrice"].Value);
                    var category = Conversions.ToString(row.Cells["colCategory"].Value);
                    // Both statements get the same parameter set; the INSERT does not use @id.
                    var command = new SqlCommand("", connection);
                    command.Parameters.AddWithValue("id", itemId);
                    command.Parameters.AddWithValue("contactId", _contact.id);
                    command.Parameters.AddWithValue("taskId", row.Cells["colTaskId"].Value);
                    command.Parameters.AddWithValue("qty", row.Cells["colQty"].Value);
                    command.Parameters.AddWithValue("category", category);
                    command.Parameters.AddWithValue("itemDesc", row.Cells["colItem"].Value);
                    command.Parameters.AddWithValue("notes", row.Cells["colNotes"].Value);
                    command.Parameters.AddWithValue("complete", row.Cells["colComplete"].Value);
                    // A missing price is stored as a database null.
                    command.Parameters.AddWithValue("price", price.HasValue ? (object)price : DBNull.Value);
                    command.Parameters.AddWithValue("mvrState", row.Cells["colMvrState"].Value);
                    command.Parameters.AddWithValue("itemId", row.Cells["colItemId"].Value);
                    if (itemId == 0)
                    {
                        command.CommandText = @"
                        INSERT INTO CustomerContactTask (ContactID,TaskID,Qty,Category,ItemDesc,Notes,Complete,Price,MVRState, ItemId)
                        VALUES (@contactId,@taskId,@qty,@category,@itemDesc,@notes,@complete,@price,@mvrState, @itemId);
                        SELECT @@IDENTITY;";
                        row.Cells["colId"].Value = command.ExecuteScalar();
                    }
                    else
                    {
                        command.CommandText = @"
                        UPDATE CustomerContactTask SET ContactID=@contactId,TaskID=@taskId,Qty=@qty,Category=@category,ItemDesc=@itemDesc,
                            Notes=@notes,Complete=@complete,Price=@price,MVRState=@mvrState,ItemId=@itemId
                        WHERE ID=@id;";
                        command.ExecuteNonQuery();
                    }
                }

                // Deletions run after the inserts and updates. The list is cleared afterwards so
                // the next save does not repeat them.
                foreach (var itemId in tabTaskInfo_Contents._taskDeletions)
                {
                    var command = new SqlCommand("DELETE FROM CustomerContactTask WHERE ID=@id", connection);
                    command.Parameters.AddWithValue("id", itemId);
                    command.ExecuteNonQuery();
                }

                tabTaskInfo_Contents._taskDeletions.Clear();
            }

            // Keeps the picker's date and takes the hour and minute from the saved contact's
            // times, dropping the seconds. With a check on day D and a contact from 09:15 to
            // 10:40, the scheduled contact runs from 09:15 to 10:40 on D.
            if (tabContactInfo_Contents.chkComplianceScheduled.Checked)
            {
                var day = tabContactInfo_Contents.dtComplianceCheck.Value;
                day = new DateTime(day.Year, day.Month, day.Day);
                var contact = new Logic.CustomerContact();
                contact.contractID = _contact.contractID;
                contact.employeeID = _contact.employeeID;
                contact.startTime = day.AddHours(_contact.startTime.Hour).AddMinutes(_contact.startTime.Minute);
                contact.endTime = day.AddHours(_contact.endTime.Hour).AddMinutes(_contact.endTime.Minute);
                contact.travelTime = 0.0d;
                contact.contactTypeID = 7; // Compliance check
                contact.shortDescription = "SCHEDULED";
                contact.description = "SCHEDULED";
                contact.location = "";
                contact.status = "Open";
                contact.Save();
            }
        }

        #endregion

        /// <summary>
        /// Receives the billing tab's taskUpdates set after a save.
        /// </summary>
        public delegate void OnChangeDelegate(HashSet<string> UpdatedCategories);
    }
}
