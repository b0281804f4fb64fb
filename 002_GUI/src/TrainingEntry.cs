/*
 * Form logic for entering or editing one training record, paired with the designer layout that
 * wires the buttons, check boxes, date picker and combo boxes to these handlers. The constructor
 * fills the topic list, applies permissions and creates the save monitor. LoadById or LoadNew must
 * run before New or Save can be used, because both handlers read _training. _FillData copies the
 * record into the controls and _GetUserEdits copies them back. Saving validates, skips unchanged
 * existing records, then saves, reloads and calls onChange.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using static Logic.DateExtensions;

namespace GUI
{
	public partial class TrainingEntry
	{
		/// <summary>
		/// Static, so every TrainingEntry instance shares these; _FillData overwrites them with
		/// whichever record was loaded last.
		/// </summary>
		public static long _ContractId, _TrainingId;

		private Logic.Training _training;
		private SaveMonitor _monitor;

		public TrainingEntry() : base()
		{
			InitializeComponent();
			// Item 0 is a blank entry with key 0, and the validation code treats SelectedIndex 0
			// as no topic chosen.
			ddlTrainingTopic.Items.AddRange(new[] { new ListItem("", 0) }.Concat(Logic.TrainingTopic.List().Select(topic => new ListItem(topic.Value, topic.Key))).ToArray());
			UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc());
			_monitor = new SaveMonitor(this, null);
		}

		public delegate void OnChangeDelegate();
		private OnChangeDelegate _onChange;
		public OnChangeDelegate onChange
		{
			get { return this._onChange; }
			set { this._onChange = value; }
		}

		private void btnExit_Click(object sender, System.EventArgs e)
		{
			Close();
		}

		private void btnNew_Click(object sender, System.EventArgs e)
		{
			// The new record keeps the current contract; this throws if nothing has been loaded
			// yet, since _training is still null.
			LoadNew(_training.contractID);
		}

		private void btnSave_Click(object sender, System.EventArgs e)
		{
			if (!_Validate())
				return;
			try
			{
				_GetUserEdits();
				// An existing record (id > 0) is compared with a fresh copy loaded by the same id,
				// and nothing is written when they match; records with id 0 or less always save.
				if (_training.id > 0 && Logic.ObjectExtensions.IsEqualTo(_training, new Logic.Training(_training.id)))
					My.MyProject.Forms.MessageInformation.ShowDialog("Unsaved", "There are no changes to save.");
				else
				{
					_training.Save(Logic.User.current.username);
					_monitor.SignalSave(btnSave);
					// Reloading shows the stored id and entered/edited stamps, and LoadById
					// re-enables New.
					LoadById(_training.id);
					if (onChange != null)
						onChange();
				}
			}
			catch (Exception ex)
			{
				this.HandleException("Error saving training.", ex);
			}
		}

		private void chkExpires_CheckedChanged(object sender, System.EventArgs e)
		{
			dtExpires.Enabled = chkExpires.Checked;
			// The default expiry is three years on: from today when the training date is past the
			// fixed cutoff, otherwise from the training date.
			if (chkExpires.Checked)
				if (DateTime.Compare(dtTraining.Value, new DateTime(3154334400000000000L)) > 0)
					dtExpires.Value = Microsoft.VisualBasic.DateAndTime.Today.AddYears(3);
				else
				{
					dtExpires.Value = dtTraining.Value.AddYears(3);
				}
		}

		private void chkTrainingQuiz_CheckedChanged()
		{
			dtTrainingQuiz.Enabled = chkTrainingQuiz.Checked;
			if (chkTrainingQuiz.Checked)
				dtTrainingQuiz.Value = Microsoft.VisualBasic.DateAndTime.Today;
		}

		private void ddlDriver_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			txtDriverName.Text = ddlDriver.Text;
		}

		private void ddlTrainingTopic_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			this.validator.SetError(ddlTrainingTopic, ddlTrainingTopic.SelectedIndex != 0 ? null : "required");
			btnSave.Enabled = !this.validator.HasErrors();
		}

		/// <summary>
		/// While Expires is checked, any training date change resets the expiry to three years
		/// later, overwriting a hand-set expiry.
		/// </summary>
		private void dtTraining_()
		{
			if (chkExpires.Checked)
				dtExpires.Value = dtTraining.Value.AddYears(3);
		}

		private void txtDriver_TextChanged(object sender, System.EventArgs e)
		{
			// The employee name is only required, and only checked here, in the isOBDAVIO
			// configuration.
			if (!Logic.CompanySettings.LoadCached().isOBDAVIO)
				return;
			this.validator.SetError(txtDriverName, txtDriverName.Text.Length == 0 ? "required" : null);
			btnSave.Enabled = !this.validator.HasErrors();
		}

		public void LoadById(int trainingId)
		{
			_training = new Logic.Training(trainingId);
			_FillData();
			btnNew.Enabled = true;
		}

		public void LoadNew(int contractId)
		{
			_training = new Logic.Training();
			_training.contractID = contractId;
			_FillData();
			btnNew.Enabled = false;
		}

		public void UpdatePerPermissions(Func<string, bool> permFunc)
		{
			// Without the permission the window closes as soon as it is shown.
			if (!permFunc("Training Entry/Edit"))
			{
				// The constructor calls this before the window handle exists, so closing is
				// deferred to the Shown event.
				if (IsHandleCreated) Close(); else Shown += (s, e) => Close();
			}
			else
			{
				if (!Logic.CompanySettings.LoadCached().isOBDAVIO)
				{
					lblDriverName.Visible = false;
					txtDriverName.Visible = false;
					lblSpecificTopic.Visible = false;
					txtSpecificTopic.Visible = false;
					// Hiding the two rows frees the gap between Expires and Notes, 52 px in the
					// designer layout. Order matters below: each control takes the Top of one that
					// has not been moved yet, so topic goes up one row while date and expiry go up
					// two.
					int verticalShift = txtNotes.Top - dtExpires.Top;
					txtNotes.Top = dtExpires.Top;
					lblNotes.Top = chkExpires.Top;
					chkTrainingQuiz.Top = lblTrainingDate.Top;
					dtTrainingQuiz.Top = dtTraining.Top;
					lblTrainingDate.Top = lblTrainingTopic.Top;
					dtTraining.Top = ddlTrainingTopic.Top;
					chkExpires.Top = txtSpecificTopic.Top;
					dtExpires.Top = txtSpecificTopic.Top;
					lblTrainingTopic.Top = lblDriverName.Top;
					ddlTrainingTopic.Top = txtDriverName.Top;
					MinimumSize = new System.Drawing.Size(MinimumSize.Width, MinimumSize.Height - verticalShift);
					Height = Height - verticalShift;
					// The notes box then grows down to 6 px above the Entered box.
					txtNotes.Height = txtEntered.Top - 6 - txtNotes.Top;
				}
			}
		}

		private void _FillData()
		{
			ddlDriver.Items.Clear();
			// The driver list depends on the contract, so it is rebuilt on every load; the first
			// item is blank with key 0.
			ddlDriver.Items.AddRange(new[] { new ListItem("", 0) }.Concat(Logic.Driver.ListForContract(_training.contractID).Select(driver => new ListItem(driver.Value, driver.Key))).ToArray());
			var training = _training;
			_ContractId = training.contractID;
			_TrainingId = training.id;
			txtTrainingId.Text = training.id.ToString();
			txtContractId.Text = training.contractID.ToString();
			ddlDriver.SelectId(training.driverID, true);
			txtDriverName.Text = training.driverName;
			ddlTrainingTopic.SelectId(training.topicID, true);
			txtSpecificTopic.Text = training.specificTopic;
			dtTraining.Value = training.trainingDate.Clip();
			chkExpires.Checked = training.expires;
			dtExpires.Value = training.expireDate.Clip();
			chkTrainingQuiz.Checked = training.trainingQuiz;
			dtTrainingQuiz.Value = training.trainingQuizDate.Clip();
			txtNotes.Text = training.notes;
			txtEntered.Text = training.enteredBy + " - " + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(training.enteredDate);
			txtEdited.Text = training.editedBy + " - " + Microsoft.VisualBasic.CompilerServices.Conversions.ToString(training.editedDate);
		}

		private void _GetUserEdits()
		{
			var training = _training;
			// Mirrors _FillData field by field, with Unclip reversing the Clip applied on load.
			training.driverID = ddlDriver.SelectedId();
			training.driverName = txtDriverName.Text;
			training.topicID = ddlTrainingTopic.SelectedId();
			training.specificTopic = txtSpecificTopic.Text;
			training.trainingDate = dtTraining.Value.Unclip();
			training.expireDate = dtExpires.Value.Unclip();
			training.expires = chkExpires.Checked;
			training.trainingQuiz = chkTrainingQuiz.Checked;
			training.trainingQuizDate = dtTrainingQuiz.Value.Unclip();
			training.notes = txtNotes.Text;
		}

		private bool _Validate()
		{
			// Clearing first drops errors left over from an earlier attempt.
			this.validator.Clear();
			var companySettings = Logic.CompanySettings.LoadCached();
			if (ddlTrainingTopic.SelectedIndex == 0)
				this.validator.SetError(ddlTrainingTopic, "required");
			// The employee name is required only in the isOBDAVIO configuration, matching the
			// text-changed check.
			if (txtDriverName.Text.Length == 0 & companySettings.isOBDAVIO)
				this.validator.SetError(txtDriverName, "required");
			// Save stays disabled until a change handler clears the error and re-enables it.
			btnSave.Enabled = !this.validator.HasErrors();
			return !this.validator.HasErrors();
		}
	}
}
