/*
 * Shows an 18-step new-contract setup checklist on screen and writes the edited steps back to a
 * Logic.NewContractSetupCheckList. Initialize fills each step's staff combo from the employee
 * list, and SetValues loads a contract's checklist into the check boxes, N/A boxes, comment boxes
 * and "by" boxes. The CheckedChanged and SelectedIndexChanged handlers add the step id of anything
 * that changes to _pendingUpdates. GetUserEdits reads the current control state for each queued id
 * through the _Get* switch methods and hands it to the checklist, and btnSave_Click_1 builds a
 * checklist, applies those edits and saves it. Step ids tie it all together: the digits at the end
 * of a chk or chkNA name are parsed as the id, while txt, txtBy and the combos are tied to ids by
 * hand in the switches.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
	public partial class ServiceContractEntry_NewContractSetup_OBDAVIO
	{
		/// <summary>
		/// Contract from the last SetValues call; only its id is read here, to decide whether the
		/// control is enabled.
		/// </summary>
		private Logic.ServiceContract _contract;
		/// <summary>
		/// Step ids (1 to 18) touched since the last SetValues or GetUserEdits. An id is appended
		/// on every event, so one id can appear many times, and GetUserEdits then sends the same
		/// current values once per entry.
		/// </summary>
		private List<int> _pendingUpdates;

		public ServiceContractEntry_NewContractSetup_OBDAVIO()
		{
			Load += ServiceContractEntry_NewContractSetup_OBDAVIO_Load;
		    // Created before InitializeComponent so the list exists before any control event that
		    // queues an id can run.
		    _pendingUpdates = new List<int>();
			InitializeComponent();
		}


		/// <summary>
		/// Values are read from the controls when this runs, not when the events fired: if step 7
		/// was ticked and then unticked, 7 is queued twice and UpdateItem receives complete = false
		/// both times.
		/// </summary>
		public void GetUserEdits(Logic.NewContractSetupCheckList Checklist)
		{
			foreach (var titleId in _pendingUpdates)
			{
				var itemComplete = _GetCompleted(titleId);
				var itemComment = _GetComments(titleId);
				var itemStaffID = _GetStaffID(titleId);
				// _GetNA reports false for steps that have no N/A box.
				var itemNA = _GetNA(titleId);
				Checklist.UpdateItem(titleId, itemComplete, itemComment, itemStaffID,itemNA);
			}

			// Once cleared, these edits are not queued again until a control changes, even if the
			// caller's save later fails.
			_pendingUpdates.Clear();
		}

		/// <summary>
		/// The employee lookup runs on the caller's thread, and only the combo filling is
		/// marshalled with Invoke, which needs the control's handle to exist and waits for the UI
		/// thread to finish. Items are appended, not replaced, so a second call would list every
		/// employee twice.
		/// </summary>
		public void Initialize(Logic.ThreadPool threadPool)
		{
			// The leading empty ListItem gives each combo a blank first entry; each employee
			// becomes new ListItem(mgr.Value, mgr.Key).
			var sorted = new ListItem[] { new ListItem() }.Concat(Logic.Employee.ListOBDAVIOEmployees().Select(mgr => new ListItem(mgr.Value, mgr.Key))).ToArray();
			Invoke((MethodInvoker)delegate
			{
				// Each combo receives its own array from ToArray, built from the same sequence.
				ddlCopyOfSignedContract.Items.AddRange(sorted.ToArray());
				ddlElectronicFile.Items.AddRange(sorted.ToArray());
				ddlScannedSignedCopy.Items.AddRange(sorted.ToArray());
				ddlFormsAndTemplates.Items.AddRange(sorted.ToArray());
				ddlClientConverted.Items.AddRange(sorted.ToArray());
				ddlChangeContractDate.Items.AddRange(sorted.ToArray());
				ddlAddSpecialistLoad.Items.AddRange(sorted.ToArray());
				ddlClassEntered.Items.AddRange(sorted.ToArray());
				ddlMonthlyBill.Items.AddRange(sorted.ToArray());
				ddlSetupFeeChanged.Items.AddRange(sorted.ToArray());
				ddlSetupInitialVisit.Items.AddRange(sorted.ToArray());
				ddlVerifyDAPool.Items.AddRange(sorted.ToArray());
				ddlNewClientWelcomeLetter.Items.AddRange(sorted.ToArray());
				ddlReferralFee.Items.AddRange(sorted.ToArray());
				ddlClientGivenAccess.Items.AddRange(sorted.ToArray());
				ddlClientSetupQB.Items.AddRange(sorted.ToArray());
				ddlCCFile.Items.AddRange(sorted.ToArray());
				ddlOBDAVIOStaffSalesComm.Items.AddRange(sorted.ToArray());
			});
		}


		/// <summary>
		/// Resets every control, then restores from contract.checklistNewContractSetup in three
		/// passes: check boxes, then comment and "by" text, then staff combos. Setting Checked and
		/// SelectedIndex here raises the same handlers a user's clicks would, which is why the
		/// passes come in this order and the pending list is cleared at the end.
		/// </summary>
		public void SetValues(Logic.ServiceContract contract)
		{
			_contract = contract;
			// An id of -1 marks an unsaved contract; the whole control is disabled for it, but it
			// is still filled below.
			bool isNew = _contract.id == -1;
			Enabled = !isNew;
			var checklist = contract.checklistNewContractSetup;
			// Setting Checked to the value it already has raises no CheckedChanged, so only boxes
			// left ticked by the previous contract fire here. Unticking a chkNA box runs
			// chkNA_CheckedChanged, which enables that step's check box and combo again.
			chk1.Checked = false;
			chk2.Checked = false;
			chk3.Checked = false;
			chk4.Checked = false;
			chk5.Checked = false;
			chk6.Checked = false;
			chk7.Checked = false;
			chk8.Checked = false;
			chk9.Checked = false;
			chk10.Checked = false;
			chk11.Checked = false;
			chk12.Checked = false;
			chk13.Checked = false;
			chk14.Checked = false;
			chk15.Checked = false;
			chk16.Checked = false;
			chk17.Checked = false;
			chk18.Checked = false;
			chkNA3.Checked = false;
			chkNA6.Checked = false;
			chkNA7.Checked = false;
			chkNA8.Checked = false;
			chkNA9.Checked = false;
			chkNA10.Checked = false;
			chkNA11.Checked = false;
			chkNA13.Checked = false;
			chkNA14.Checked = false;
			chkNA16.Checked = false;
			chkNA17.Checked = false;
			chkNA18.Checked = false;

            // Setting -1 clears the selection; any combo that had one raises SelectedIndexChanged
            // and queues its step.
            ddlCopyOfSignedContract.SelectedIndex = -1;
            ddlElectronicFile.SelectedIndex = -1;
            ddlScannedSignedCopy.SelectedIndex = -1;
            ddlFormsAndTemplates.SelectedIndex = -1;
            ddlClientConverted.SelectedIndex = -1;
			ddlChangeContractDate.SelectedIndex = -1;
			ddlAddSpecialistLoad.SelectedIndex = -1;
			ddlClassEntered.SelectedIndex = -1;
			ddlMonthlyBill.SelectedIndex = -1;
			ddlSetupFeeChanged.SelectedIndex = -1;
			ddlSetupInitialVisit.SelectedIndex = -1;
			ddlVerifyDAPool.SelectedIndex = -1;
			ddlNewClientWelcomeLetter.SelectedIndex = -1;
			ddlReferralFee.SelectedIndex = -1;
			ddlClientGivenAccess.SelectedIndex = -1;
			ddlClientSetupQB.SelectedIndex = -1;
			ddlCCFile.SelectedIndex = -1;
			ddlOBDAVIOStaffSalesComm.SelectedIndex = -1;

			// A step with no stored item keeps the cleared state from above.
			if (checklist.HasItem(1))
			{
				var item = checklist.GetItem(1);
				chk1.Checked = item.complete;
			}

			if (checklist.HasItem(2))
			{
				var item = checklist.GetItem(2);
				chk2.Checked = item.complete;
			}

			if (checklist.HasItem(3))
			{
				var item = checklist.GetItem(3);
				chk3.Checked = item.complete;
				// Ticking chkNA3 runs chkNA_CheckedChanged, which unticks chk3 and disables chk3
				// and ddlScannedSignedCopy. A stored item with both complete and NA set therefore
				// shows as N/A only; the same holds for every step that has an N/A box.
				chkNA3.Checked = item.NA;
			}

			if (checklist.HasItem(4))
			{
				var item = checklist.GetItem(4);
				chk4.Checked = item.complete;
			}

			if (checklist.HasItem(5))
			{
				var item = checklist.GetItem(5);
				chk5.Checked = item.complete;
			}

			if (checklist.HasItem(6))
			{
				var item = checklist.GetItem(6);
				chk6.Checked = item.complete;
				chkNA6.Checked = item.NA;
			}

			if (checklist.HasItem(7))
			{
				var item = checklist.GetItem(7);
				chk7.Checked = item.complete;
				chkNA7.Checked = item.NA;
			}

			if (checklist.HasItem(8))
			{
				var item = checklist.GetItem(8);
				chk8.Checked = item.complete;
				chkNA8.Checked = item.NA;
			}

			if (checklist.HasItem(9))
			{
				var item = checklist.GetItem(9);
				chk9.Checked = item.complete;
				chkNA9.Checked = item.NA;
			}

			if (checklist.HasItem(10))
			{
				var item = checklist.GetItem(10);
				chk10.Checked = item.complete;
				chkNA10.Checked = item.NA;
			}

			if (checklist.HasItem(11))
			{
				var item = checklist.GetItem(11);
				chk11.Checked = item.complete;
				chkNA11.Checked = item.NA;
			}

			if (checklist.HasItem(12))
			{
				var item = checklist.GetItem(12);
				chk12.Checked = item.complete;
			}

			if (checklist.HasItem(13))
			{
				var item = checklist.GetItem(13);
				chk13.Checked = item.complete;
				chkNA13.Checked = item.NA;
			}

			if (checklist.HasItem(14))
			{
				var item = checklist.GetItem(14);
				chk14.Checked = item.complete;
				chkNA14.Checked = item.NA;
			}

			if (checklist.HasItem(15))
			{
				var item = checklist.GetItem(15);
				chk15.Checked = item.complete;
			}

			if (checklist.HasItem(16))
			{
				var item = checklist.GetItem(16);
				chk16.Checked = item.complete;
				chkNA16.Checked = item.NA;
			}

			if (checklist.HasItem(17))
			{
				var item = checklist.GetItem(17);
				chk17.Checked = item.complete;
				chkNA17.Checked = item.NA;
			}

			if (checklist.HasItem(18))
			{
				var item = checklist.GetItem(18);
				chk18.Checked = item.complete;
				chkNA18.Checked = item.NA;
			}

			// super icky UI code here, but I like clearly labeling everything a bit...
			txt1.Text = "";
			txt2.Text = "";
			txt3.Text = "";
			txt4.Text = "";
			txt5.Text = "";
			txt6.Text = "";
			txt7.Text = "";
			txt8.Text = "";
			txt9.Text = "";
			txt10.Text = "";
			txt11.Text = "";
			txt12.Text = "";
			txt13.Text = "";
			txt14.Text = "";
			txt15.Text = "";
			txt16.Text = "";
			txt17.Text = "";
			txt18.Text = "";
			// Clears the "username - Now" text that chk_CheckedChanged wrote into these boxes when
			// the restore pass ticked stored steps.
			txtBy1.Text = "";
			txtBy2.Text = "";
			txtBy3.Text = "";
			txtBy4.Text = "";
			txtBy5.Text = "";
			txtBy6.Text = "";
			txtBy7.Text = "";
			txtBy8.Text = "";
			txtBy9.Text = "";
			txtBy10.Text = "";
			txtBy11.Text = "";
			txtBy12.Text = "";
			txtBy13.Text = "";
			txtBy14.Text = "";
			txtBy15.Text = "";
			txtBy16.Text = "";
			txtBy17.Text = "";
			txtBy18.Text = "";

			// Restored ticks made their comment boxes editable through chk_CheckedChanged; this
			// locks all of them again, so a loaded step's comment can be edited only after its box
			// is toggled.
			txt1.ReadOnly = true;
			txt2.ReadOnly = true;
			txt3.ReadOnly = true;
			txt4.ReadOnly = true;
			txt5.ReadOnly = true;
			txt6.ReadOnly = true;
			txt7.ReadOnly = true;
			txt8.ReadOnly = true;
			txt9.ReadOnly = true;
			txt10.ReadOnly = true;
			txt11.ReadOnly = true;
			txt12.ReadOnly = true;
			txt13.ReadOnly = true;
			txt14.ReadOnly = true;
			txt15.ReadOnly = true;
			txt16.ReadOnly = true;
			txt17.ReadOnly = true;
			txt18.ReadOnly = true;

			// GetItem is reached only when the box is ticked, and only the restore pass above can
			// tick it, after HasItem returned true. Example: a completedBy name and a stored date
			// give "name - date", with the date formatted by Conversions.ToString.
			if (chk1.Checked)
			{
				var item = checklist.GetItem(1);
				txt1.Text = item.comments;
				txtBy1.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk2.Checked)
			{
				var item = checklist.GetItem(2);
				txt2.Text = item.comments;
				txtBy2.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			// Steps that have an N/A box also show their comment and "by" line when only N/A is
			// set; the non-short-circuit | gives the same result as || here.
			if (chk3.Checked | chkNA3.Checked)
			{
				var item = checklist.GetItem(3);
				txt3.Text = item.comments;
				txtBy3.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk4.Checked)
			{
				var item = checklist.GetItem(4);
				txt4.Text = item.comments;
				txtBy4.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk5.Checked)
			{
				var item = checklist.GetItem(5);
				txt5.Text = item.comments;
				txtBy5.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk6.Checked | chkNA6.Checked)
			{
				var item = checklist.GetItem(6);
				txt6.Text = item.comments;
				txtBy6.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk7.Checked | chkNA7.Checked)
			{
				var item = checklist.GetItem(7);
				txt7.Text = item.comments;
				txtBy7.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk8.Checked | chkNA8.Checked)
			{
				var item = checklist.GetItem(8);
				txt8.Text = item.comments;
				txtBy8.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk9.Checked | chkNA9.Checked)
			{
				var item = checklist.GetItem(9);
				txt9.Text = item.comments;
				txtBy9.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk10.Checked | chkNA10.Checked)
			{
				var item = checklist.GetItem(10);
				txt10.Text = item.comments;
				txtBy10.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk11.Checked | chkNA11.Checked)
			{
				var item = checklist.GetItem(11);
				txt11.Text = item.comments;
				txtBy11.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk12.Checked)
			{
				var item = checklist.GetItem(12);
				txt12.Text = item.comments;
				txtBy12.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk13.Checked | chkNA13.Checked)
			{
				var item = checklist.GetItem(13);
				txt13.Text = item.comments;
				txtBy13.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk14.Checked | chkNA14.Checked)
			{
				var item = checklist.GetItem(14);
				txt14.Text = item.comments;
				txtBy14.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk15.Checked)
			{
				var item = checklist.GetItem(15);
				txt15.Text = item.comments;
				txtBy15.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk16.Checked | chkNA16.Checked)
			{
				var item = checklist.GetItem(16);
				txt16.Text = item.comments;
				txtBy16.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk17.Checked | chkNA17.Checked)
			{
				var item = checklist.GetItem(17);
				txt17.Text = item.comments;
				txtBy17.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			if (chk18.Checked | chkNA18.Checked)
			{
				var item = checklist.GetItem(18);
				txt18.Text = item.comments;
				txtBy18.Text = item.completedBy + " - " + Conversions.ToString(item.completedDate);
			}

			// LoadItemInCombo takes a ComboBox by ref, and a property cannot be passed by ref, so
			// each combo goes through this local and is cast back to HintedComboBox.
			ComboBox combo;
			if (checklist.HasItem(1))
			{
				var item = checklist.GetItem(1);
				combo = ddlCopyOfSignedContract;
				// The stored staffID is passed as text.
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				// Assigning through the property runs its setter, which removes and then re-adds
				// the SelectedIndexChanged handler on the stored combo, leaving one subscription.
				ddlCopyOfSignedContract = (HintedComboBox)combo;
			}

			if (checklist.HasItem(2))
			{
				var item = checklist.GetItem(2);
				combo = ddlElectronicFile;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlElectronicFile = (HintedComboBox)combo;
			}

			if (checklist.HasItem(3))
			{
				var item = checklist.GetItem(3);
				combo = ddlScannedSignedCopy;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlScannedSignedCopy = (HintedComboBox)combo;
			}

			if (checklist.HasItem(4))
			{
				var item = checklist.GetItem(4);
				combo = ddlFormsAndTemplates;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlFormsAndTemplates = (HintedComboBox)combo;
			}

			if (checklist.HasItem(5))
			{
				var item = checklist.GetItem(5);
				combo = ddlClientConverted;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlClientConverted = (HintedComboBox)combo;
			}

			if (checklist.HasItem(6))
			{
				var item = checklist.GetItem(6);
				combo = ddlChangeContractDate;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlChangeContractDate = (HintedComboBox)combo;
			}

			if (checklist.HasItem(7))
			{
				var item = checklist.GetItem(7);
				combo = ddlAddSpecialistLoad;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlAddSpecialistLoad = (HintedComboBox)combo;
			}

			if (checklist.HasItem(8))
			{
				var item = checklist.GetItem(8);
				combo = ddlClassEntered;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlClassEntered = (HintedComboBox)combo;
			}

			if (checklist.HasItem(9))
			{
				var item = checklist.GetItem(9);
				combo = ddlMonthlyBill;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlMonthlyBill = (HintedComboBox)combo;
			}

			if (checklist.HasItem(10))
			{
				var item = checklist.GetItem(10);
				combo = ddlSetupFeeChanged;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlSetupFeeChanged = (HintedComboBox)combo;
			}

			if (checklist.HasItem(11))
			{
				var item = checklist.GetItem(11);
				combo = ddlSetupInitialVisit;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlSetupInitialVisit = (HintedComboBox)combo;
			}

			if (checklist.HasItem(12))
			{
				var item = checklist.GetItem(12);
				combo = ddlVerifyDAPool;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlVerifyDAPool = (HintedComboBox)combo;
			}

			if (checklist.HasItem(13))
			{
				var item = checklist.GetItem(13);
				combo = ddlNewClientWelcomeLetter;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlNewClientWelcomeLetter = (HintedComboBox)combo;
			}

			if (checklist.HasItem(14))
			{
				var item = checklist.GetItem(14);
				combo = ddlReferralFee;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlReferralFee = (HintedComboBox)combo;
			}

			if (checklist.HasItem(15))
			{
				var item = checklist.GetItem(15);
				combo = ddlClientGivenAccess;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlClientGivenAccess = (HintedComboBox)combo;
			}

			if (checklist.HasItem(16))
			{
				var item = checklist.GetItem(16);
				combo = ddlClientSetupQB;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlClientSetupQB = (HintedComboBox)combo;
			}

			if (checklist.HasItem(17))
			{
				var item = checklist.GetItem(17);
				combo = ddlCCFile;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlCCFile = (HintedComboBox)combo;
			}

			if (checklist.HasItem(18))
			{
				var item = checklist.GetItem(18);
				combo = ddlOBDAVIOStaffSalesComm;
				JR.LoadItemInCombo(ref combo, Conversions.ToString(item.staffID), true);
				ddlOBDAVIOStaffSalesComm = (HintedComboBox)combo;
			}

			// Every id queued so far came from this method's own Checked, SelectedIndex and combo
			// changes rather than from the user, so they are dropped.
			_pendingUpdates.Clear();
		}

		public void UpdatePerPermissions(Func<string, bool> permFunc)
		{
			
		}

		/// <summary>
		/// Reached through the lambda that each chk property setter subscribes. The step id is the
		/// name after "chk", so "chk12" gives 12, and a name that is not "chk" followed by digits
		/// makes ToInteger throw. Ticking makes the comment box editable and stamps "username -
		/// Now"; unticking locks the comment and blanks the stamp but keeps the comment text.
		/// </summary>
		private void chk_CheckedChanged(CheckBox sender, EventArgs e)
		{
			int titleId = Conversions.ToInteger(sender.Name.Substring(3));
			// Queued even when SetValues caused the change; SetValues clears the list afterwards.
			_pendingUpdates.Add(titleId);

			// Super ICKY UI code. I don't like this, but what can I do
			string User = sender.Checked ? Logic.User.current.username + " - Now" : "";
			// Despite its name, enable holds the new ReadOnly value: it is true when the box is
			// unticked.
			bool enable = !sender.Checked;
			switch (titleId)
			{
				case 1:
				{
					txt1.ReadOnly = enable;
					txtBy1.Text = User;
					break;
				}

				case 2:
				{
					txt2.ReadOnly = enable;
					txtBy2.Text = User;
					break;
				}

				case 3:
				{
					txt3.ReadOnly = enable;
					txtBy3.Text = User;
					break;
				}

				case 4:
				{
					txt4.ReadOnly = enable;
					txtBy4.Text = User;
					break;
				}

				case 5:
				{
					txt5.ReadOnly = enable;
					txtBy5.Text = User;
					break;
				}

				case 6:
				{
					txt6.ReadOnly = enable;
					txtBy6.Text = User;
					break;
				}

				case 7:
				{
					txt7.ReadOnly = enable;
					txtBy7.Text = User;
					break;
				}

				case 8:
				{
					txt8.ReadOnly = enable;
					txtBy8.Text = User;
					break;
				}

				case 9:
				{
					txt9.ReadOnly = enable;
					txtBy9.Text = User;
					break;
				}

				case 10:
				{
					txt10.ReadOnly = enable;
					txtBy10.Text = User;
					break;
				}

				case 11:
				{
					txt11.ReadOnly = enable;
					txtBy11.Text = User;
					break;
				}

				case 12:
				{
					txt12.ReadOnly = enable;
					txtBy12.Text = User;
					break;
				}

				case 13:
				{
					txt13.ReadOnly = enable;
					txtBy13.Text = User;
					break;
				}

				case 14:
				{
					txt14.ReadOnly = enable;
					txtBy14.Text = User;
					break;
				}

				case 15:
				{
					txt15.ReadOnly = enable;
					txtBy15.Text = User;
					break;
				}

				case 16:
				{
					txt16.ReadOnly = enable;
					txtBy16.Text = User;
					break;
				}

				case 17:
				{
					txt17.ReadOnly = enable;
					txtBy17.Text = User;
					break;
				}

				case 18:
				{
					txt18.ReadOnly = enable;
					txtBy18.Text = User;
					break;
				}
			}
		}

		/// <summary>
		/// Same pattern for the N/A boxes: "chkNA10".Substring(5) gives "10". For steps that have
		/// an N/A box, ticking or unticking N/A also resets that step's check box and staff combo.
		/// </summary>
		private void chkNA_CheckedChanged(CheckBox sender, EventArgs e)
		{
			int titleId = Conversions.ToInteger(sender.Name.Substring(5));
			_pendingUpdates.Add(titleId);

			// Super ICKY UI code. I don't like this, but what can I do
			string User = sender.Checked ? Logic.User.current.username + " - Now" : "";
			// As above, enable is the new ReadOnly value for the comment box.
			bool enable = !sender.Checked;
			switch (titleId)
			{
				case 1:
				{
					txt1.ReadOnly = enable;
					txtBy1.Text = User;
					break;
				}

				case 2:
				{
					txt2.ReadOnly = enable;
					txtBy2.Text = User;
					break;
				}

				case 3:
				{
					txt3.ReadOnly = enable;
					txtBy3.Text = User;
					// Order matters: if chk3 was ticked, unticking it runs chk_CheckedChanged,
					// which overwrites the two lines above. Trace: N/A ticked on a completed step
					// 3 leaves txt3 read-only and txtBy3 empty, while N/A ticked on an open step
					// leaves txt3 editable with "username - Now".
					chk3.Checked = false;
					// chkNA3 is the sender here. The combo is cleared on both tick and untick,
					// which raises SelectedIndexChanged and queues 3 again if a selection existed.
					ddlScannedSignedCopy.Enabled = !chkNA3.Checked;
                    ddlScannedSignedCopy.SelectedIndex = -1;
					chk3.Enabled = !chkNA3.Checked;
					break;
				}

				case 4:
				{
					txt4.ReadOnly = enable;
					txtBy4.Text = User;
					break;
				}

				case 5:
				{
					txt5.ReadOnly = enable;
					txtBy5.Text = User;
					break;
				}

				case 6:
				{
					txt6.ReadOnly = enable;
					txtBy6.Text = User;
					// Each N/A step below repeats the step 3 sequence: untick, enable or disable
					// the combo, clear it, then enable or disable the check box.
					chk6.Checked = false;
					ddlChangeContractDate.Enabled = !chkNA6.Checked;
					ddlChangeContractDate.SelectedIndex = -1;
					chk6.Enabled = !chkNA6.Checked;
					break;
				}

				case 7:
				{
					txt7.ReadOnly = enable;
					txtBy7.Text = User;
					chk7.Checked = false;
					ddlAddSpecialistLoad.Enabled = !chkNA7.Checked;
					ddlAddSpecialistLoad.SelectedIndex = -1;
					chk7.Enabled = !chkNA7.Checked;
					break;
				}

				case 8:
				{
					txt8.ReadOnly = enable;
					txtBy8.Text = User;
					chk8.Checked = false;
					ddlClassEntered.Enabled = !chkNA8.Checked;
					ddlClassEntered.SelectedIndex = -1;
					chk8.Enabled = !chkNA8.Checked;
					break;
				}

				case 9:
				{
					txt9.ReadOnly = enable;
					txtBy9.Text = User;
					chk9.Checked = false;
					ddlMonthlyBill.Enabled = !chkNA9.Checked;
					ddlMonthlyBill.SelectedIndex = -1;
					chk9.Enabled = !chkNA9.Checked;
					break;
				}

				case 10:
				{
					txt10.ReadOnly = enable;
					txtBy10.Text = User;
					chk10.Checked = false;
					ddlSetupFeeChanged.Enabled = !chkNA10.Checked;
					ddlSetupFeeChanged.SelectedIndex = -1;
					chk10.Enabled = !chkNA10.Checked;
					break;
				}

				case 11:
				{
					txt11.ReadOnly = enable;
					txtBy11.Text = User;
					chk11.Checked = false;
					ddlSetupInitialVisit.Enabled = !chkNA11.Checked;
					ddlSetupInitialVisit.SelectedIndex = -1;
					chk11.Enabled = !chkNA11.Checked;
					break;
				}

				case 12:
				{
					txt12.ReadOnly = enable;
					txtBy12.Text = User;
					break;
				}

				case 13:
				{
					txt13.ReadOnly = enable;
					txtBy13.Text = User;
					chk13.Checked = false;
					ddlNewClientWelcomeLetter.Enabled = !chkNA13.Checked;
					ddlNewClientWelcomeLetter.SelectedIndex = -1;
					chk13.Enabled = !chkNA13.Checked;
					break;
				}

				case 14:
				{
					txt14.ReadOnly = enable;
					txtBy14.Text = User;
					chk14.Checked = false;
					ddlReferralFee.Enabled = !chkNA14.Checked;
					ddlReferralFee.SelectedIndex = -1;
					chk14.Enabled = !chkNA14.Checked;
					break;
				}

				case 15:
				{
					txt15.ReadOnly = enable;
					txtBy15.Text = User;
					break;
				}

				case 16:
				{
					txt16.ReadOnly = enable;
					txtBy16.Text = User;
					chk16.Checked = false;
					ddlClientSetupQB.Enabled = !chkNA16.Checked;
					ddlClientSetupQB.SelectedIndex = -1;
					chk16.Enabled = !chkNA16.Checked;
					break;
				}

				case 17:
				{
					txt17.ReadOnly = enable;
					txtBy17.Text = User;
					chk17.Checked = false;
					ddlCCFile.Enabled = !chkNA17.Checked;
					ddlCCFile.SelectedIndex = -1;
					chk17.Enabled = !chkNA17.Checked;
					break;
				}

				case 18:
				{
					txt18.ReadOnly = enable;
					txtBy18.Text = User;
					chk18.Checked = false;
					ddlOBDAVIOStaffSalesComm.Enabled = !chkNA18.Checked;
					ddlOBDAVIOStaffSalesComm.SelectedIndex = -1;
					chk18.Enabled = !chkNA18.Checked;
					break;
				}
			}
		}

		/// <summary>
		/// Maps a step id to its check box. Ids outside 1 to 18 throw IndexOutOfRangeException; ids
		/// come only from the handlers, so a throw points to a control name or hard-coded id
		/// outside the cases here.
		/// </summary>
		private bool _GetCompleted(int titleId)
		{
			switch (titleId)
			{
				case 1:
					{
                        return chk1.Checked;
					}

				case 2:
					{
						return chk2.Checked;
					}

				case 3:
					{
						return chk3.Checked;
					}

				case 4:
					{
						return chk4.Checked;
					}

				case 5:
					{
						return chk5.Checked;
					}

				case 6:
					{
						return chk6.Checked;
					}

				case 7:
					{
						return chk7.Checked;
					}

				case 8:
					{
						return chk8.Checked;
					}

				case 9:
					{
						return chk9.Checked;
					}

				case 10:
					{
						return chk10.Checked;
					}

				case 11:
					{
						return chk11.Checked;
					}

				case 12:
					{
						return chk12.Checked;
					}

				case 13:
					{
						return chk13.Checked;
					}

				case 14:
					{
						return chk14.Checked;
					}

				case 15:
					{
						return chk15.Checked;
					}

				case 16:
					{
						return chk16.Checked;
					}

				case 17:
					{
						return chk17.Checked;
					}

				case 18:
					{
						return chk18.Checked;
					}

				default:
					{
						throw new IndexOutOfRangeException("titleId=" + Conversions.ToString(titleId));
					}
			}
		}

		/// <summary>
		/// Only steps 3, 6 to 11, 13, 14 and 16 to 18 have an N/A box. Steps 1, 2, 4, 5, 12 and 15
		/// give false. Ids outside 1 to 18 throw.
		/// </summary>
		private bool _GetNA(int titleId)
		{
			switch (titleId)
			{
				case 3:
					{
						return chkNA3.Checked;
					}

				case 6:
					{
						return chkNA6.Checked;
					}

				case 7:
					{
						return chkNA7.Checked;
					}

				case 8:
					{
						return chkNA8.Checked;
					}

				case 9:
					{
						return chkNA9.Checked;
					}

				case 10:
					{
						return chkNA10.Checked;
					}

				case 11:
					{
						return chkNA11.Checked;
					}

				case 13:
					{
						return chkNA13.Checked;
					}

				case 14:
					{
						return chkNA14.Checked;
					}

				case 16:
					{
						return chkNA16.Checked;
					}

				case 17:
					{
						return chkNA17.Checked;
					}

				case 18:
					{
						return chkNA18.Checked;
					}

				case 1:
				case 2:
				case 4:
				case 5:
				case 12:
				case 15:
					{
						return false;
					}

				default:
					{
						throw new IndexOutOfRangeException("titleId=" + Conversions.ToString(titleId));
					}
			}
		}

		/// <summary>
		/// Returns the box contents whether or not the step is ticked. For a step restored by
		/// SetValues and never toggled, this is the stored comment, which the read-only box still
		/// holds; unticked steps give the empty text SetValues wrote.
		/// </summary>
		private string _GetComments(int titleId)
		{
			switch (titleId)
			{
				case 1:
					{
						return txt1.Text;
					}

				case 2:
					{
						return txt2.Text;
					}

				case 3:
					{
						return txt3.Text;
					}

				case 4:
					{
						return txt4.Text;
					}

				case 5:
					{
						return txt5.Text;
					}

				case 6:
					{
						return txt6.Text;
					}

				case 7:
					{
						return txt7.Text;
					}

				case 8:
					{
						return txt8.Text;
					}

				case 9:
					{
						return txt9.Text;
					}

				case 10:
					{
						return txt10.Text;
					}

				case 11:
					{
						return txt11.Text;
					}

				case 12:
					{
						return txt12.Text;
					}

				case 13:
					{
						return txt13.Text;
					}

				case 14:
					{
						return txt14.Text;
					}

				case 15:
					{
						return txt15.Text;
					}

				case 16:
					{
						return txt16.Text;
					}

				case 17:
					{
						return txt17.Text;
					}

				case 18:
					{
						return txt18.Text;
					}

				default:
					{
						throw new IndexOutOfRangeException("titleId=" + Conversions.ToString(titleId));
					}
			}
		}

		/// <summary>
		/// Each step's staff combo is tied to its id only by this switch and by the matching
		/// SelectedIndexChanged handler below. The value comes from ComboBoxExtensions.SelectedId
		/// on that combo.
		/// </summary>
		private long _GetStaffID(int titleId)
		{
			switch (titleId)
			{
				case 1:
					{
                        return ComboBoxExtensions.SelectedId(ddlCopyOfSignedContract);
					}

				case 2:
					{
						return ComboBoxExtensions.SelectedId(ddlElectronicFile);
					}

				case 3:
					{
						return ComboBoxExtensions.SelectedId(ddlScannedSignedCopy);
					}

				case 4:
					{
						return ComboBoxExtensions.SelectedId(ddlFormsAndTemplates);
					}

				case 5:
					{
						return ComboBoxExtensions.SelectedId(ddlClientConverted);
					}

				case 6:
					{
						return ComboBoxExtensions.SelectedId(ddlChangeContractDate);
					}

				case 7:
					{
						return ComboBoxExtensions.SelectedId(ddlAddSpecialistLoad);
					}

				case 8:
					{
						return ComboBoxExtensions.SelectedId(ddlClassEntered);
					}

				case 9:
					{
						return ComboBoxExtensions.SelectedId(ddlMonthlyBill);
					}

				case 10:
					{
						return ComboBoxExtensions.SelectedId(ddlSetupFeeChanged);
					}

				case 11:
					{
						return ComboBoxExtensions.SelectedId(ddlSetupInitialVisit);
					}

				case 12:
					{
						return ComboBoxExtensions.SelectedId(ddlVerifyDAPool);
					}

				case 13:
					{
						return ComboBoxExtensions.SelectedId(ddlNewClientWelcomeLetter);
					}

				case 14:
					{
						return ComboBoxExtensions.SelectedId(ddlReferralFee);
					}

				case 15:
					{
						return ComboBoxExtensions.SelectedId(ddlClientGivenAccess);
					}

				case 16:
					{
						return ComboBoxExtensions.SelectedId(ddlClientSetupQB);
					}

				case 17:
					{
						return ComboBoxExtensions.SelectedId(ddlCCFile);
					}

				case 18:
					{
						return ComboBoxExtensions.SelectedId(ddlOBDAVIOStaffSalesComm);
					}

				default:
					{
						throw new IndexOutOfRangeException("titleId=" + Conversions.ToString(titleId));
					}
			}
		}

		/// <summary>
		/// The checklist is built for the contract id held in
		/// ServiceContractEntry_OBDAVIO._ContractId, not for _contract. The pending edits are
		/// applied to it before the connection is opened.
		/// </summary>
		private void btnSave_Click_1(object sender, EventArgs e)
		{
            // GetUserEdits empties _pendingUpdates before any database work starts, so if
            // SaveChanges throws, those edits are not queued again and a second click sends none
            // of them until the controls change.
            var Checklist = new Logic.NewContractSetupCheckList((int)ServiceContractEntry_OBDAVIO._ContractId);
			GetUserEdits(Checklist);

			using (var cn = new SqlConnection(Logic.Database.ConnectionString))
			{
				cn.Open();
				// Disposing an uncommitted SqlTransaction rolls it back, so an exception from
				// SaveChanges leaves both using blocks without Commit and skips the save signal
				// below.
				using (var trans = cn.BeginTransaction())
				{

                    Checklist.SaveChanges((int)ServiceContractEntry_OBDAVIO._ContractId);
					trans.Commit();
				}
			}

			// Reached only after Commit; the monitor is built on the parent form and signalled
			// with the save button.
			var s = new SaveMonitor(ParentForm);
			s.SignalSave(btnSave);
		}

		private void ServiceContractEntry_NewContractSetup_OBDAVIO_Load(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// SelectedIndexChanged fires for changes made in code too, such as the -1 resets in
		/// SetValues and chkNA_CheckedChanged, so these handlers also queue ids that SetValues
		/// later clears. Each handler's number must match that combo's case in _GetStaffID.
		/// </summary>
		private void ddlCopyOfSignedContract_SelectedIndexChanged_1(object sender, EventArgs e)
		{
			_pendingUpdates.Add(1);
		}

		private void ddlElectronicFile_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(2);
		}

		private void ddlScannedSignedCopy_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(3);
		}

		private void ddlFormsAndTemplates_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(4);
		}

		private void ddlClientConverted_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(5);
		}

		private void ddlChangeContractDate_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(6);
		}

		private void ddlAddSpecialistLoad_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(7);
		}

		private void ddlClassEntered_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(8);
		}

		private void ddlMonthlyBill_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(9);
		}

		private void ddlSetupFeeChanged_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(10);
		}

		private void ddlSetupInitialVisit_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(11);
		}

		private void ddlVerifyDAPool_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(12);
		}

		private void ddlNewClientWelcomeLetter_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(13);
		}

		private void ddlReferralFee_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(14);
		}

		private void ddlClientGivenAccess_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(15);
		}
        /// <summary>
        /// Step 16, matching the ddlClientSetupQB case in _GetStaffID.
        /// </summary>
        private void ddlClientSetupQB_SelectedIndexChanged(object sender, EventArgs e)
        {
            _pendingUpdates.Add(16);
        }

        /// <summary>
        /// Step 17, matching the ddlCCFile case in _GetStaffID.
        /// </summary>
        private void ddlCCFile_SelectedIndexChanged(object sender, EventArgs e)
		{
			_pendingUpdates.Add(17);
		}

        /// <summary>
        /// The chk property setters also subscribe chk_CheckedChanged as a method group, which
        /// needs an EventHandler signature, and only this object overload fits. So every chk box
        /// runs this empty body after its lambda has called the CheckBox overload above.
        /// </summary>
        private void chk_CheckedChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Step 18, the highest id; matches the ddlOBDAVIOStaffSalesComm case in _GetStaffID.
        /// </summary>
        private void ddlOBDAVIOStaffSalesComm_SelectedIndexChanged(object sender, EventArgs e)
        {
			_pendingUpdates.Add(18);
		}
	}
}
