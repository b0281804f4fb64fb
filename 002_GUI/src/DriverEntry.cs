/*
 * Runs a driver edit form. LoadById or LoadNew builds a Driver and _FillData pushes it into every
 * tab through SetValues, also showing a red banner with the latest positive or refusal drug test
 * date read from the database. On Save, four tabs write their edits back into that same Driver
 * through GetUserEdits. A chain of checks and prompts can then stop or confirm the save before
 * Driver.Save runs and the driver is reloaded by id. The validator gates Copy and Save, and the
 * current user's permissions decide which controls and tabs stay available.
 */
using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using Logic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static GUI.My.MyProject;
using static GUI.ControlExtensions;
using static GUI.FormExtensions;
using System.Runtime.CompilerServices;

namespace GUI
{
    public partial class DriverEntry
    {
        /// <summary>
        /// Signature for the callback raised after a successful save or a completed move; it takes
        /// no arguments.
        /// </summary>
        public delegate void OnChangeDelegate();

        /// <summary>
        /// Static, so shared by every DriverEntry; each _FillData overwrites both ids with the
        /// driver it just loaded.
        /// </summary>
        public static long _ContractId;
        public static long _DriverId;
        /// <summary>
        /// Set only by _FillData and read by the button handlers, so LoadById or LoadNew must run
        /// before any button is used.
        /// </summary>
        private Driver _driver;
        private OnChangeDelegate _onChange;
        /// <summary>
        /// Created in the constructor with this form; SignalSave receives btnSave after each
        /// successful save.
        /// </summary>
        private SaveMonitor _monitor;

        /// <summary>
        /// Optional; set by the caller to be told when a save or move finishes. Both call sites
        /// check it for null.
        /// </summary>
        public OnChangeDelegate onChange
        {
            get
            {
                return _onChange;
            }

            set
            {
                _onChange = value;
            }
        }

        public DriverEntry()
        {
            Load += new System.EventHandler(DriverEntry_Load);
            GotFocus += new System.EventHandler(DriverEntry_GotFocus);
            // This call is required by the designer.
            InitializeComponent();
            // Skips the event wiring, permission check and SaveMonitor when the form is hosted by
            // the designer.
            if (DesignMode | System.ComponentModel.LicenseManager.UsageMode == System.ComponentModel.LicenseUsageMode.Designtime)
                return;
            // Keeps the DPQ tab's enabled state in step with the PreQual checkbox on the Driver
            // Info tab.
            tabDriverInfo_Contents.chkPreQual.CheckedChanged += (sender, e) =>
                tabDPQ_Contents.WantsEnabled(Conversions.ToBoolean(tabDriverInfo_Contents.chkPreQual.Checked));
            // Driver Info reports its own validity. False puts a "required" error on its tab, and
            // Copy and Save stay disabled until the validator has no errors left.
            tabDriverInfo_Contents.onValidation = (isValid) =>
            {
                validator.SetError(tabDriverInfo, isValid ? null : "required");
                btnCopy.Enabled = !(validator.HasErrors());
                btnSave.Enabled = !(validator.HasErrors());
            };
            // Without Driver Entry/Edit the form closes as soon as it is shown.
            UpdatePerPermissions(Logic.User.current.GeneratePermissionFunc());
            _monitor = new SaveMonitor(this);
        }

        /// <summary>
        /// After validation, opens the contract picker. The chosen id goes to CopyToContract, and
        /// the form then shows the copy whose id it returns, not the original.
        /// </summary>
        private void btnCopy_Click(object sender, System.EventArgs e)
        {
            if (!(_Validate()))
                return;
            try
            {
                // Assigned before ShowModal so the callback is in place when the prompt reports
                // OK.
                Forms.ContractCopyPrompt.onOkay = (int contractId) =>
                {
                    try
                    {
                        int driverId = _driver.CopyToContract(contractId, User.current.username, User.current.id);
                        LoadById(driverId);
                        Forms.MessageSuccess.ShowDialog("Driver Copied", "The driver has been copied to the other contract.");
                    }
                    catch (Exception ex)
                    {
                        this.HandleException("Error copying driver to contract.", ex);
                    }
                };
                Forms.ContractCopyPrompt.ShowModal("Copy Driver", this);
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening contracts.", ex);
            }
        }

        private void btnExit_Click(object sender, System.EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// The prompt is shown and loaded with this driver's id before the completion callback is
        /// set; when the move completes, this form closes and then onChange fires.
        /// </summary>
        private void btnMove_Click()
        {
            try
            {
                Forms.MoveDriverPrompt.ShowModal(this);
                Forms.MoveDriverPrompt.LoadDriver(_driver.id);
                Forms.MoveDriverPrompt.OnMoveComplete = () =>
                {
                    Close();
                    onChange?.Invoke();
                };
            }
            catch (Exception ex)
            {
                this.HandleException("Error opening Move Driver prompt.", ex);
            }
        }

        /// <summary>
        /// Starts a blank driver on the same contract as the one currently loaded.
        /// </summary>
        private void btnNew_Click(object sender, System.EventArgs e)
        {
            LoadNew(_driver.contractID);
        }

        private void btnSave_Click(object sender, System.EventArgs e)
        {
            try
            {
                if (!(_Validate()))
                    return;
                // Captured before GetUserEdits so a changed licence expiry can be spotted after
                // the tabs write their edits.
                var previousDlExpire = _driver.dlExpire;
                // Only these four tabs copy their fields into _driver here.
                tabDriverInfo_Contents.GetUserEdits();
                tabContactInfo_Contents.GetUserEdits();
                tabDPQ_Contents.GetUserEdits();
                tabGARVINEX_Contents.GetUserEdits();
                // Only a driver with id 0 goes through the pool and endorsement confirmations.
                if (_driver.id == 0)
                {
                    if (!(_NewDrivercheck()))
                        return;
                }

                // Blocks the save when the driver is active (neither terminated nor PreQual) and
                // the day count from hire date to today is less than zero. A hire date of tomorrow
                // gives -1 and stops the save.
                if (!_driver.terminated & !_driver.preQual & DateAndTime.DateDiff(DateInterval.Day, _driver.hireDate, DateAndTime.Now.Date) < 0L)
                {
                    Forms.MessageError.ShowDialog("Check Hire Date", "If Driver is not PreQual and/or terminated, hire date must be on or before current date. Driver has not been saved.");
                    return;
                }

                // For an existing driver whose licence expiry changed, warns when the client needs
                // hazmat, tanker or passenger endorsements. The warning only informs and does not
                // stop the save.
                if (_driver.id != 0 & DateTime.Compare(_driver.dlExpire, previousDlExpire) != 0 && (_driver.clientHazmat | _driver.clientTanker | _driver.clientPassenger))
                    Forms.MessageError.ShowDialog("Check Endorsements", "You have updated a driver's license that requires a special CDL endorsement for this client. Please ensure that the required endorsements are still valid.");
                // A prohibited DACH status must be confirmed; the next condition reads the
                // prompt's answer.
                if (Operators.CompareString(_driver.dpqDACHStatus, "DACH Completed - Driver Prohibited", false) == 0)
                    Forms.YesNoPrompt.ShowDialog("DACH Completed", "Are you sure the driver is prohibited in the Drug & Alcohol Clearinghouse?");
                // Saves when the status is anything else, or when the user answered yes. For any
                // other status the second operand is true, so the prompt's leftover choice does
                // not matter.
                if (Forms.YesNoPrompt.choice | Operators.CompareString(_driver.dpqDACHStatus, "DACH Completed - Driver Prohibited", false) != 0)
                {
                    _driver.Save(User.current.username, User.current.id);
                    _monitor.SignalSave(btnSave);
                    // Refills every tab from a fresh Driver built from the id.
                    LoadById(_driver.id);
                    if (onChange != null)
                        onChange();
                    // For PreQual drivers, any billable drug test text is shown in a message box;
                    // null or empty text shows nothing.
                    if (_driver.preQual)
                    {
                        string b = _driver.billableDrugTest;
                        if (!(string.IsNullOrEmpty(b)))
                            MessageBox.Show(b, "Billable Drug Test");
                    }

                    // Runs after the save has finished and only informs the user.
                    if (_driver.IsDuplicateForContract())
                        Forms.MessageInformation.ShowDialog("Duplicate Driver", "This driver may be duplicated for this contract.");
                }
            }
            catch (Exception ex)
            {
                this.HandleException("Error saving driver.", ex);
            }
        }

        /// <summary>
        /// New and the Training tab are enabled only for a driver loaded by id.
        /// </summary>
        public void LoadById(int driverId)
        {
            _FillData(new Driver(driverId));
            btnNew.Enabled = true;
            tabTraining.Enabled = true;
        }

        /// <summary>
        /// A blank driver with only the contract set. New and Training stay disabled until a save
        /// reloads the driver through LoadById.
        /// </summary>
        public void LoadNew(int contractId)
        {
            _FillData(new Driver() { contractID = contractId });
            btnNew.Enabled = false;
            tabTraining.Enabled = false;
        }

        /// <summary>
        /// permFunc maps a permission name to true or false; the same function is handed to every
        /// tab so each can lock its own controls.
        /// </summary>
        public void UpdatePerPermissions(Func<string, bool> permFunc)
        {
            if (!(permFunc("Driver Entry/Edit")))
            {
                // Close needs a window handle, so a form that has not been shown yet closes from
                // its Shown event.
                if (IsHandleCreated) Close(); else Shown += (s, e) => Close();
                return;
            }

            btnMove.HasPermission = permFunc("Move Driver to Contract");
            // Without drug pool rights the GARVINEX tab is removed, but its contents still receive
            // permissions and values.
            if (!(permFunc("Edit Contract Drug Pools")))
                tabControls.TabPages.Remove(tabGARVINEX);
            tabDriverInfo_Contents.UpdatePerPermissions(permFunc);
            tabNotes_Contents.UpdatePerPermissions(permFunc);
            tabContactInfo_Contents.UpdatePerPermissions(permFunc);
            tabEditHistory_Contents.UpdatePerPermissions(permFunc);
            tabDPQ_Contents.UpdatePerPermissions(permFunc);
            tabTraining_Contents.UpdatePerPermissions(permFunc);
            tabMVRs_Contents.UpdatePerPermissions(permFunc);
            tabGARVINEX_Contents.UpdatePerPermissions(permFunc);
            tabEmploymentHistory_Contents.UpdatePerPermissions(permFunc);
        }

        /// <summary>
        /// The only place _driver is replaced; it also updates the static ids, the contract box and
        /// the drug banner before refilling the tabs.
        /// </summary>
        private void _FillData(Driver driver)
        {
            _driver = driver;
            txtContractID.Text = Conversions.ToString(_driver.contractID);
            _ContractId = _driver.contractID;
            _DriverId = _driver.id;
            if (_driver.id != 0)
            {
                // Opens its own connection for one scalar query; the using block disposes it.
                using (var conn = new SqlConnection(Database.ConnectionString))
                {
                    conn.Open();
                    var cmd = new SqlCommand(@"
                    SELECT MAX(TestDate) AS TestDate FROM DrugAlcoholTest
                    WHERE DriverId=@DriverId AND Status IN ('Positive', 'Refusal')
                    ", conn);
                    cmd.Parameters.AddWithValue("DriverId", _driver.id);
                    var latestPositive = cmd.ExecuteScalar();
                    // MAX over no matching rows returns NULL, which arrives as DBNull and hides
                    // the banner. For a new driver (id 0) the query is skipped and the banner
                    // is hidden.
                    if (latestPositive is DBNull)
                        txtDrugPositive.Visible = false;
                    else
                    {
                        txtDrugPositive.Visible = true;
                        // Shows only the date part, in month/day/year form.
                        txtDrugPositive.Text = Conversions.ToDate(latestPositive).ToString("MM/dd/yyyy");
                    }
                }
            }
            else
                txtDrugPositive.Visible = false;

            // Every tab gets the same Driver instance, so their later GetUserEdits calls write
            // into the object that Save uses.
            tabDriverInfo_Contents.SetValues(_driver);
            tabNotes_Contents.SetValues(_driver);
            tabContactInfo_Contents.SetValues(_driver);
            tabEditHistory_Contents.SetValues(_driver);
            tabDPQ_Contents.SetValues(_driver);
            tabEmploymentHistory_Contents.SetValues(_driver);
            tabTraining_Contents.SetValues(_driver);
            tabMVRs_Contents.SetValues(_driver);
            tabGARVINEX_Contents.SetValues(_driver);
        }

        /// <summary>
        /// Syncs the Copy and Save enabled states with the validator's current errors and returns
        /// true when there are none; Copy and Save stop on false.
        /// </summary>
        private bool _Validate()
        {
            btnCopy.Enabled = !(validator.HasErrors());
            btnSave.Enabled = !(validator.HasErrors());
            return !(validator.HasErrors());
        }

        /// <summary>
        /// Returns false as soon as the user answers no to any prompt. Each prompt shows only when
        /// its condition holds, and if none show the result is true. A hazmat client with h unset,
        /// answered yes, goes on to the tanker check.
        /// </summary>
        private bool _NewDrivercheck()
        {
            bool hasPools = _driver.profileIds.Count > 0;
            bool hasSelection = tabGARVINEX_Contents.lstProfiles.Items.Count > 0;
            // Asks for confirmation when the driver has no pool ids but the GARVINEX profile list has
            // items.
            if (!hasPools & hasSelection)
            {
                Forms.YesNoPrompt.ShowDialog("Confirm Save", "Are you sure that this driver is not required to be enrolled in random testing? If no, please select random pool under GARVINEX.");
                if (!(Forms.YesNoPrompt.choice))
                    return false;
            }

            // Each check pairs a client requirement flag with the driver's matching endorsement
            // flag: h for hazmat, n for tanker, p for passenger.
            if (_driver.clientHazmat & !_driver.h)
            {
                Forms.YesNoPrompt.ShowDialog("Confirm Save", "This client requires an H (HAZMAT) endorsement and the required endorsement was not selected. Please confirm with the client before proceeding.");
                if (!(Forms.YesNoPrompt.choice))
                    return false;
            }

            if (_driver.clientTanker & !_driver.n)
            {
                Forms.YesNoPrompt.ShowDialog("Confirm Save", "This client requires an N (Tank) endorsement and the required endorsement was not selected. Please confirm with the client before proceeding.");
                if (!(Forms.YesNoPrompt.choice))
                    return false;
            }

            if (_driver.clientPassenger & !_driver.p)
            {
                Forms.YesNoPrompt.ShowDialog("Confirm Save", "This client requires a P (Passenger) endorsement and the required endorsement was not selected. Please confirm with the client before proceeding.");
                if (!(Forms.YesNoPrompt.choice))
                    return false;
            }

            return true;
        }

        private void DriverEntry_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Refreshes the employment grid when the form regains focus with that tab selected; the
        /// tab is matched by its Name.
        /// </summary>
        private void DriverEntry_GotFocus(object sender, EventArgs e)
        {
            if (Operators.CompareString(tabControls.SelectedTab.Name, "tabEmploymentHistory", false) == 0)
                tabEmploymentHistory_Contents.RefreshGrid();
        }

        private void tabNotes_Contents_Load(object sender, EventArgs e)
        {
        }
    }
}
