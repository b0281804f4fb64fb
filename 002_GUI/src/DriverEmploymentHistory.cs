/*
 * Loads, deletes and guards unsaved edits for one driver employment history record on a Windows
 * Forms screen, reading SQL Server directly with a new connection for each database method.
 * LoadEmploymentHistory fills the form from a DriverEmploymentHistory row left-joined to its
 * Driver, loads the signature lists, and, once loading is flagged off, pulls the chosen employer's
 * details through LoadEmployerInfo. The LoadingHistory flag is shared with
 * cmbEmployer_SelectedIndexChanged, so a selection change outside a load reloads employer details
 * while the programmatic selection during a load does not. NotSaved is cleared after a successful
 * load and checked when the form closes, where the user may save, discard or stay.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
	public partial class DriverEmploymentHistory : Form
	{
		/// <summary>
		/// Fills the form from the history row whose ID matches. The string ID is bound as a BigInt
		/// parameter, so a non-numeric value makes the query fail and lands in the catch block with
		/// the ID in the message. The form is cleared first, so with no matching row it stays
		/// empty.
		/// </summary>
		public void LoadEmploymentHistory(string ID)
		{
			SqlCommand sqlCommand = new SqlCommand();
			SqlDataReader sqlDataReader;
			SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
			// These locals carry values past the reader so they can be used after it is closed:
			// driverWAID holds the row's web app signature ID, driverID its document signature ID,
			// and driverWAID2 the driver's WebAppID. Zero means none, and each stays 0 when its
			// column is null or no row is found.
			long driverWAID = 0L;
			long driverID = 0L;
			long driverWAID2 = 0L;
			try
			{
				Cursor.Current = Cursors.WaitCursor;
				sqlCommand.Connection = sqlConnection;
				sqlConnection.Open();
				ClearForm();
				// While true, cmbEmployer_SelectedIndexChanged ignores selection changes, so
				// setting the employer combo below does not pull Employer data over the values
				// read from this row. The finally block resets it even when loading fails.
				LoadingHistory = true;
				// ISNULL turns a missing or null webAppID into 0, so the ToLong call for WebAppID
				// does not meet DBNull even when the left join finds no Driver.
				sqlCommand.CommandText = "SELECT DriverEmploymentHistory.*,ISNULL(Driver.webAppID,0) AS WebAppID,Driver.ContractID,Driver.LastName " +
				                         "FROM DriverEmploymentHistory LEFT JOIN Driver ON DriverEmploymentHistory.DriverID=Driver.ID " +
				                         "WHERE DriverEmploymentHistory.ID=@ID";
				sqlCommand.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = ID;
				sqlDataReader = sqlCommand.ExecuteReader();
				ComboBox comboBox;
				if (sqlDataReader.Read())
				{
					// Conversions.ToLong throws on DBNull, so the ContractID and LastName that the
					// left join leaves null are checked first; a history row whose DriverID has no
					// matching Driver still loads here.
					DriverID = Conversions.ToLong(sqlDataReader["DriverID"]);
					driverWAID2 = Conversions.ToLong(sqlDataReader["WebAppID"]);
					ContractID = Information.IsDBNull(sqlDataReader["ContractID"]) ? 0L : Conversions.ToLong(sqlDataReader["ContractID"]);
					DriverLastName = sqlDataReader["LastName"].ToString();
					txtID.Text = Conversions.ToString(sqlDataReader["ID"]);
					// A null EmployerID leaves no employer selected. Otherwise the combo is passed
					// by ref to JR.LoadItemInCombo with the ID, and the reference that comes back
					// is written back to the field.
					if (Information.IsDBNull(sqlDataReader["EmployerID"]))
					{
						cmbEmployer.SelectedIndex = -1;
					}
					else
					{
						comboBox = cmbEmployer;
						JR.LoadItemInCombo(ref comboBox, Conversions.ToString(sqlDataReader["EmployerID"]), true);
						cmbEmployer = comboBox;
					}
					// These company and contact values come from the history row itself. If an
					// employer ends up selected, LoadEmployerInfo later replaces them with the
					// Employer table's values.
					txtDBAName.Text = Conversions.ToString(sqlDataReader["CompanyName"]);
					txtAddress1.Text = Conversions.ToString(sqlDataReader["Address"]);
					txtCity.Text = Conversions.ToString(sqlDataReader["City"]);
					cmbState.Text = Conversions.ToString(sqlDataReader["State"]);
					txtZip.Text = Conversions.ToString(sqlDataReader["Zip"]);
					txtPhone1.Text = Conversions.ToString(sqlDataReader["Phone"]);
					txtFax.Text = Conversions.ToString(sqlDataReader["Fax"]);
					txtContact.Text = Conversions.ToString(sqlDataReader["ContactName"]);
					// When dtFrom_ValueChanged and dtTo_ValueChanged are attached to these
					// pickers, setting their values recomputes txtMonths. TotalMonths is copied
					// after both dates, so a stored, non-null count replaces the computed one.
					if (!Information.IsDBNull(sqlDataReader["EmployedFrom"]))
					{
						dtFrom.Value = Conversions.ToDate(sqlDataReader["EmployedFrom"]);
					}
					if (!Information.IsDBNull(sqlDataReader["EmployedTo"]))
					{
						dtTo.Value = Conversions.ToDate(sqlDataReader["EmployedTo"]);
					}
					if (!Information.IsDBNull(sqlDataReader["TotalMonths"]))
					{
						txtMonths.Text = Conversions.ToString(sqlDataReader["TotalMonths"]);
					}
					// From here on, each optional column is copied only when it is not null, so a
					// null leaves the control as it was after ClearForm.
					if (!Information.IsDBNull(sqlDataReader["PositionHeld"]))
					{
						txtPosition.Text = Conversions.ToString(sqlDataReader["PositionHeld"]);
					}
					if (!Information.IsDBNull(sqlDataReader["WasSubjectToFMCSR"]))
					{
						// The flag goes through Conversions.ToBoolean and then IIf, so a value of
						// 1 or True shows Yes and 0 or False shows No. This differs from the
						// Result columns below, which are matched as text.
						cmbFMCSR.Text = Conversions.ToString(Interaction.IIf(Conversions.ToBoolean(sqlDataReader["WasSubjectToFMCSR"]), "Yes", "No"));
					}
					if (!Information.IsDBNull(sqlDataReader["WasSafetySensitive"]))
					{
						cmbSafetySensitive.Text = Conversions.ToString(Interaction.IIf(Conversions.ToBoolean(sqlDataReader["WasSafetySensitive"]), "Yes", "No"));
					}
					if (!Information.IsDBNull(sqlDataReader["ReasonForLeaving"]))
					{
						cmbReasonForLeaving.Text = Conversions.ToString(sqlDataReader["ReasonForLeaving"]);
					}
					if (!Information.IsDBNull(sqlDataReader["LeavingExplanation"]))
					{
						txtReasonForLeaving.Text = Conversions.ToString(sqlDataReader["LeavingExplanation"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FirstAttemptMade"]))
					{
						chkFirstAttempt.Checked = Conversions.ToBoolean(sqlDataReader["FirstAttemptMade"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FirstAttemptMethod"]))
					{
						cmbFirstAttemptMethod.Text = Conversions.ToString(sqlDataReader["FirstAttemptMethod"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FirstAttemptMethodOther"]))
					{
						txtFirstAttemptOther.Text = Conversions.ToString(sqlDataReader["FirstAttemptMethodOther"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FirstAttemptDate"]))
					{
						dtFirstAttempt.Value = Conversions.ToDate(sqlDataReader["FirstAttemptDate"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FirstAttemptRemarks"]))
					{
						txtFirstAttemptRemarks.Text = Conversions.ToString(sqlDataReader["FirstAttemptRemarks"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FinalAttemptMade"]))
					{
						chkFinalAttempt.Checked = Conversions.ToBoolean(sqlDataReader["FinalAttemptMade"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FinalAttemptMethod"]))
					{
						cmbFinalAttemptMethod.Text = Conversions.ToString(sqlDataReader["FinalAttemptMethod"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FinalAttemptMethodOther"]))
					{
						txtFinalAttemptOther.Text = Conversions.ToString(sqlDataReader["FinalAttemptMethodOther"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FinalAttemptDate"]))
					{
						dtFinalAttempt.Value = Conversions.ToDate(sqlDataReader["FinalAttemptDate"]);
					}
					if (!Information.IsDBNull(sqlDataReader["FinalAttemptRemarks"]))
					{
						txtFinalAttemptRemarks.Text = Conversions.ToString(sqlDataReader["FinalAttemptRemarks"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultReceived"]))
					{
						chkResultReceived.Checked = Conversions.ToBoolean(sqlDataReader["ResultReceived"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultReceivedDate"]))
					{
						dtResultDate.Value = Conversions.ToDate(sqlDataReader["ResultReceivedDate"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultReceivedMethod"]))
					{
						cmbResultMethod.Text = Conversions.ToString(sqlDataReader["ResultReceivedMethod"]);
					}
					// The value is mapped by exact, case-sensitive comparison (TextCompare false).
					// "1" or "Yes" shows Yes, "0" or "No" shows No, and anything else, such as
					// "yes" or "Y", shows empty text. The same pattern repeats for each Yes/No
					// result column below.
					if (!Information.IsDBNull(sqlDataReader["ResultDateCorrect"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultDateCorrect"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultDateCorrect"], "Yes", TextCompare: false))))
						{
							cmbResult1.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultDateCorrect"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultDateCorrect"], "No", TextCompare: false))))
						{
							cmbResult1.Text = "No";
						}
						else
						{
							cmbResult1.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultDateComment"]))
					{
						txtResult1.Text = Conversions.ToString(sqlDataReader["ResultDateComment"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultDriverCommercialVehicle"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultDriverCommercialVehicle"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultDriverCommercialVehicle"], "Yes", TextCompare: false))))
						{
							cmbResult2.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultDriverCommercialVehicle"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultDriverCommercialVehicle"], "No", TextCompare: false))))
						{
							cmbResult2.Text = "No";
						}
						else
						{
							cmbResult2.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultWasSafe"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultWasSafe"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultWasSafe"], "Yes", TextCompare: false))))
						{
							cmbResult3.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultWasSafe"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultWasSafe"], "No", TextCompare: false))))
						{
							cmbResult3.Text = "No";
						}
						else
						{
							cmbResult3.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultAccidents"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultAccidents"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultAccidents"], "Yes", TextCompare: false))))
						{
							cmbResult4.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultAccidents"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultAccidents"], "No", TextCompare: false))))
						{
							cmbResult4.Text = "No";
						}
						else
						{
							cmbResult4.Text = "";
						}
					}
					// ResultReasonLeaving and, further down, ResultRehab are copied as free text
					// rather than mapped to Yes/No.
					if (!Information.IsDBNull(sqlDataReader["ResultReasonLeaving"]))
					{
						cmbResult5.Text = Conversions.ToString(sqlDataReader["ResultReasonLeaving"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultPositiveControlledSubstance"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultPositiveControlledSubstance"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultPositiveControlledSubstance"], "Yes", TextCompare: false))))
						{
							cmbResult6.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultPositiveControlledSubstance"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultPositiveControlledSubstance"], "No", TextCompare: false))))
						{
							cmbResult6.Text = "No";
						}
						else
						{
							cmbResult6.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultAlcohol"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultAlcohol"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultAlcohol"], "Yes", TextCompare: false))))
						{
							cmbResult7.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultAlcohol"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultAlcohol"], "No", TextCompare: false))))
						{
							cmbResult7.Text = "No";
						}
						else
						{
							cmbResult7.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultRefusedTest"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultRefusedTest"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultRefusedTest"], "Yes", TextCompare: false))))
						{
							cmbResult8.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultRefusedTest"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultRefusedTest"], "No", TextCompare: false))))
						{
							cmbResult8.Text = "No";
						}
						else
						{
							cmbResult8.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultRehab"]))
					{
						cmbResult9.Text = Conversions.ToString(sqlDataReader["ResultRehab"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultViolatePolicy"]))
					{
						if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultViolatePolicy"], "1", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultViolatePolicy"], "Yes", TextCompare: false))))
						{
							cmbResult10.Text = "Yes";
						}
						else if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sqlDataReader["ResultViolatePolicy"], "0", TextCompare: false), Operators.CompareObjectEqual(sqlDataReader["ResultViolatePolicy"], "No", TextCompare: false))))
						{
							cmbResult10.Text = "No";
						}
						else
						{
							cmbResult10.Text = "";
						}
					}
					if (!Information.IsDBNull(sqlDataReader["ResultComments"]))
					{
						txtResultComment.Text = Conversions.ToString(sqlDataReader["ResultComments"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultName"]))
					{
						txtResultName.Text = Conversions.ToString(sqlDataReader["ResultName"]);
					}
					if (!Information.IsDBNull(sqlDataReader["ResultTitle"]))
					{
						txtResultTitle.Text = Conversions.ToString(sqlDataReader["ResultTitle"]);
					}
					// The audit text is built as the user value, a " - " separator, then the date,
					// all joined with the VB object concatenation rules.
					txtEnteredBy.Text = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(sqlDataReader["EnteredBy"], " - "), sqlDataReader["EnteredDate"]));
					txtEditedBy.Text = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(sqlDataReader["EditedBy"], " - "), sqlDataReader["EditedDate"]));
					// Unlike most fields above, RecSource and webAppEmpHistoryID set empty text
					// explicitly on null instead of leaving the control untouched.
					if (!Information.IsDBNull(sqlDataReader["RecSource"]))
					{
						txtSource.Text = Conversions.ToString(sqlDataReader["RecSource"]);
					}
					else
					{
						txtSource.Text = "";
					}
					if (!Information.IsDBNull(sqlDataReader["webAppEmpHistoryID"]))
					{
						txtappID.Text = Conversions.ToString(JR.GetValue(Conversions.ToString(sqlDataReader["webAppEmpHistoryID"])));
					}
					else
					{
						txtappID.Text = "";
					}
					if (!Information.IsDBNull(sqlDataReader["webAppSafetyHistoryReleaseSignatureID"]))
					{
						driverWAID = Conversions.ToLong(sqlDataReader["webAppSafetyHistoryReleaseSignatureID"]);
					}
					if (!Information.IsDBNull(sqlDataReader["docSafetyHistoryReleaseID"]))
					{
						driverID = Conversions.ToLong(sqlDataReader["docSafetyHistoryReleaseID"]);
					}
				}
				// The reader is closed once its values are copied. Everything after this works
				// only from the locals and the DriverID field.
				sqlDataReader.Close();
				// Both signature lists are loaded before the stored signature IDs are passed to
				// JR.LoadItemInCombo for those combos, and an ID of 0 clears the selection
				// instead. With no matching row, this method does not assign DriverID, so it keeps
				// its earlier value.
				LoadWepAppSigs(driverWAID2);
				LoadDocSigs(DriverID);
				if (driverWAID > 0L)
				{
					comboBox = cmbWebAppSig;
					JR.LoadItemInCombo(ref comboBox, Conversions.ToString(driverWAID), true);
					cmbWebAppSig = comboBox;
				}
				else
				{
					cmbWebAppSig.SelectedIndex = -1;
				}
				if (driverID > 0L)
				{
					comboBox = cmbDocSig;
					JR.LoadItemInCombo(ref comboBox, Conversions.ToString(driverID), true);
					cmbDocSig = comboBox;
				}
				else
				{
					cmbDocSig.SelectedIndex = -1;
				}
				// The flag is cleared before LoadEmployerInfo is called directly for the selected
				// employer. That call overwrites the DBA name, address, phones, fax and contact
				// read from the history row with the Employer table's current values.
				LoadingHistory = false;
				if (!(cmbEmployer.SelectedIndex < 0))
				{
					LoadEmployerInfo(((ListItem)cmbEmployer.SelectedItem).Value.ToString());
				}
				// Marks the loaded record as unchanged, so closing right after a load does not
				// prompt to save. The error path skips this.
				NotSaved = false;
				Cursor.Current = Cursors.Default;
				cmbEmployer.Focus();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				// Any failure, including a non-numeric ID or a column missing from the result set,
				// is passed to ControlExtensions.HandleException. The finally block then closes
				// the connection and resets LoadingHistory.
				ControlExtensions.HandleException(this,"Error opening driver employment history: " + ID, ex2);
				ProjectData.ClearProjectError();
			}
			finally
			{
				sqlConnection.Close();
				LoadingHistory = false;
			}
		}

		/// <summary>
		/// Deletes the record shown after a Yes confirmation. An empty txtID means nothing was
		/// loaded or saved, so the form is only cleared. The command and connection are created
		/// before the answer is checked but opened only on the delete path.
		/// </summary>
		private void btnDelete_Click(object sender, EventArgs e)
		{
			DialogResult dialogResult = MessageBox.Show("Are you sure you want to permanently delete the selected Item? This cannot be undone.", "Delete Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
			SqlCommand sqlCommand = new SqlCommand();
			SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
			if (dialogResult != DialogResult.Yes)
			{
				return;
			}
			if (Operators.CompareString(txtID.Text, "", TextCompare: false) != 0)
			{
				try
				{
					Cursor.Current = Cursors.WaitCursor;
					sqlCommand.Connection = sqlConnection;
					sqlConnection.Open();
					sqlCommand.CommandText = "DELETE FROM DriverEmploymentHistory WHERE ID=@ID;";
					// txtID.Text is bound as BigInt, so it must be numeric. On failure the full
					// exception text is shown, and the form keeps its contents because ClearForm
					// is skipped.
					sqlCommand.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = txtID.Text;
					sqlCommand.ExecuteNonQuery();
					ClearForm();
					Cursor.Current = Cursors.Default;
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex2 = ex;
					MessageBox.Show(ex2.ToString());
					ProjectData.ClearProjectError();
				}
				finally
				{
					sqlConnection.Close();
				}
			}
			else
			{
				ClearForm();
			}
		}

		/// <summary>
		/// With NotSaved false the result stays No and the close goes ahead. Yes cancels this close
		/// and calls SaveItem instead, Cancel just stops the close, and No discards the changes.
		/// The MsgBoxResult is cast to DialogResult, whose Yes, No and Cancel values match.
		/// </summary>
		private void CustomerEntryEdit_FormClosing(object sender, FormClosingEventArgs e)
		{
			DialogResult dialogResult = DialogResult.No;
			if (NotSaved)
			{
				dialogResult = (DialogResult)Interaction.MsgBox("You have not saved your changes, would you like to save them now?", MsgBoxStyle.YesNoCancel, "Item Not Saved");
			}
			if (dialogResult == DialogResult.Yes)
			{
				e.Cancel = true;
				SaveItem();
			}
			else if (dialogResult == DialogResult.No)
			{
			}
			else
			{
				e.Cancel = true;
			}
		}

		/// <summary>
		/// Places the form at 0,0 and checks permission before filling the employer and state
		/// lists. If UpdatePerPermissions calls Close, this method still continues to the loads and
		/// the focus call.
		/// </summary>
		private void CustomerEntryEdit_Load(object sender, EventArgs e)
		{
			Left = 0;
			Top = 0;
			UpdatePerPermissions(User.current.GeneratePermissionFunc());
			LoadEmployers();
			LoadStates();
			cmbEmployer.Focus();
		}

		/// <summary>
		/// Asks permFunc about the add/edit permission by name. A false answer closes the form, and
		/// a true answer changes nothing.
		/// </summary>
		public void UpdatePerPermissions(Func<string, bool> permFunc)
		{
			if (!permFunc("Driver Employment History Add/Edit"))
			{
				Close();
			}
		}

		/// <summary>
		/// DateDiff by month counts month boundaries crossed and ignores the day: 31 Jan to 1 Feb
		/// gives 1, 1 Jan to 31 Jan gives 0, and a To date before From gives a negative count. Both
		/// picker handlers compute the same value, so a change to either date keeps txtMonths
		/// current.
		/// </summary>
		private void dtFrom_ValueChanged(object sender, EventArgs e)
		{
			txtMonths.Text = Conversions.ToString(DateAndTime.DateDiff(DateInterval.Month, dtFrom.Value, dtTo.Value));
		}

		private void dtTo_ValueChanged(object sender, EventArgs e)
		{
			txtMonths.Text = Conversions.ToString(DateAndTime.DateDiff(DateInterval.Month, dtFrom.Value, dtTo.Value));
		}

		/// <summary>
		/// Reloads employer details only outside LoadEmploymentHistory, and only for a selected
		/// item whose Value text is not empty. A cleared selection (index -1) is ignored and leaves
		/// the shown details in place.
		/// </summary>
		private void cmbEmployer_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (!LoadingHistory && !(cmbEmployer.SelectedIndex < 0) && Operators.CompareString(((ListItem)cmbEmployer.SelectedItem).Value.ToString(), "", TextCompare: false) != 0)
			{
				LoadEmployerInfo(((ListItem)cmbEmployer.SelectedItem).Value.ToString());
			}
		}

		/// <summary>
		/// Passes the ID to JR.LoadItemInCombo for cmbEmployer, then copies the matching Employer
		/// row into the contact fields. With no matching row the fields keep their text. Most
		/// columns use ToString(), which turns DBNull into empty text, but Title and Fax2 are set
		/// only when not null, so a null there keeps the previous text.
		/// </summary>
		private void LoadEmployerInfo(string ID)
		{
			SqlCommand sqlCommand = new SqlCommand();
			SqlDataReader sqlDataReader;
			SqlConnection sqlConnection = new SqlConnection(Database.ConnectionString);
			try
			{
				Cursor.Current = Cursors.WaitCursor;
				ComboBox comboBox = cmbEmployer;
				JR.LoadItemInCombo(ref comboBox, ID, true);
				cmbEmployer = comboBox;
				sqlCommand.Connection = sqlConnection;
				sqlConnection.Open();
				sqlCommand.CommandText = "SELECT * FROM Employer WHERE ID=@ID";
				// The string ID is bound as BigInt. Any failure, including a non-numeric ID, shows
				// the full exception text, and the finally block still closes the connection.
				sqlCommand.Parameters.Add(new SqlParameter("@ID", SqlDbType.BigInt)).Value = ID;
				sqlDataReader = sqlCommand.ExecuteReader();
				if (sqlDataReader.Read())
				{
					txtDBAName.Text = sqlDataReader["DBAName"].ToString();
					txtAddress1.Text = sqlDataReader["Address1"].ToString();
					txtCity.Text = sqlDataReader["City"].ToString();
					cmbState.Text = sqlDataReader["State"].ToString();
					txtZip.Text = sqlDataReader["Zip"].ToString();
					txtPhone1.Text = sqlDataReader["Phone1"].ToString();
					txtFax.Text = sqlDataReader["Fax"].ToString();
					txtContact.Text = sqlDataReader["PrimaryContact"].ToString();
					if (!Information.IsDBNull(sqlDataReader["Title"]))
					{
						txtTitle.Text = Conversions.ToString(sqlDataReader["Title"]);
					}
					txtAddress2.Text = sqlDataReader["Address2"].ToString();
					txtPhone2.Text = sqlDataReader["Phone2"].ToString();
					if (!Information.IsDBNull(sqlDataReader["Fax2"]))
					{
						txtFax2.Text = Conversions.ToString(sqlDataReader["Fax2"]);
					}
					txtEmail.Text = sqlDataReader["Email"].ToString();
					txtWebsite.Text = sqlDataReader["Website"].ToString();
					txtPrefContactMethod.Text = sqlDataReader["PreferredContactMethod"].ToString();
					txtThirdParty.Text = sqlDataReader["ThirdPartyProviderSource"].ToString();
				}
				sqlDataReader.Close();
				Cursor.Current = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				MessageBox.Show(ex2.ToString());
				ProjectData.ClearProjectError();
			}
			finally
			{
				sqlConnection.Close();
			}
		}
	}
}
