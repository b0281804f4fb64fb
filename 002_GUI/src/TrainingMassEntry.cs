/*
 * Lets the user pick a service contract, check some of its drivers and enter one training topic,
 * date and notes, then inserts one Training row per checked driver with a single multi-row INSERT
 * run through a thread pool. The constructor assigns the designer-generated event properties,
 * whose setters subscribe this form to the static driver, contract and topic data events so the
 * lists stay current; FormClosing unsubscribes them. Validator errors on the driver list and both
 * combo boxes gate the Process button, and each selection handler recomputes its own error. When a
 * run ends, a success dialog appears unless the pool's error callback fired during it.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic.CompilerServices;
using GUI.My;
using static GUI.ComboBoxExtensions;
using static GUI.ControlExtensions;
using static GUI.CheckedListBoxExtensions;


namespace GUI
{
	public partial class TrainingMassEntry
	{
		private Logic.ThreadPool _threadPool;
		/// <summary>
		/// Set by onError and read and cleared by onNotBusy, so it suppresses the success dialog
		/// for one run only.
		/// </summary>
		private bool _runFailed;

		public TrainingMassEntry()
		{
		    Load += Me_Load;
		    FormClosing += Me_FormClosing;
		    // The setters of these properties attach the Creation, Deletion and Update handlers to
		    // static events; the instances themselves only mark whether handlers are attached.
		    _eventsD = new Driver.DataEventing();
		    _eventsSC = new ServiceContract.DataEventing();
		    _eventsTT = new TrainingTopic.DataEventing();

		    _threadPool = new Logic.ThreadPool(this);

		    // Must run before the Items calls below, because the controls are created here and
		    // assigning them also wires their event handlers.
		    InitializeComponent();

		    // On error the success dialog is skipped for that run, so a
		    // failed run shows only the error and not "Update Complete".
		    _threadPool.onError = delegate (Exception ex)
		    {
		        _runFailed = true;
		        BeginInvoke((MethodInvoker)delegate { this.HandleException("Error updating.", ex); });
		    };
		    _threadPool.onNotBusy = delegate
		    {
		        // The default idle handling runs first; the success dialog is then skipped, and
		        // the flag reset, when this run failed.
		        _threadPool.onNotBusy_Default();
		        if (_runFailed)
		        {
		            _runFailed = false;
		            return;
		        }
		        BeginInvoke((MethodInvoker)delegate
		        {
		            MyProject.Forms.MessageSuccess.ShowDialog("Update Complete", "Update Completed.");
		        });
		    };


		    // Populate contracts
		    ddlContract.Items.AddRange(new ListItem[] { new() }
		        .Concat(ServiceContract.ListAll().Select(contract => new ListItem(contract.Value, contract.Key))).ToArray());
		    // The blank item at index 0 in both combo boxes stands for no selection; the
		    // SelectedIndexChanged handlers treat index 0 as a "required" error.
		    ddlTrainingTopic.Items.AddRange(new ListItem[] { new("", 0) }
		        .Concat(TrainingTopic.List().Select(topic => new ListItem(topic.Value, topic.Key))).ToArray());

		    // Calling Close here, inside the constructor, is how a user without this permission is
		    // kept from using the form.
		    UpdatePerPermissions(User.current.GeneratePermissionFunc());
		}


		private void _eventsD_Creation(int id, string name, int contractId)
		{
		    // Drivers on contracts other than the one selected are ignored, so the list only ever
		    // shows the current contract's drivers.
		    if (contractId == ComboBoxExtensions.SelectedId(ddlContract))
		        clbDrivers.AddItem(id, name);
		}


		private void _eventsD_Deletion(int id)
		{
		    // Deletion carries no contract id, so the id is removed whether or not it is listed.
		    clbDrivers.RemoveId(id);
		}


		private void _eventsD_Update(int id, string name, int contractId)
		{
		    if (contractId == ComboBoxExtensions.SelectedId(ddlContract))
		        clbDrivers.UpdateItem(id, name);
		}


		private void _eventsSC_Creation(int id, string name, bool isActive)
		{
		    ddlContract.AddItem(id, name);
		}


		private void _eventsSC_Deletion(int id)
		{
		    ddlContract.RemoveId(id);
		}


		private void _eventsSC_Update(int id, string name, bool isActive)
		{
		    ddlContract.UpdateItem(id, name);
		}


		private void _eventsTT_Creation(int id, string name)
		{
		    ddlTrainingTopic.AddItem(id, name);
		}


		private void _eventsTT_Deletion(int id)
		{
		    ddlTrainingTopic.RemoveId(id);
		}


		private void _eventsTT_Update(int id, string name)
		{
		    ddlTrainingTopic.UpdateItem(id, name);
		}


		#region Form controls and events

		private void Me_FormClosing(object sender, EventArgs e)
		{
		    // This form will still listen to events until it is closed. If multiple forms are open, this generates multiple messageboxes.
		    Logic.Driver.DataEventing.Creation -= _eventsD_Creation;
		    Logic.Driver.DataEventing.Deletion -= _eventsD_Deletion;
		    Logic.Driver.DataEventing.Update -= _eventsD_Update;
		    Logic.ServiceContract.DataEventing.Creation -= _eventsSC_Creation;
		    Logic.ServiceContract.DataEventing.Deletion -= _eventsSC_Deletion;
		    Logic.ServiceContract.DataEventing.Update -= _eventsSC_Update;
		    Logic.TrainingTopic.DataEventing.Creation -= _eventsTT_Creation;
		    Logic.TrainingTopic.DataEventing.Deletion -= _eventsTT_Deletion;
		    Logic.TrainingTopic.DataEventing.Update -= _eventsTT_Update;

		    // The pool is detached only while it still has work, passing this form's label.
		    if (_threadPool.IsBusy())
		        _threadPool.Detach("Training Mass Entry");
		}


		private void Me_Load(object sender, EventArgs e)
		{
		    // All three required controls start in error, so Process, disabled in the designer,
		    // stays off until each has a value.
		    validator.SetError(clbDrivers, "required");
		    validator.SetError(ddlContract, "required");
		    validator.SetError(ddlTrainingTopic, "required");
		}


		private void btnExit_Click(object sender, EventArgs e)
		{
		    Close();
		}


		private void btnProcess_Click(object sender, EventArgs e)
		{
		    // This check runs again here even though the button is only enabled when there are no
		    // errors.
		    if (validator.HasErrors())
		        return;

		    try
		    {
		        _Process();
		    }
		    catch (Exception ex)
		    {
		        this.HandleException("Error processing trainings.", ex);
		    }
		}


		private void btnSelectAll_Click(object sender, EventArgs e)
		{
		    // Each SetItemChecked raises ItemCheck, so the driver validation is queued once per
		    // item.
		    for (int i = 0, loopTo = clbDrivers.Items.Count - 1; i <= loopTo; i++)
		        clbDrivers.SetItemChecked(i, true);
		}


		private void btnSelectNone_Click(object sender, EventArgs e)
		{
		    for (int i = 0, loopTo = clbDrivers.Items.Count - 1; i <= loopTo; i++)
		        clbDrivers.SetItemChecked(i, false);
		}


		private void clbDrivers_ItemCheck(object sender, ItemCheckEventArgs e)
		{
		    // Use BeginInvoke to defer this code to happen after check.
		    BeginInvoke((MethodInvoker)delegate
		    {
		        // Zero checked drivers sets "required"; passing null clears the error.
		        validator.SetError(clbDrivers, clbDrivers.CheckedIndices.Count == 0 ? "required" : null);
		        btnProcess.Enabled = !validator.HasErrors();
		    });
		}


		private void ddlContract_SelectedIndexChanged(object sender, EventArgs e)
		{
		    try
		    {
		        // A new contract empties the driver list, so its error is reset to "required"
		        // before the new contract's drivers are loaded.
		        clbDrivers.Items.Clear();
		        validator.SetError(clbDrivers, "required");
		        clbDrivers.Items.AddRange(Driver.ListForContract(ComboBoxExtensions.SelectedId(ddlContract)).Select(driver => new ListItem(driver.Value, driver.Key)).ToArray());

		        validator.SetError(ddlContract, ddlContract.SelectedIndex == 0 ? "required" : null);
		        btnProcess.Enabled = !validator.HasErrors();
		    }
		    catch (Exception ex)
		    {
		        // Any failure while loading drivers closes the whole form.
		        this.HandleException("Error opening Training Mass Entry.", ex);
		        Close();
		    }
		}

		private void ddlTrainingTopic_SelectedIndexChanged(object sender, EventArgs e)
		{
		    validator.SetError(ddlTrainingTopic, ddlTrainingTopic.SelectedIndex == 0 ? "required" : null);
		    btnProcess.Enabled = !validator.HasErrors();
		}


		#endregion

		public void UpdatePerPermissions(Func<string, bool> permFunc)
		{
		    if (!permFunc("Training Mass Entry"))
		    { Close(); return; } // Even if only process is disabled, the rest of the page is useless so just close down.
		}


		private void _Process()
		{
		    // Every input is read here, before Enqueue, so the queued delegate uses the values as
		    // they were when Process was clicked.
		    var isOBDAVIO = CompanySettings.LoadCached().isOBDAVIO;
		    int contractId = ComboBoxExtensions.SelectedId(ddlContract);
		    int topicId = ComboBoxExtensions.SelectedId(ddlTrainingTopic);
		    DateTime trainingDate = dtTraining.Value;
		    string notes = txtNotes.Text;
		    string specTopic = txtSpecificTopic.Text;
		    string modifiedBy = User.current.username;
		    var driverIds = CheckedListBoxExtensions.SelectedIds(clbDrivers);
		    // The SpecificTopic column is written only when isOBDAVIO is set. The column list here and
		    // valueFormat below must keep the same order and count.
		    string query = isOBDAVIO
		        ? "INSERT INTO Training (ContractID, DriverID, TopicID, TrainingDate, Notes, SpecificTopic, EnteredDate, EnteredBy, EditedDate, EditedBy) VALUES @values;"
		        : "INSERT INTO Training (ContractID, DriverID, TopicID, TrainingDate, Notes, EnteredDate, EnteredBy, EditedDate, EditedBy) VALUES @values;";

		    _threadPool.Enqueue(delegate
		    {
		        using (var conn = new SqlConnection(Database.ConnectionString))
		        {
		            conn.Open();

		            using (var cmd = new SqlCommand("", conn))
		            {
		                // Every row tuple refers to these same named parameters; specificTopic is
		                // added even when the chosen format does not use it.
		                cmd.Parameters.AddWithValue("contractId", contractId);
		                cmd.Parameters.AddWithValue("topicId", topicId);
		                cmd.Parameters.AddWithValue("trainingDate", trainingDate);
		                cmd.Parameters.AddWithValue("notes", notes);
		                cmd.Parameters.AddWithValue("specificTopic", specTopic);
		                cmd.Parameters.AddWithValue("modifiedBy", modifiedBy);

		                string valueFormat = isOBDAVIO ? "(@contractId, @driverId, @topicId, @trainingDate, @notes, @specificTopic, GETDATE(), @modifiedBy, GETDATE(), @modifiedBy)" : "(@contractId, @driverId, @topicId, @trainingDate, @notes, GETDATE(), @modifiedBy, GETDATE(), @modifiedBy)";
		                // Each driver id is written into a copy of the format, so ids 4 and 9 give
		                // "(@contractId, 4, ...),(@contractId, 9, ...)" for one INSERT; the
		                // required error on the driver list keeps the id list from being empty.
		                string values = string.Join(",", driverIds.Select(driverId => valueFormat.Replace("@driverId", driverId.ToString())));

		                // This seems to be the only (and a very limited) way to do this.
		                cmd.CommandText = query.Replace("@values", values);

		                cmd.ExecuteNonQuery();
		            }
		        }

		        // Runs only after ExecuteNonQuery returns, and raises one event for the contract
		        // rather than one per inserted driver.
		        Invoke((MethodInvoker)delegate { Training.DataEventing.RaiseMassCreationEvent(contractId); });
		    });


		    // StartAll begins the queued insert; the outcome is reported through the onError and
		    // onNotBusy callbacks set in the constructor.
		    _threadPool.StartAll();
		}
	}
}
